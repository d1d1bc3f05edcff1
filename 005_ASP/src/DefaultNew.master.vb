Partial Class DefaultNew
    Inherits System.Web.UI.MasterPage

End Class
