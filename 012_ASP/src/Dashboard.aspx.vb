Imports Microsoft.VisualBasic

Partial Class Dashboard
    Inherits System.Web.UI.Page

End Class
