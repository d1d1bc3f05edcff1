Namespace recentRunTableAdapters
    
    Partial Public Class spGSJobTableAdapter
    End Class
    
End Namespace
