' On first load, the page checks the session status, writes CSS into the head literal, and fills a
' list box with the members of the security group whose ID is held in the session under
' "SecurityGroupID". Each returned row becomes one item that shows the member's name and carries
' their UserID as its value. An empty result shows a single placeholder item instead.
Imports Telerik.Web.UI

Public Class admin_passwordresetportal_securitygroups_viewsecuritygroupmembership
    Inherits System.Web.UI.Page
    Implements System.Web.SessionState.IRequiresSessionState

    Protected WithEvents litHead As System.Web.UI.WebControls.Literal
    Protected WithEvents RadCodeBlock2 As Telerik.Web.UI.RadCodeBlock
    Protected WithEvents Head1 As System.Web.UI.HtmlControls.HtmlHead
    Protected WithEvents RadScriptManager1 As Telerik.Web.UI.RadScriptManager
    Protected WithEvents RadAjaxManager1 As Telerik.Web.UI.RadAjaxManager
    Protected WithEvents Image2 As System.Web.UI.WebControls.Image
    Protected WithEvents RadCodeBlock1 As Telerik.Web.UI.RadCodeBlock
    Protected WithEvents SecurityGroupMembers As Telerik.Web.UI.RadListBox
    Protected WithEvents CloseButton As System.Web.UI.WebControls.LinkButton
    Protected WithEvents MainPanel As Telerik.Web.UI.RadAjaxPanel
    Protected WithEvents form1 As System.Web.UI.HtmlControls.HtmlForm

    Protected ReadOnly Property Profile() As System.Web.Profile.DefaultProfile
        Get
            Return CType(Context.Profile, System.Web.Profile.DefaultProfile)
        End Get
    End Property

    Protected ReadOnly Property ApplicationInstance() As ASP.global_asax
        Get
            Return CType(Context.ApplicationInstance, ASP.global_asax)
        End Get
    End Property

    Protected Sub Page_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Loading runs only on the first request, so postbacks neither query again nor append a
        ' second copy of the items.
        If Not Page.IsPostBack Then

            Passwordstate.Common.QuerySessionStatus(Page.Request.Url.AbsolutePath)
            Me.litHead.Text = Environment.NewLine + Passwordstate.Common.ReturnCSSStyling()

            QuerySecurityGroupMembership()

        End If

    End Sub

    Sub QuerySecurityGroupMembership()

        Dim dt As New DataTable()
        ' The new table from the line above is replaced by the returned one. A missing session
        ' value becomes 0 through CInt, while a non-numeric string throws.
        dt = PasswordResetPortal.SecurityGroup.QuerySecurityGroupMembership(CInt(Session("SecurityGroupID")))

        If dt.Rows.Count = 0 Then
            ' The placeholder's empty value keeps it apart from real members, whose values are
            ' UserIDs.
            Dim item As New RadListBoxItem("There are no members found", "")
            SecurityGroupMembers.Items.Add(item)

        Else

            For Each dr As DataRow In dt.Rows

                ' For example, FirstName "Ann", Surname "Lee" and UserID "alee" give the text "Ann
                ' Lee" and the tooltip "Ann Lee (alee)". Null fields become empty text.
                Dim item As New RadListBoxItem(dr("FirstName").ToString() + " " + dr("Surname").ToString(), dr("UserID").ToString())
                item.ImageUrl = "~/images/useraccount_12x12.png"
                item.ToolTip = dr("FirstName").ToString() + " " + dr("Surname").ToString() + " (" + dr("UserID").ToString() + ")"
                item.Attributes.Add("MemberType", "User Account")
                SecurityGroupMembers.Items.Add(item)

            Next

        End If

        dt.Dispose()

    End Sub

End Class
