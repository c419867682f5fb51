' Example caller: stands for the admin area's group list, which opens the membership popup for a group.
' /example/open.ashx?SecurityGroupID=2&MemberType=Security%20Group&SecurityGroupName=Help%20Desk
Public Class OpenMembership
    Implements IHttpHandler, System.Web.SessionState.IRequiresSessionState

    Public Sub ProcessRequest(ByVal context As HttpContext) Implements IHttpHandler.ProcessRequest
        context.Session("SecurityGroupID") = context.Request.QueryString("SecurityGroupID")
        context.Response.Redirect("~/admin/passwordresetportal/securitygroups/viewsecuritygroupmembership.aspx?MemberType=" +
            HttpUtility.UrlEncode(context.Request.QueryString("MemberType")) + "&SecurityGroupName=" +
            HttpUtility.UrlEncode(context.Request.QueryString("SecurityGroupName")))
    End Sub

    Public ReadOnly Property IsReusable() As Boolean Implements IHttpHandler.IsReusable
        Get
            Return True
        End Get
    End Property

End Class
