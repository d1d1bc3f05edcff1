''' <summary>
''' Page code-behind that requires read-write session state and exposes its declared user control
''' field for event handling.
''' </summary>
Public Class FileParser
    Inherits System.Web.UI.Page
    Implements IRequiresSessionState

    Protected WithEvents tix As Global.ASP.usercontrols_tix_parser_ascx

End Class
