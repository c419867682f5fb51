' Runs against the site that start.sh serves on 127.0.0.1:8080, opening the popup through the example caller.
Public Class MembershipPageTests

    Const Site As String = "http://127.0.0.1:8080"
    Const PagePath As String = "/admin/passwordresetportal/securitygroups/viewsecuritygroupmembership.aspx?MemberType=Security+Group&SecurityGroupName=Help+Desk"

    ' Puts users ("UserID FirstName Surname") into a new group of their own and returns its ID.
    Private Shared Function NewGroup(ParamArray users As String()) As Integer
        ' Seeding from a Guid hash gives tests started in the same tick different seeds. Next's
        ' upper bound is exclusive, so IDs run from 1000 to Integer.MaxValue - 1, which keeps
        ' groups from separate runs apart.
        Dim id As Integer = New Random(Guid.NewGuid().GetHashCode()).Next(1000, Integer.MaxValue)
        Using conn As New MySqlConnection("Server=127.0.0.1;Database=passwordresetportal;User ID=passwordresetportal;Password=passwordresetportal")
            conn.Open()
            For Each user As String In users
                ' Each user string must split on single spaces into exactly three parts; a name
                ' containing a space would shift the fields.
                Dim fields As String() = user.Split(" "c)
                ' Positional VALUES lists, so the inserts depend on the tables' column order.
                Dim cmd As New MySqlCommand("INSERT INTO UserAccounts VALUES (@UserID, @FirstName, @Surname); INSERT INTO SecurityGroupMembership VALUES (@SecurityGroupID, @UserID)", conn)
                ' The group ID is appended to the user ID, so "a Zoe Adams" in group 5000 becomes
                ' UserID a5000, unique across groups.
                cmd.Parameters.AddWithValue("@UserID", fields(0) & id)
                cmd.Parameters.AddWithValue("@FirstName", fields(1))
                cmd.Parameters.AddWithValue("@Surname", fields(2))
                cmd.Parameters.AddWithValue("@SecurityGroupID", id)
                cmd.ExecuteNonQuery()
            Next
        End Using
        Return id
    End Function

    Private Shared Function Open(ByVal client As HttpClient, ByVal id As Integer, ByVal groupName As String) As String
        ' groupName is concatenated raw, so callers pass it already URL-encoded. HttpClient
        ' follows the handler's redirect and keeps the session cookie, which a later postback on
        ' the same client reuses.
        Return client.GetStringAsync(Site & "/example/open.ashx?SecurityGroupID=" & id & "&MemberType=Security%20Group&SecurityGroupName=" & groupName).Result
    End Function

    Private Shared Function Members(ByVal html As String) As String()
        ' The non-greedy match takes one li at a time, and since "." does not cross line breaks
        ' each li must sit on a single line.
        Return Regex.Matches(html, "<li[^>]*>.*?</li>").Cast(Of Match)().Select(Function(m) m.Value).ToArray()
    End Function

    Private Shared Function Member(ByVal name As String, ByVal userID As String) As String
        ' Expected markup for one member: a title of "Name (UserID)", a MemberType attribute and
        ' the user icon.
        Return "<li role=""option"" value=""" & userID & """ title=""" & name & " (" & userID & ")"" MemberType=""User Account""><img src=""/images/useraccount_12x12.png"" alt="""" />" & name & "</li>"
    End Function

    <Fact>
    Public Sub ListsTheGroupsMembersSortedByNameUnderTheEncodedHeading()
        ' Sorted by name, the order is Alice, John, Zoe, the reverse of the user ID order z, j, a,
        ' so the test tells name sorting apart from insertion or ID order. The second group's
        ' member must not appear.
        Dim id As Integer = NewGroup("a Zoe Adams", "z Alice Brown", "j John Smith")
        NewGroup("o Otto Other")

        ' The name carries & and double quotes, which the heading must show HTML-encoded as &amp;
        ' and &quot;.
        Dim html As String = Open(New HttpClient(), id, "R%26D%20%22Desk%22")

        Assert.Contains("members of the <strong>'Security Group'</strong> called <strong>'R&amp;D &quot;Desk&quot;'</strong>", html)
        Assert.Equal({Member("Alice Brown", "z" & id), Member("John Smith", "j" & id), Member("Zoe Adams", "a" & id)}, Members(html))
    End Sub

    <Fact>
    Public Sub AnEmptyGroupShowsThePlaceholder()
        Dim html As String = Open(New HttpClient(), NewGroup(), "Empty")

        ' An empty group still yields exactly one item, a placeholder with an empty value.
        Assert.Equal({"<li role=""option"" value="""">There are no members found</li>"}, Members(html))
    End Sub

    <Fact>
    Public Sub APostbackKeepsTheListOnce()
        Dim client As New HttpClient()
        Dim html As String = Open(client, NewGroup("b Bob Jones", "c Carol King"), "Help%20Desk")
        ' Copies the hidden fields, such as view state, so the post is accepted as a postback. The
        ' pattern relies on the attribute order name, id, value.
        Dim form As Dictionary(Of String, String) = Regex.Matches(html, "<input type=""hidden"" name=""([^""]*)"" id=""[^""]*"" value=""([^""]*)""").Cast(Of Match)().ToDictionary(Function(m) m.Groups(1).Value, Function(m) m.Groups(2).Value)
        form("__EVENTTARGET") = "CloseButton"

        Dim response As HttpResponseMessage = client.PostAsync(Site & PagePath, New FormUrlEncodedContent(form)).Result

        Assert.Equal(2, Members(html).Length)
        ' The list after the postback must equal the first one, not appear twice.
        Assert.Equal(Members(html), Members(response.Content.ReadAsStringAsync().Result))
    End Sub

    <Fact>
    Public Sub ARequestWithoutASessionIsTurnedAway()
        ' A fresh client sends no session cookie, so ASP.NET starts a new session and the page
        ' must answer 403 without listing anyone.
        Dim response As HttpResponseMessage = New HttpClient().GetAsync(Site & PagePath).Result

        Assert.Equal(403, CInt(response.StatusCode))
        Assert.Empty(Members(response.Content.ReadAsStringAsync().Result))
    End Sub

End Class
