''' <summary>
''' Helpers shared by the console's pages, services and data access.
''' </summary>
Public Class JALVIRIOCommon

    ''' <summary>The column cipher, the same as CALRAZO.Encryption, since both read and write the same columns.</summary>
    Public Function Encrypt(ByVal strText As String, ByVal strKey As String) As String
        Return CALRAZO.Encryption.Encrypt(strText, strKey)
    End Function

    Public Function Decrypt(ByVal strText As String, ByVal strKey As String) As String
        Return CALRAZO.Encryption.Decrypt(strText, strKey)
    End Function

End Class
