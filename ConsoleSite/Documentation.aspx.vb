' Code-behind page that asks for read-write session state and holds one typed user-control field.
Imports System.Web.SessionState

Partial Public Class Admin_Documentation
	Inherits System.Web.UI.Page
	Implements IRequiresSessionState

#Region "Properties and Local Variables"

	''' <summary>
	''' WithEvents lets Handles clauses in this class subscribe to the control's events.
	''' </summary>
	Protected WithEvents Doc As ASP.documentation_ascx

#End Region

End Class
