''' <summary>
''' Page code-behind that requires read-write session state and holds one user control field with
''' event wiring.
''' </summary>
Public Class Docs
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    Protected WithEvents Documentation As Global.ASP.documentation_ascx

End Class
