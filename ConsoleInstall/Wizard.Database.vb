' These routines create and then upgrade the application's SQL Server database from files in the
' folder given by txtFolder. createSQLDatabase connects to the server without naming a database,
' runs CREATE DATABASE, and applies a fixed list of options. It then reconnects through
' strSQLConnection, runs the initial table script, calls updateSQLDatabase, and writes folder
' paths into the company and user rows. updateSQLDatabase runs jrCreateDataDictionary.sql and then
' calls a procedure of that name while it walks a CSV data dictionary row by row, creating tables,
' adding or altering columns, back-filling defaults and rebuilding indexes. It ends by running a
' data script and a code script. Every path is built by appending to txtFolder, so that text must
' end with a backslash.
Imports CALRAZO
Imports System.IO
Imports System.Security.Permissions
Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.Management
Imports Microsoft.Win32
Imports System.Collections.Generic
Imports System.ServiceProcess


Partial Public Class Wizard
    Inherits System.Windows.Forms.Form

#Region "SQL Database"
    ''' <summary>
    ''' Returns without doing anything when validateSQLServer reports False. The parameters are used
    ''' only for tracing and that check; every statement runs over strSQLConnection, so that shared
    ''' field must already point at the target database.
    ''' </summary>
    Private Sub updateSQLDatabase(ByVal strServerName As String, ByVal strDatabaseName As String, ByVal strUserID As String, ByVal strPassword As String)

        Dim sqlCmd As New SqlCommand
        ' boolAdd marks the first row of a table the database does not have yet. boolModify marks
        ' a change of index or constraint name. boolAlter marks a column whose definition differs
        ' from the database.
        Dim boolAdd As Boolean
        Dim boolModify As Boolean
        Dim boolAlter As Boolean

        Common.trace(" updateSQLDatabase - strServerName: " & strServerName & " | strDatabaseName: " & strDatabaseName & " | strUserID: " & strUserID & " | strPassword: " & obfuscatePassword(strPassword), boolDebug, strDebugLocation)

        If validateSQLServer(strServerName, strDatabaseName, strUserID, strPassword) = False Then Exit Sub

        Dim dtDataDict As New DataTable("DataDict")
        Dim drDataDict As DataRow
        Dim srFile As StreamReader
        Dim srCSV As StreamReader
        Dim sqlParam As SqlParameter
        Dim sqlReader As SqlDataReader

        Dim strSQLFile As String
        Dim strTableType As String = ""
        Dim strTableSchema As String = ""
        Dim strTableName As String = ""
        Dim strColumnName As String = ""
        Dim strDataType As String = ""
        Dim strColumnDefault As String = ""
        Dim strIsNullable As String = ""
        Dim strPK As String = ""
        Dim strIsIdentity As String = ""
        Dim strFieldPrecision As String = ""
        Dim strIndexConstraint As String = ""

        Dim strLine As String
        Dim arrByTable() As String

        Dim strSQL As String
        Dim strSQLPrime As String
        Dim drCols() As DataRow
        Dim drIdxCols() As DataRow
        Dim i As Integer
        Dim j As Integer

        Using dbCommon As New SqlConnection(strSQLConnection)
            dbCommon.Open()

            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Connection = dbCommon
            strSQLFile = Me.txtFolder.Text & "Database\" & "jrCreateDataDictionary.sql"
            srFile = New StreamReader(strSQLFile)
            ' The whole file runs as one batch through ExecuteNonQuery, so it must not contain GO
            ' separator lines; those belong to client tools, not T-SQL.
            sqlCmd.CommandText = srFile.ReadToEnd
            Common.trace("  strSQLFile: " & strSQLFile, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()
            srFile.Close()

            Common.trace("  Process Data Dictionary", boolDebug, strDebugLocation)

            ' Every column is a string, so later tests compare text such as "1", "NO" and "NULL"
            ' rather than typed values.
            dtDataDict.Columns.Add(New DataColumn("TableType", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("TableSchema", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("TableName", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("ColumnName", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("DataType", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("ColumnDefault", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("IsNullable", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("PK", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("IsIdentity", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("FieldPrecision", Type.GetType("System.String")))
            dtDataDict.Columns.Add(New DataColumn("IndexConstraint", Type.GetType("System.String")))

            ' Each line is split on plain commas with no quote handling, so a field value that
            ' contains a comma shifts every later field. Each line needs at least 25 fields
            ' because index 24 is read; a shorter line throws. Fields 1, 4, 5, 7, 9, 14 and 16 to
            ' 23 are ignored. The first line is loaded like any other, so a header line becomes a
            ' row.
            srCSV = New StreamReader(Me.txtFolder.Text & "Database\JALVIRIOConsole.csv")
            Do While srCSV.Peek <> -1
                strLine = srCSV.ReadLine()
                arrByTable = strLine.Split(New Char() {","c})
                drDataDict = dtDataDict.NewRow
                drDataDict("TableType") = arrByTable(0)
                drDataDict("TableSchema") = arrByTable(2)
                drDataDict("TableName") = arrByTable(3)
                drDataDict("ColumnName") = arrByTable(6)
                drDataDict("DataType") = arrByTable(8)
                drDataDict("ColumnDefault") = arrByTable(10)
                drDataDict("IsNullable") = arrByTable(11)
                drDataDict("PK") = arrByTable(12)
                drDataDict("IsIdentity") = arrByTable(13)
                drDataDict("FieldPrecision") = arrByTable(15)
                drDataDict("IndexConstraint") = arrByTable(24)
                dtDataDict.Rows.Add(drDataDict)
            Loop
            srCSV.Close()
            srCSV = Nothing

            ' Rows are handled in file order, and change detection compares only against the
            ' previous row. A table's rows, and each index's rows, must therefore be consecutive
            ' in the CSV.
            For i = 0 To dtDataDict.Rows.Count - 1
                boolAdd = False
                boolModify = False

                ' A new schema or table name triggers a table-level lookup. If the procedure
                ' returns no rows, only this first row of the table gets boolAdd. Later rows of
                ' the same table take the column path, even when the table was created moments
                ' earlier.
                If strTableSchema <> dtDataDict.Rows(i).Item("TableSchema").ToString Or strTableName <> dtDataDict.Rows(i).Item("TableName").ToString Then
                    'Does table exist in DB
                    sqlCmd.CommandType = CommandType.StoredProcedure
                    sqlCmd.CommandText = "jrCreateDataDictionary"
                    sqlCmd.Parameters.Clear()
                    ' This call supplies table-level parameters and looks only at HasRows. The
                    ' call at 177 supplies schema, table and column instead and reads named
                    ' columns from the result.
                    sqlParam = sqlCmd.Parameters.Add("@TableType", SqlDbType.VarChar, 128)
                    sqlParam.Value = dtDataDict.Rows(i).Item("TableType").ToString
                    sqlParam = sqlCmd.Parameters.Add("@TableSchema", SqlDbType.VarChar, 128)
                    sqlParam.Value = dtDataDict.Rows(i).Item("TableSchema").ToString
                    sqlParam = sqlCmd.Parameters.Add("@TableName", SqlDbType.VarChar, 128)
                    sqlParam.Value = dtDataDict.Rows(i).Item("TableName").ToString
                    sqlCmd.Connection = dbCommon
                    sqlReader = sqlCmd.ExecuteReader
                    If sqlReader.HasRows = False Then
                        boolAdd = True
                    End If
                    sqlReader.Close()
                End If

                If strIndexConstraint <> dtDataDict.Rows(i).Item("IndexConstraint").ToString Then
                    'index constraint changed
                    boolModify = True
                End If

                strTableType = dtDataDict.Rows(i).Item("TableType").ToString
                strTableSchema = dtDataDict.Rows(i).Item("TableSchema").ToString
                strTableName = dtDataDict.Rows(i).Item("TableName").ToString
                strColumnName = dtDataDict.Rows(i).Item("ColumnName").ToString
                strDataType = dtDataDict.Rows(i).Item("DataType").ToString
                strColumnDefault = dtDataDict.Rows(i).Item("ColumnDefault").ToString
                strColumnDefault = strColumnDefault.Replace("(", "")
                strColumnDefault = strColumnDefault.Replace(")", "")
                strIsNullable = dtDataDict.Rows(i).Item("IsNullable").ToString
                strPK = dtDataDict.Rows(i).Item("PK").ToString
                strIsIdentity = dtDataDict.Rows(i).Item("IsIdentity").ToString
                strFieldPrecision = dtDataDict.Rows(i).Item("FieldPrecision").ToString
                strIndexConstraint = dtDataDict.Rows(i).Item("IndexConstraint").ToString

                ' Only "BASE TABLE" and "INDEX" rows cause changes. Rows of any other type,
                ' including a header row, are looked up at 109 but otherwise skipped.
                Select Case strTableType
                    Case "BASE TABLE"
                        If boolAdd = True Then

                            strSQL = "CREATE TABLE [" & strTableSchema & "].[" & strTableName & "] ( "
                            strSQLPrime = ""
                            ' Collects every row of this table from the whole DataTable, not just
                            ' the consecutive run, so the CREATE TABLE statement includes all of
                            ' the table's columns at once.
                            drCols = dtDataDict.Select("TableType='" & strTableType & "' AND TableSchema = '" & strTableSchema & "' AND TableName = '" & strTableName & "'")
                            For j = 0 To drCols.GetUpperBound(0)
                                ' DataType is inserted verbatim, so it must carry its own length,
                                ' such as varchar(50). IsIdentity "1" adds IDENTITY(1,1).
                                ' IsNullable "NO" gives NOT NULL and any other value gives NULL.
                                ' For example, ID/int/1/NO produces "[ID] int IDENTITY(1,1) NOT
                                ' NULL,".
                                strSQL = strSQL & vbTab & "[" & drCols(j).Item("ColumnName") & "] " & drCols(j).Item("DataType") & " " & IIf(drCols(j).Item("IsIdentity") = "1", "IDENTITY(1,1)", "") & " " & IIf(drCols(j).Item("IsNullable") = "NO", "NOT", "") & " NULL, "
                                If drCols(j).Item("PK") = "1" Then
                                    strSQLPrime = strSQLPrime & " [" & drCols(j).Item("ColumnName") & "] ASC, "
                                End If
                            Next
                            If strSQLPrime <> "" Then
                                ' Mid drops the trailing ", " from the key list. For example, "
                                ' [ID] ASC, [Code] ASC, " becomes " [ID] ASC, [Code] ASC". The
                                ' clustered key is named "PK_" plus the table name, and it lists
                                ' PK columns in row order.
                                strSQL = strSQL & " CONSTRAINT [PK_" & strTableName & "] PRIMARY KEY CLUSTERED ( " & Mid(strSQLPrime, 1, Len(strSQLPrime) - 2) & " ) WITH (PAD_INDEX  = OFF, STATISTICS_NORECOMPUTE  = OFF, IGNORE_DUP_KEY = OFF, ALLOW_ROW_LOCKS  = ON, ALLOW_PAGE_LOCKS  = ON) ON [PRIMARY] "
                            End If

                            strSQL = strSQL & " ) ON [PRIMARY] "

                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Connection = dbCommon
                            sqlCmd.CommandText = strSQL
                            Common.trace("  strSQL: " & strSQL, boolDebug, strDebugLocation)
                            sqlCmd.ExecuteNonQuery()
                        Else

                            'Table exist; so add columns
                            sqlCmd.CommandType = CommandType.StoredProcedure
                            sqlCmd.CommandText = "jrCreateDataDictionary"
                            sqlCmd.Parameters.Clear()
                            sqlParam = sqlCmd.Parameters.Add("@TableSchema", SqlDbType.VarChar, 128)
                            sqlParam.Value = strTableSchema
                            sqlParam = sqlCmd.Parameters.Add("@TableName", SqlDbType.VarChar, 128)
                            sqlParam.Value = strTableName
                            sqlParam = sqlCmd.Parameters.Add("@ColumnName", SqlDbType.VarChar, 128)
                            sqlParam.Value = strColumnName
                            sqlCmd.Connection = dbCommon
                            sqlReader = sqlCmd.ExecuteReader
                            boolAlter = False
                            If sqlReader.HasRows = True Then
                                sqlReader.Read()
                                ' When the database reports a different index name for this
                                ' column, that name replaces strIndexConstraint. The DROP at 198
                                ' then removes the index that actually exists in the database, not
                                ' the one named in the CSV.
                                If nz(sqlReader("INDEX_CONSTRAINT"), "") <> strIndexConstraint Then
                                    'index constraint changed
                                    strIndexConstraint = nz(sqlReader("INDEX_CONSTRAINT"), "")
                                    boolModify = True
                                End If
                                ' Type, nullability and identity are compared with "" as the
                                ' fallback, but precision uses "NULL". The CSV must therefore hold
                                ' the text NULL where no precision applies, or every such column
                                ' will be altered.
                                If nz(sqlReader("DATA_TYPE"), "") <> strDataType Or nz(sqlReader("IS_NULLABLE"), "") <> strIsNullable Or nz(sqlReader("IsIdentity"), "") <> strIsIdentity Or nz(sqlReader("FieldPrecision"), "NULL") <> strFieldPrecision Then
                                    boolAlter = True
                                End If
                                ' The reader must be closed before the same connection runs
                                ' another command, because a connection without multiple active
                                ' result sets allows only one open reader.
                                sqlReader.Close()
                                ' Both "NULL" and "" mean that no index or constraint name exists,
                                ' so nothing is dropped in those cases.
                                If boolModify = True And strIndexConstraint <> "NULL" And strIndexConstraint <> "" Then
                                    strSQL = "DROP INDEX [" & strIndexConstraint & "] ON  [" & strTableSchema & "].[" & strTableName & "] "
                                    sqlCmd.CommandType = CommandType.Text
                                    sqlCmd.Connection = dbCommon
                                    sqlCmd.CommandText = strSQL
                                    Common.trace("  strSQL: " & strSQL, boolDebug, strDebugLocation)
                                    sqlCmd.ExecuteNonQuery()
                                End If
                                If boolAlter = True Then
                                    ' The statement carries only the type and nullability. An
                                    ' identity difference sets boolAlter, but the identity setting
                                    ' itself is not part of ALTER COLUMN.
                                    strSQL = "ALTER TABLE [" & strTableSchema & "].[" & strTableName & "] ALTER COLUMN [" & strColumnName & "] " & strDataType & " " & IIf(strIsNullable = "NO", "NOT", "") & " NULL "
                                    sqlCmd.CommandType = CommandType.Text
                                    sqlCmd.Connection = dbCommon
                                    sqlCmd.CommandText = strSQL
                                    Common.trace("  strSQL: " & strSQL, boolDebug, strDebugLocation)
                                    sqlCmd.ExecuteNonQuery()
                                End If
                            Else
                                sqlReader.Close()
                                ' The column is missing, so it is added with the same identity and
                                ' nullability rules used in CREATE TABLE.
                                strSQL = "ALTER TABLE [" & strTableSchema & "].[" & strTableName & "] ADD [" & strColumnName & "] " & strDataType & " " & IIf(strIsIdentity = "1", "IDENTITY(1,1)", "") & " " & IIf(strIsNullable = "NO", "NOT", "") & " NULL "
                                sqlCmd.CommandType = CommandType.Text
                                sqlCmd.Connection = dbCommon
                                sqlCmd.CommandText = strSQL
                                Common.trace("  strSQL: " & strSQL, boolDebug, strDebugLocation)
                                sqlCmd.ExecuteNonQuery()
                            End If
                        End If
                        ' The default is applied as a one-time back-fill of NULL values, not as a
                        ' DEFAULT constraint, and it runs for every BASE TABLE row whose stripped
                        ' default is not the text NULL. For example, "('N')" yields SET [Col]='N'
                        ' WHERE [Col] IS NULL.
                        If nz(strColumnDefault, "NULL") <> "NULL" Then
                            strSQL = "UPDATE [" & strTableSchema & "].[" & strTableName & "] SET [" & strColumnName & "]=" & strColumnDefault & " WHERE [" & strColumnName & "] IS NULL "
                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Connection = dbCommon
                            sqlCmd.CommandText = strSQL
                            Common.trace("  strSQL: " & strSQL, boolDebug, strDebugLocation)
                            sqlCmd.ExecuteNonQuery()
                        End If
                        ' Resetting the name ensures that the next row carrying an index name is
                        ' treated as a change at 128.
                        strIndexConstraint = ""

                    ' The index is rebuilt only when boolModify is set, which happens on the first
                    ' row of each consecutive run with the same name. That row then gathers every
                    ' column of the index at 244.
                    Case "INDEX"
                        If boolModify = True Then

                            ' The existence test matches the index name across the whole
                            ' database's sys.indexes, while the DROP targets this table.
                            strSQL = "IF  EXISTS (SELECT * FROM sys.indexes WHERE [name] = '" & strIndexConstraint & "') DROP INDEX [" & strIndexConstraint & "] ON [" & strTableSchema & "].[" & strTableName & "] "
                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Connection = dbCommon
                            sqlCmd.CommandText = strSQL
                            Common.trace("  strSQL: " & strSQL, boolDebug, strDebugLocation)
                            sqlCmd.ExecuteNonQuery()

                            strSQL = "CREATE NONCLUSTERED INDEX [" & strIndexConstraint & "] ON [" & strTableSchema & "].[" & strTableName & "] ( "
                            ' The current row always matches this filter, so at least one column
                            ' is listed. Columns appear in CSV order, all ascending.
                            drIdxCols = dtDataDict.Select("TableType='" & strTableType & "' AND TableSchema = '" & strTableSchema & "' AND TableName = '" & strTableName & "' AND IndexConstraint = '" & strIndexConstraint & "'")
                            For j = 0 To drIdxCols.GetUpperBound(0)
                                strSQL = strSQL & vbTab & "[" & drIdxCols(j).Item("ColumnName") & "] ASC, "
                            Next
                            ' Cuts the final ", ". For example, "( \t[A] ASC, \t[B] ASC, " becomes
                            ' "( \t[A] ASC, \t[B] ASC".
                            strSQL = strSQL.Substring(0, Len(strSQL) - 2)
                            strSQL = strSQL & " ) WITH (PAD_INDEX = OFF, STATISTICS_NORECOMPUTE = OFF, SORT_IN_TEMPDB = OFF, DROP_EXISTING = OFF, ONLINE = OFF, ALLOW_ROW_LOCKS = ON, ALLOW_PAGE_LOCKS = ON) ON [PRIMARY] "

                            sqlCmd.CommandType = CommandType.Text
                            sqlCmd.Connection = dbCommon
                            sqlCmd.CommandText = strSQL
                            Common.trace("  strSQL: " & strSQL, boolDebug, strDebugLocation)
                            sqlCmd.ExecuteNonQuery()
                        End If

                End Select
            Next

            ' This script runs on every call that gets this far, not only during
            ' createSQLDatabase. Like the other scripts, it must be a single batch.
            strSQLFile = Me.txtFolder.Text & "Database\INITIAL_INSTALLTION_ONLY\2 - ConsoleData.sql"
            srFile = New StreamReader(strSQLFile)
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Connection = dbCommon
            sqlCmd.CommandText = srFile.ReadToEnd
            Common.trace("  strSQLFile: " & strSQLFile, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()


            ' The code script runs last, after all table and index changes, so it sees the final
            ' column layout.
            strSQLFile = Me.txtFolder.Text & "Database\3 - SQL Code.sql"
            srFile = New StreamReader(strSQLFile)
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Connection = dbCommon
            sqlCmd.CommandText = srFile.ReadToEnd
            Common.trace("  strSQLFile: " & strSQLFile, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            srFile.Close()

        End Using

    End Sub

    ''' <summary>
    ''' Creates the database on the server named by the parameters and then fills it. Any failed
    ''' statement throws and stops the remaining steps, and the database stays created.
    ''' </summary>
    Private Sub createSQLDatabase(ByVal strServerName As String, ByVal strDatabaseName As String, ByVal strUserID As String, ByVal strPassword As String)

        Dim sqlCmd As New SqlCommand
        Dim srFile As StreamReader
        Dim strSQLFile As String
        Dim strMasterConnection As String

        Common.trace(" createSQLDatabase - strServerName: " & strServerName & " | strDatabaseName: " & strDatabaseName & " | strUserID: " & strUserID & " | strPassword: " & obfuscatePassword(strPassword), boolDebug, strDebugLocation)

        ' The connection names no database. An empty user ID selects Windows integrated security;
        ' otherwise SQL authentication uses the given user ID and password.
        strMasterConnection = "server=" & strServerName
        If strUserID = "" Then
            strMasterConnection = strMasterConnection & ";Integrated Security=true"
        Else
            strMasterConnection = strMasterConnection & ";User ID=" & strUserID & ";Password=" & strPassword & ";Integrated Security=false"
        End If

        Using dbMaster As New SqlConnection(strMasterConnection)
            dbMaster.Open()
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Connection = dbMaster

            ' SQL Server resolves these file paths on its own host, so txtFolder must be a valid
            ' path on the server's machine. Data and log files start at 5120 KB; data grows by
            ' 1024 KB and the log by 10%.
            sqlCmd.CommandText = "CREATE DATABASE [" & strDatabaseName & "]   ON  PRIMARY ( NAME = N'" & strDatabaseName & "', FILENAME = N'" & Me.txtFolder.Text & "Database\" & strDatabaseName & ".mdf' , SIZE = 5120KB , FILEGROWTH = 1024KB )  LOG ON ( NAME = N'" & strDatabaseName & " _log', FILENAME = N'" & Me.txtFolder.Text & "Database\" & strDatabaseName & ".ldf' , SIZE = 5120KB , FILEGROWTH = 10%)"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            ' Each option runs as its own statement, in this order, on the same command and
            ' connection.
            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET ANSI_NULL_DEFAULT OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET ANSI_NULLS OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET ANSI_PADDING OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET ANSI_WARNINGS OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET ARITHABORT OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET AUTO_CLOSE OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET AUTO_CREATE_STATISTICS ON"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET AUTO_SHRINK OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET AUTO_UPDATE_STATISTICS ON"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET CURSOR_CLOSE_ON_COMMIT OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET CURSOR_DEFAULT  GLOBAL"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET CONCAT_NULL_YIELDS_NULL OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET NUMERIC_ROUNDABORT OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET QUOTED_IDENTIFIER OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET RECURSIVE_TRIGGERS OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET DISABLE_BROKER"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET AUTO_UPDATE_STATISTICS_ASYNC OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET DATE_CORRELATION_OPTIMIZATION OFF"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET PARAMETERIZATION SIMPLE"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET READ_WRITE"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET RECOVERY SIMPLE"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET MULTI_USER"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            sqlCmd.CommandText = "ALTER DATABASE [" & strDatabaseName & "] SET PAGE_VERIFY CHECKSUM"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            dbMaster.Close()

        End Using

        Common.trace("  Database Created; Load Tables", boolDebug, strDebugLocation)

        ' Retries Open every 300 ms and swallows every exception, with no retry limit. The loop
        ' only ends once strSQLConnection can open, which may take a moment after the database is
        ' created.
        Using dbCommon As New SqlConnection(strSQLConnection)
            While True
                Try
                    dbCommon.Open()
                    Exit While
                Catch ex As Exception
                End Try
                System.Threading.Thread.Sleep(300)
            End While
            sqlCmd.CommandType = CommandType.Text
            sqlCmd.Connection = dbCommon

            ' sys.filegroups is read in the database that strSQLConnection opens. PRIMARY is made
            ' the default filegroup only when it is not one already.
            sqlCmd.CommandText = "IF NOT EXISTS (SELECT name FROM sys.filegroups WHERE is_default=1 AND name = N'PRIMARY') ALTER DATABASE [" & strDatabaseName & "] MODIFY FILEGROUP [PRIMARY] DEFAULT"
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            ' Creates the base tables before the CSV-driven update, so the update mostly adds or
            ' alters columns rather than creating tables.
            strSQLFile = Me.txtFolder.Text & "Database\INITIAL_INSTALLTION_ONLY\1- Tables.sql"
            srFile = New StreamReader(strSQLFile)
            sqlCmd.CommandText = srFile.ReadToEnd
            Common.trace("  strSQLFile: " & strSQLFile, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            ' Passes the form's current values rather than this method's parameters. The update
            ' opens its own connection from strSQLConnection while dbCommon stays open.
            updateSQLDatabase(Me.ddlServerName.Text, Me.txtDatabaseName.Text, Me.txtUserID.Text, Me.txtPassword.Text)

            ' All three paths derive from txtFolder. For example, "C:\App\" gives "C:\App\MPR\",
            ' "C:\App\" and "C:\App\RFFiles\Server\". Only the company row whose CID equals
            ' txtCID's text is updated.
            sqlCmd.CommandText = "UPDATE JALVIRIOCompany SET RFMPRPath = @RFMPRPath, RFPVTPath = @RFPVTPath, RFServerFilePath = @RFServerFilePath WHERE CID = @CID"
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@RFMPRPath", Me.txtFolder.Text & "MPR\")
            sqlCmd.Parameters.AddWithValue("@RFPVTPath", Me.txtFolder.Text)
            sqlCmd.Parameters.AddWithValue("@RFServerFilePath", Me.txtFolder.Text & "RFFiles\Server\")
            sqlCmd.Parameters.AddWithValue("@CID", Me.txtCID.Text)
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            ' Only the user row with UID 1 receives the data path.
            sqlCmd.CommandText = "UPDATE JALVIRIOUser SET RFDataPath = @RFDataPath WHERE [UID] = 1"
            sqlCmd.Parameters.Clear()
            sqlCmd.Parameters.AddWithValue("@RFDataPath", Me.txtFolder.Text & "RFFiles\Administrator\Administrator\")
            Common.trace("  CommandText: " & sqlCmd.CommandText, boolDebug, strDebugLocation)
            sqlCmd.ExecuteNonQuery()

            ' Closes the reader opened at 424; its contents were consumed by ReadToEnd.
            srFile.Close()
            dbCommon.Close()

        End Using


    End Sub

#End Region

End Class
