' Stand-in for Telerik UI for ASP.NET AJAX, which no registry serves: only the two controls that the page uses.

''' <summary>The page's script manager: ASP.NET's own.</summary>
Public Class RadScriptManager
    Inherits System.Web.UI.ScriptManager
End Class

''' <summary>Renders its content, code blocks included, as it stands.</summary>
Public Class RadCodeBlock
    Inherits System.Web.UI.Control
End Class
