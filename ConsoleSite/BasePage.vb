''' <summary>The base of the console's pages.</summary>
Public Class BasePage
    Inherits System.Web.UI.Page
End Class
