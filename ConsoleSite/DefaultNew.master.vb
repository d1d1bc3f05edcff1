Partial Class DefaultNew_Master
    Inherits System.Web.UI.MasterPage

End Class
