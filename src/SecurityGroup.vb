Namespace PasswordResetPortal

    Public Class SecurityGroup

        ''' <summary>
        ''' Returns one row per member of the group, with the FirstName, Surname and UserID columns;
        ''' a group with no members, or an unknown ID, gives an empty table. No ORDER BY, so row
        ''' order is left to MySQL.
        ''' </summary>
        Public Shared Function QuerySecurityGroupMembership(ByVal SecurityGroupID As Integer) As DataTable

            Dim dt As New DataTable()
            Using conn As New MySqlConnection(ConfigurationManager.ConnectionStrings("PasswordResetPortal").ConnectionString)
                Dim cmd As New MySqlCommand("SELECT u.FirstName, u.Surname, u.UserID FROM UserAccounts u INNER JOIN SecurityGroupMembership m ON m.UserID = u.UserID WHERE m.SecurityGroupID = @SecurityGroupID", conn)
                cmd.Parameters.AddWithValue("@SecurityGroupID", SecurityGroupID)
                Dim da As New MySqlDataAdapter(cmd)
                ' Fill opens the closed connection itself and closes it again afterwards, so no
                ' explicit Open is needed.
                da.Fill(dt)
            End Using
            Return dt

        End Function

    End Class

End Namespace
