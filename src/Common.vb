Namespace Passwordstate

    Public Class Common

        ''' <summary>The address of the current request's visitor, as the server sees it.</summary>
        Public Shared Function GetIPAddress() As String
            Return HttpContext.Current.Request.UserHostAddress
        End Function

        ''' <summary>The site's colours, for the page's head.</summary>
        Public Shared Function ReturnCSSStyling() As String
            Return "<style type=""text/css"">" & Environment.NewLine &
                ".PageBackground { background-color: #eef1f5; }" & Environment.NewLine &
                "#header, #footer { background-color: #1f3b5c; }" & Environment.NewLine &
                "</style>"
        End Function

    End Class

End Namespace
