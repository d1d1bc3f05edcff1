' Runs the SQL Server stored procedure dbo.spGSJob and loads its result set into the typed spGSJob
' table of the MissedRun dataset. The adapter, connection and command array are each built lazily,
' the first time their property is read. The command holds a return-value slot and thirty-three
' input parameters in a fixed order. Fill and GetData both point the adapter's select command at
' that one command, copy every argument into its slot by position with Nothing becoming DBNull,
' and then let the adapter run the procedure. Fill loads a table the caller passes in and may
' clear it first; GetData always returns a new table.
Imports System.Data.SqlClient
Imports System.Configuration
Namespace MissedRunTableAdapters
    ''' <summary>
    ''' DataObjectAttribute(true) and the ToolboxItem flag let design-time data source tools list
    ''' this component and offer Fill and GetData as its fill and select methods.
    ''' </summary>
    <System.ComponentModel.DesignerCategoryAttribute("code"),  _
     System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
     System.ComponentModel.DesignerAttribute("Microsoft.VSDesigner.DataSource.Design.TableAdapterDesigner, Microsoft.VSDesigner, Version=10.0.0.0, Culture=neutral, PublicKeyToken=b03f5f7f11d50a3a"),  _
     System.ComponentModel.DataObjectAttribute(true),  _
     System.ComponentModel.ToolboxItem(true)>  _
    Public Class spGSJobTableAdapter
        Inherits System.ComponentModel.Component
        
        ''' <summary>
        ''' Created on first use by InitAdapter through the Adapter property; only its table mapping
        ''' and SelectCommand are ever set in this class.
        ''' </summary>
        Private WithEvents _adapter As System.Data.SqlClient.SqlDataAdapter
        
        ''' <summary>
        ''' Stays Nothing until either the Connection getter builds it from configuration or a
        ''' caller assigns one through the setter; whichever comes first wins.
        ''' </summary>
        Private _connection As System.Data.SqlClient.SqlConnection
        
        ''' <summary>
        ''' Holds exactly one command after InitCommandCollection runs; Fill and GetData both rely
        ''' on index 0 being the dbo.spGSJob stored procedure.
        ''' </summary>
        Private _commandCollection() As System.Data.SqlClient.SqlCommand
        
        ''' <summary>
        ''' Read only by Fill; GetData ignores it because it always fills a brand new table.
        ''' </summary>
        Private _clearBeforeFill As Boolean
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Sub New()
            MyBase.New
            ' Defaults to true, so a plain Fill replaces the rows of the table passed to it
            ' instead of adding to them.
            Me.ClearBeforeFill = true
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private ReadOnly Property Adapter() As System.Data.SqlClient.SqlDataAdapter
            Get
                ' Lazy creation means the table mapping is added exactly once per instance, on the
                ' first read, no matter how many times Fill or GetData run afterwards.
                If (Me._adapter Is Nothing) Then
                    Me.InitAdapter
                End If
                Return Me._adapter
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Friend Property Connection() As System.Data.SqlClient.SqlConnection
            Get
                ' When no connection was assigned, the first read builds one from the
                ' configuration file; a missing entry surfaces here, on the first query, not when
                ' the adapter is constructed.
                If (Me._connection Is Nothing) Then
                    Me.InitConnection
                End If
                Return Me._connection
            End Get
            Set
                ' The field is stored before anything else, and the order matters: reading
                ' CommandCollection below may call InitCommandCollection, which reads
                ' Me.Connection, and because the field is already set it picks up this new value
                ' rather than building a default one from configuration.
                Me._connection = value
                ' Insert, delete and update commands are only rewired when present; InitAdapter
                ' never creates them, so on this adapter these checks find Nothing unless other
                ' code assigns those commands.
                If (Not (Me.Adapter.InsertCommand) Is Nothing) Then
                    Me.Adapter.InsertCommand.Connection = value
                End If
                If (Not (Me.Adapter.DeleteCommand) Is Nothing) Then
                    Me.Adapter.DeleteCommand.Connection = value
                End If
                If (Not (Me.Adapter.UpdateCommand) Is Nothing) Then
                    Me.Adapter.UpdateCommand.Connection = value
                End If
                ' Walks every stored command so that a connection swap reaches the stored
                ' procedure command too; without this loop, Fill and GetData would keep running
                ' against the old connection.
                Dim i As Integer = 0
                ' Touching CommandCollection here forces the command array to exist, so assigning
                ' a connection builds the stored procedure command as a side effect.
                Do While (i < Me.CommandCollection.Length)
                    If (Not (Me.CommandCollection(i)) Is Nothing) Then
                        CType(Me.CommandCollection(i),System.Data.SqlClient.SqlCommand).Connection = value
                    End If
                    i = (i + 1)
                Loop
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Protected ReadOnly Property CommandCollection() As System.Data.SqlClient.SqlCommand()
            Get
                ' Built once and reused; parameter values set by one Fill or GetData call stay on
                ' these command objects until the next call overwrites them.
                If (Me._commandCollection Is Nothing) Then
                    Me.InitCommandCollection
                End If
                Return Me._commandCollection
            End Get
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Public Property ClearBeforeFill() As Boolean
            Get
                ' Checked by Fill right before the adapter runs: true clears the target table
                ' first, false lets the adapter add to or refresh rows already in it.
                Return Me._clearBeforeFill
            End Get
            Set
                Me._clearBeforeFill = value
            End Set
        End Property
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitAdapter()
            ' Only the table mapping is set up here; the select command is attached later by Fill
            ' and GetData, each time either runs.
            Me._adapter = New System.Data.SqlClient.SqlDataAdapter
            Dim tableMapping As System.Data.Common.DataTableMapping = New System.Data.Common.DataTableMapping
            ' Table is the default name a DataAdapter gives the first result set it reads, so this
            ' mapping catches the procedure's first result set and sends it to the spGSJob table.
            tableMapping.SourceTable = "Table"
            ' This must match the table name inside the MissedRun dataset; otherwise a filled
            ' typed table would not receive the mapped columns.
            tableMapping.DataSetTable = "spGSJob"
            ' Each column mapping pairs a result-set column with a same-named table column, so
            ' renaming a column in the procedure or the dataset means changing both names here.
            tableMapping.ColumnMappings.Add("JID", "JID")
            tableMapping.ColumnMappings.Add("CID", "CID")
            tableMapping.ColumnMappings.Add("JobName", "JobName")
            tableMapping.ColumnMappings.Add("Description", "Description")
            tableMapping.ColumnMappings.Add("NumRuns", "NumRuns")
            tableMapping.ColumnMappings.Add("FirstTime", "FirstTime")
            tableMapping.ColumnMappings.Add("Freq", "Freq")
            tableMapping.ColumnMappings.Add("Command", "Command")
            tableMapping.ColumnMappings.Add("DeletedDate", "DeletedDate")
            tableMapping.ColumnMappings.Add("JTID", "JTID")
            tableMapping.ColumnMappings.Add("NumRetry", "NumRetry")
            tableMapping.ColumnMappings.Add("Filter", "Filter")
            tableMapping.ColumnMappings.Add("JobType", "JobType")
            tableMapping.ColumnMappings.Add("UserCount", "UserCount")
            ' Once added, the mapping applies to every Fill on this adapter, both into caller
            ' tables and into the new tables GetData creates.
            Me._adapter.TableMappings.Add(tableMapping)
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitConnection()
            ' A new SqlConnection is created but not opened; DataAdapter.Fill opens a closed
            ' connection for the query and closes it again afterwards.
            Me._connection = New System.Data.SqlClient.SqlConnection
            ' Reads a named entry from the application's connection strings section through
            ' ConfigurationManager; if that entry is absent the indexer returns Nothing and
            ' reading ConnectionString from it throws, so the configuration file must define it.
            Me._connection.ConnectionString = System.Configuration.ConfigurationManager.ConnectionStrings("JALVIRIO").ConnectionString
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0")>  _
        Private Sub InitCommandCollection()
            ' The array has upper bound 0 in Visual Basic, which gives exactly one slot.
            Me._commandCollection = New System.Data.SqlClient.SqlCommand(0) {}
            Me._commandCollection(0) = New System.Data.SqlClient.SqlCommand
            ' Goes through the Connection property, so this either reuses a connection set earlier
            ' or builds the default one from configuration.
            Me._commandCollection(0).Connection = Me.Connection
            ' CommandType.StoredProcedure makes the text a procedure name rather than a SQL
            ' statement; the parameters below are bound by name to that procedure.
            Me._commandCollection(0).CommandText = "dbo.spGSJob"
            Me._commandCollection(0).CommandType = System.Data.CommandType.StoredProcedure
            ' Slot 0 is the procedure's return value, filled by the server after execution;
            ' because it sits first, every input parameter's index in Fill and GetData is one
            ' higher than its place in the argument list after the table argument.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@RETURN_VALUE", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.ReturnValue, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' From here on, the order of the Add calls fixes the numeric indexes used in Fill and
            ' GetData: Action is 1, CID is 2, and so on up to NumErrors at 33, so inserting or
            ' reordering a parameter here means renumbering both methods.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@Action", System.Data.SqlDbType.VarChar, 100, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@CID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@JID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobName", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Description is sent as the legacy Text type; its size of Int32.MaxValue sets no
            ' practical length limit on the client side.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@Description", System.Data.SqlDbType.Text, 2147483647, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@NumRuns", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' DateTime with precision 23 and scale 3 matches SQL Server's datetime type, which
            ' keeps times to about a three-hundredth of a second, so finer parts of a .NET Date
            ' are rounded by the server.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@FirstTime", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, 23, 3, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@Freq", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@JTID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' A size of Int32.MaxValue on a VarChar parameter lets long strings pass without
            ' client-side truncation.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@Command", System.Data.SqlDbType.VarChar, 2147483647, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@GIDs", System.Data.SqlDbType.VarChar, 2147483647, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@GroupName", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@UID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@JSID", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' JobStatusValue is the one NVarChar text parameter, so it can carry Unicode text that
            ' the VarChar parameters would convert to the database code page.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobStatusValue", System.Data.SqlDbType.NVarChar, 2147483647, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@JobStatusDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, 23, 3, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@DeletedDate", System.Data.SqlDbType.DateTime, 8, System.Data.ParameterDirection.Input, 23, 3, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@NumRetry", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@Filter", System.Data.SqlDbType.VarChar, 2147483647, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' VarChar parameters with a fixed size, such as 255 here or 1000 for the folder paths,
            ' can cut longer strings down to that length when they are sent.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@ProgFilesPath", System.Data.SqlDbType.VarChar, 255, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@LeftFolder", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@RightFolder", System.Data.SqlDbType.VarChar, 1000, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' ExitCode is passed as text of up to ten characters rather than as a number, so
            ' callers must format it as a string.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@ExitCode", System.Data.SqlDbType.VarChar, 10, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@StandardError", System.Data.SqlDbType.VarChar, 2147483647, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@LeftFiles", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@LeftFolders", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' Free space values travel as strings of up to fifty characters; the procedure decides
            ' how to read them.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@LeftFreeSpace", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@RightFiles", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@RightFolders", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@RightFreeSpace", System.Data.SqlDbType.VarChar, 50, System.Data.ParameterDirection.Input, 0, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@NumChanges", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@NumConflicts", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
            ' NumErrors is the last slot, index 33; the count of Add calls after the return value
            ' must match the thirty-three arguments that Fill and GetData copy in.
            Me._commandCollection(0).Parameters.Add(New System.Data.SqlClient.SqlParameter("@NumErrors", System.Data.SqlDbType.Int, 4, System.Data.ParameterDirection.Input, 10, 0, Nothing, System.Data.DataRowVersion.Current, false, Nothing, "", "", ""))
        End Sub
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.Fill, true)>  _
        Public Overloads Overridable Function Fill(ByVal dataTable As MissedRun.spGSJobDataTable, ByVal Action As String, ByVal CID As Global.System.Nullable(Of Integer), ByVal JID As Global.System.Nullable(Of Integer), ByVal JobName As String, ByVal Description As String, ByVal NumRuns As Global.System.Nullable(Of Integer), ByVal FirstTime As Global.System.Nullable(Of Date), ByVal Freq As Global.System.Nullable(Of Integer), ByVal JTID As Global.System.Nullable(Of Integer), ByVal Command As String, ByVal GIDs As String, ByVal GroupName As String, ByVal UID As Global.System.Nullable(Of Integer), ByVal JSID As Global.System.Nullable(Of Integer), ByVal JobStatusValue As String, ByVal JobStatusDate As Global.System.Nullable(Of Date), ByVal DeletedDate As Global.System.Nullable(Of Date), ByVal NumRetry As Global.System.Nullable(Of Integer), ByVal Filter As String, ByVal ProgFilesPath As String, ByVal LeftFolder As String, ByVal RightFolder As String, ByVal ExitCode As String, ByVal StandardError As String, ByVal LeftFiles As Global.System.Nullable(Of Integer), ByVal LeftFolders As Global.System.Nullable(Of Integer), ByVal LeftFreeSpace As String, ByVal RightFiles As Global.System.Nullable(Of Integer), ByVal RightFolders As Global.System.Nullable(Of Integer), ByVal RightFreeSpace As String, ByVal NumChanges As Global.System.Nullable(Of Integer), ByVal NumConflicts As Global.System.Nullable(Of Integer), ByVal NumErrors As Global.System.Nullable(Of Integer)) As Integer
            ' Points the adapter at the stored procedure on every call, so the select command is
            ' in place whichever of Fill or GetData runs first.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' Reference-type arguments are checked with Is Nothing and become DBNull, which the
            ' procedure receives as SQL NULL; an empty string is passed as is and is not treated
            ' as NULL.
            If (Action Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Action,String)
            End If
            ' Nullable arguments use HasValue: a value is unwrapped and sent, no value becomes
            ' DBNull. For example, CID = 5 with every other argument left empty sends 5 in slot 2
            ' and NULL in each of slots 1 and 3 to 33.
            If (CID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(CID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (JID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(JID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (JobName Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(JobName,String)
            End If
            If (Description Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(Description,String)
            End If
            If (NumRuns.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(NumRuns.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (FirstTime.HasValue = true) Then
                ' Date values are sent unchanged; a Date outside SQL Server datetime's range,
                ' which starts in the year 1753, makes the server call fail.
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(FirstTime.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Freq.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(8).Value = CType(Freq.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (JTID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(9).Value = CType(JTID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Command Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(10).Value = CType(Command,String)
            End If
            If (GIDs Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(11).Value = CType(GIDs,String)
            End If
            If (GroupName Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(12).Value = CType(GroupName,String)
            End If
            If (UID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(13).Value = CType(UID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (JSID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(14).Value = CType(JSID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (JobStatusValue Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(15).Value = CType(JobStatusValue,String)
            End If
            If (JobStatusDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(16).Value = CType(JobStatusDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (DeletedDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(17).Value = CType(DeletedDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (NumRetry.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(18).Value = CType(NumRetry.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            ' Every input slot from 1 to 33 is written on every call, so a value from an earlier
            ' call on this instance never leaks into the next one.
            If (Filter Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(19).Value = CType(Filter,String)
            End If
            If (ProgFilesPath Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(20).Value = CType(ProgFilesPath,String)
            End If
            If (LeftFolder Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(21).Value = CType(LeftFolder,String)
            End If
            If (RightFolder Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(22).Value = CType(RightFolder,String)
            End If
            If (ExitCode Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(23).Value = CType(ExitCode,String)
            End If
            If (StandardError Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(24).Value = CType(StandardError,String)
            End If
            If (LeftFiles.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(25).Value = CType(LeftFiles.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (LeftFolders.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(26).Value = CType(LeftFolders.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (LeftFreeSpace Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(27).Value = CType(LeftFreeSpace,String)
            End If
            If (RightFiles.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(28).Value = CType(RightFiles.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (RightFolders.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(29).Value = CType(RightFolders.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (RightFreeSpace Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(30).Value = CType(RightFreeSpace,String)
            End If
            If (NumChanges.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(31).Value = CType(NumChanges.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (NumConflicts.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(32).Value = CType(NumConflicts.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (NumErrors.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(33).Value = CType(NumErrors.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            ' Clearing happens only after all parameters are set and just before the query; if the
            ' query then fails, the caller's table is left empty rather than with its old rows.
            If (Me.ClearBeforeFill = true) Then
                dataTable.Clear
            End If
            ' The adapter applies the table mapping from InitAdapter, so result columns land in
            ' spGSJob columns by name; result columns with no mapping pass through under their own
            ' names, the default for a DataAdapter.
            Dim returnValue As Integer = Me.Adapter.Fill(dataTable)
            Return returnValue
        End Function
        
        <System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "4.0.0.0"),  _
         System.ComponentModel.Design.HelpKeywordAttribute("vs.data.TableAdapter"),  _
         System.ComponentModel.DataObjectMethodAttribute(System.ComponentModel.DataObjectMethodType.[Select], true)>  _
        Public Overloads Overridable Function GetData(ByVal Action As String, ByVal CID As Global.System.Nullable(Of Integer), ByVal JID As Global.System.Nullable(Of Integer), ByVal JobName As String, ByVal Description As String, ByVal NumRuns As Global.System.Nullable(Of Integer), ByVal FirstTime As Global.System.Nullable(Of Date), ByVal Freq As Global.System.Nullable(Of Integer), ByVal JTID As Global.System.Nullable(Of Integer), ByVal Command As String, ByVal GIDs As String, ByVal GroupName As String, ByVal UID As Global.System.Nullable(Of Integer), ByVal JSID As Global.System.Nullable(Of Integer), ByVal JobStatusValue As String, ByVal JobStatusDate As Global.System.Nullable(Of Date), ByVal DeletedDate As Global.System.Nullable(Of Date), ByVal NumRetry As Global.System.Nullable(Of Integer), ByVal Filter As String, ByVal ProgFilesPath As String, ByVal LeftFolder As String, ByVal RightFolder As String, ByVal ExitCode As String, ByVal StandardError As String, ByVal LeftFiles As Global.System.Nullable(Of Integer), ByVal LeftFolders As Global.System.Nullable(Of Integer), ByVal LeftFreeSpace As String, ByVal RightFiles As Global.System.Nullable(Of Integer), ByVal RightFolders As Global.System.Nullable(Of Integer), ByVal RightFreeSpace As String, ByVal NumChanges As Global.System.Nullable(Of Integer), ByVal NumConflicts As Global.System.Nullable(Of Integer), ByVal NumErrors As Global.System.Nullable(Of Integer)) As MissedRun.spGSJobDataTable
            ' Sets the same shared command as Fill, so both methods run exactly the same procedure
            ' with the same parameter order.
            Me.Adapter.SelectCommand = Me.CommandCollection(0)
            ' The parameter copying below repeats Fill slot for slot; a change to the parameter
            ' list in InitCommandCollection has to be made in both methods.
            If (Action Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(1).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(1).Value = CType(Action,String)
            End If
            If (CID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(2).Value = CType(CID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(2).Value = Global.System.DBNull.Value
            End If
            If (JID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(3).Value = CType(JID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(3).Value = Global.System.DBNull.Value
            End If
            If (JobName Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(4).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(4).Value = CType(JobName,String)
            End If
            If (Description Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(5).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(5).Value = CType(Description,String)
            End If
            If (NumRuns.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(6).Value = CType(NumRuns.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(6).Value = Global.System.DBNull.Value
            End If
            If (FirstTime.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(7).Value = CType(FirstTime.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(7).Value = Global.System.DBNull.Value
            End If
            If (Freq.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(8).Value = CType(Freq.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(8).Value = Global.System.DBNull.Value
            End If
            If (JTID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(9).Value = CType(JTID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(9).Value = Global.System.DBNull.Value
            End If
            If (Command Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(10).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(10).Value = CType(Command,String)
            End If
            If (GIDs Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(11).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(11).Value = CType(GIDs,String)
            End If
            If (GroupName Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(12).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(12).Value = CType(GroupName,String)
            End If
            If (UID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(13).Value = CType(UID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(13).Value = Global.System.DBNull.Value
            End If
            If (JSID.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(14).Value = CType(JSID.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(14).Value = Global.System.DBNull.Value
            End If
            If (JobStatusValue Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(15).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(15).Value = CType(JobStatusValue,String)
            End If
            If (JobStatusDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(16).Value = CType(JobStatusDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(16).Value = Global.System.DBNull.Value
            End If
            If (DeletedDate.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(17).Value = CType(DeletedDate.Value,Date)
            Else
                Me.Adapter.SelectCommand.Parameters(17).Value = Global.System.DBNull.Value
            End If
            If (NumRetry.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(18).Value = CType(NumRetry.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(18).Value = Global.System.DBNull.Value
            End If
            If (Filter Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(19).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(19).Value = CType(Filter,String)
            End If
            If (ProgFilesPath Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(20).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(20).Value = CType(ProgFilesPath,String)
            End If
            If (LeftFolder Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(21).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(21).Value = CType(LeftFolder,String)
            End If
            If (RightFolder Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(22).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(22).Value = CType(RightFolder,String)
            End If
            If (ExitCode Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(23).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(23).Value = CType(ExitCode,String)
            End If
            If (StandardError Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(24).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(24).Value = CType(StandardError,String)
            End If
            If (LeftFiles.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(25).Value = CType(LeftFiles.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(25).Value = Global.System.DBNull.Value
            End If
            If (LeftFolders.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(26).Value = CType(LeftFolders.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(26).Value = Global.System.DBNull.Value
            End If
            If (LeftFreeSpace Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(27).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(27).Value = CType(LeftFreeSpace,String)
            End If
            If (RightFiles.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(28).Value = CType(RightFiles.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(28).Value = Global.System.DBNull.Value
            End If
            If (RightFolders.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(29).Value = CType(RightFolders.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(29).Value = Global.System.DBNull.Value
            End If
            If (RightFreeSpace Is Nothing) Then
                Me.Adapter.SelectCommand.Parameters(30).Value = Global.System.DBNull.Value
            Else
                Me.Adapter.SelectCommand.Parameters(30).Value = CType(RightFreeSpace,String)
            End If
            If (NumChanges.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(31).Value = CType(NumChanges.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(31).Value = Global.System.DBNull.Value
            End If
            If (NumConflicts.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(32).Value = CType(NumConflicts.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(32).Value = Global.System.DBNull.Value
            End If
            If (NumErrors.HasValue = true) Then
                Me.Adapter.SelectCommand.Parameters(33).Value = CType(NumErrors.Value,Integer)
            Else
                Me.Adapter.SelectCommand.Parameters(33).Value = Global.System.DBNull.Value
            End If
            ' A new table per call means earlier results are never mixed in, and each caller owns
            ' the table it gets back.
            Dim dataTable As MissedRun.spGSJobDataTable = New MissedRun.spGSJobDataTable
            ' The row count that Fill returns is not used here; callers can read it from the
            ' returned table's Rows.Count.
            Me.Adapter.Fill(dataTable)
            ' If the procedure returns no result set, or one with no rows, the caller still gets
            ' an empty table rather than Nothing.
            Return dataTable
        End Function
    End Class
    
End Namespace
