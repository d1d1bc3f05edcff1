Imports Microsoft.VisualBasic

Partial Public Class Dashboard
    Inherits System.Web.UI.Page

End Class
