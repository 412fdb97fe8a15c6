' On the first request only, a newline and the string from Passwordstate.Common.ReturnCSSStyling
' are written into litHead.
Imports System.Web
Imports System.Web.Profile
Imports System.Web.UI

Partial Class error_blockedipaddress
    Inherits System.Web.UI.Page

    Protected Sub Page_Load(sender As Object, e As EventArgs) Handles Me.Load

        If Page.IsPostBack = False Then
            ' The newline puts the returned text on its own line in the rendered markup.
            litHead.Text = Environment.NewLine & Passwordstate.Common.ReturnCSSStyling()
        End If

    End Sub

End Class
