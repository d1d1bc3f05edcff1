' Stand-in for ADSI's binding of an IIS:// path through Visual Basic's GetObject, which goes through
' COM, and Mono has none. Compiled into the installer (ConsoleInstall.vbproj), this module's GetObject
' is the one that the wizard's unqualified call binds to; it gives the entry of the
' System.DirectoryServices stand-in (DirectoryEntry.cs), which late binding reads as ADSI's object.
Public Module AdsiGetObject

    Public Function GetObject(ByVal PathName As String) As Object
        Return New System.DirectoryServices.DirectoryEntry(PathName)
    End Function

End Module
