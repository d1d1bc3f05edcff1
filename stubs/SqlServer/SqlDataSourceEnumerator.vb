' Stand-in for SQL Server's instance list (System.Data.Sql.SqlDataSourceEnumerator), which Mono
' doesn't implement and which would find no SQL Server on Linux. Compiled into the installer
' (ConsoleInstall.vbproj), it is the class that the wizard's fully qualified call binds to. It lists
' the servers of the SQL Server stand-in (SqlServer.cs): each line of instances.txt in the folder that
' the setting (environment variable) SQLSERVER_STORE names, else in the current folder.
Imports System.IO

Namespace Global.System.Data.Sql

    Public NotInheritable Class SqlDataSourceEnumerator

        Public Shared ReadOnly Property Instance As New SqlDataSourceEnumerator

        ''' <summary>One row a server: its address as ServerName, and no InstanceName (a default instance).</summary>
        Public Function GetDataSources() As DataTable
            Dim table As New DataTable("SqlDataSources")
            table.Columns.Add("ServerName", GetType(String))
            table.Columns.Add("InstanceName", GetType(String))
            Dim store As String = Path.Combine(If(Environment.GetEnvironmentVariable("SQLSERVER_STORE"), "."), "instances.txt")
            If File.Exists(store) Then
                For Each server As String In File.ReadAllLines(store).Where(Function(line) line <> "")
                    table.Rows.Add(server, "")
                Next
            End If
            Return table
        End Function

    End Class

End Namespace
