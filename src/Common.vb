Namespace Passwordstate

    Public Class Common

        ' A request without a live session gets a new one from ASP.NET, as after a session time-out:
        ' it is turned away before the page runs.
        Public Shared Sub QuerySessionStatus(ByVal pageUrl As String)

            Dim context As HttpContext = HttpContext.Current
            If context.Session.IsNewSession Then
                context.Response.Clear()
                context.Response.StatusCode = 403
                context.Response.Write("Your session for " + HttpUtility.HtmlEncode(pageUrl) + " has expired.")
                context.Response.End()
            End If

        End Sub

        Public Shared Function ReturnCSSStyling() As String

            Return "<style type=""text/css"">" + Environment.NewLine +
                "body, td, input, select, textarea { font-family: Arial, Helvetica, sans-serif; font-size: 12px; color: #333333; }" + Environment.NewLine +
                "</style>"

        End Function

    End Class

End Namespace
