Imports System.IO
Imports System.Runtime.CompilerServices
Imports Trinet.Core.IO.Ntfs

Namespace FileUtility

    ''' <summary>
    ''' The installer's folder helpers: unblocking downloaded files and copying the installer's
    ''' folder into the target.
    ''' </summary>
    Public Module DirectoryInfoExtensions

        ''' <summary>
        ''' Removes the Zone.Identifier stream that marks the folder's files as downloaded. Where there
        ''' are no NTFS streams (not Windows) or no such folder, it does nothing.
        ''' </summary>
        <Extension()>
        Public Sub Unblock(ByVal dir As DirectoryInfo)
            If Environment.OSVersion.Platform <> PlatformID.Win32NT OrElse Not dir.Exists Then Exit Sub
            For Each file As FileInfo In dir.GetFiles()
                If file.AlternateDataStreamExists("Zone.Identifier") Then file.DeleteAlternateDataStream("Zone.Identifier")
            Next
        End Sub

        ''' <summary>Copies the folder's files and subfolders into dest, creating what is missing.</summary>
        Public Sub CopyDirectory(ByVal source As String, ByVal dest As String, ByVal overwrite As Boolean)
            Directory.CreateDirectory(dest)
            For Each file As String In Directory.GetFiles(source)
                IO.File.Copy(file, Path.Combine(dest, Path.GetFileName(file)), overwrite)
            Next
            For Each folder As String In Directory.GetDirectories(source)
                CopyDirectory(folder, Path.Combine(dest, Path.GetFileName(folder)), overwrite)
            Next
        End Sub

    End Module

End Namespace
