' Runs company-scoped dashboard stored procedures and converts each first result table into a JSON
' string for plotting. Each public getter hands a procedure name and company id to RunSp, which
' binds the id as CID and returns a DataSet. DataSetToJSON then flattens that DataSet's rows. The
' database object comes from the constructor and is reused by every call.
Imports System.Data.Common
Imports System.Web.Script.Serialization

Public Class PlotDataAcessor

    Private _db As Microsoft.Practices.EnterpriseLibrary.Data.Database

    Public Sub New(db As Microsoft.Practices.EnterpriseLibrary.Data.Database)
        _db = db
    End Sub

    Public Function GetGsTop10JobsLastWeek(companyId As Integer) As String
        Dim ds = RunSp("spDashboardPopularGsJobsTop10", companyId)
        Return DataSetToJSON(ds)
    End Function

    Public Function GetGsLastRunsData(companyId As Integer) As String
        Dim ds = RunSp("spDashboardGsJobsLastRunStat", companyId)
        Return DataSetToJSON(ds)
    End Function

    Public Function GetGsJobRunCountByDays(companyId As Integer) As String
        Dim ds = RunSp("spDashboardGsJobsRunCountByDays", companyId)
        Return DataSetToJSON(ds)
    End Function

    Private Function RunSp(storedProcedure As String, companyId As Integer) As DataSet
        Dim cmd As DbCommand = _db.GetStoredProcCommand(storedProcedure)
        _db.AddInParameter(cmd, "CID", DbType.[Int32], companyId)
        Return _db.ExecuteDataSet(cmd)
    End Function

    ''' <summary>
    ''' Produces an outer array holding one inner array of rows, each row being its values array;
    ''' two rows ("a",3) and ("b",1) serialize as [[["a",3],["b",1]]], and zero rows give [[]].
    ''' </summary>
    Public Function DataSetToJSON(ds As DataSet) As String
        Dim result As New List(Of List(Of Object))()
        result.Add(New List(Of Object)())
        ' Only the first table is read, so any further result sets from the procedure are dropped.
        Dim dt As DataTable = ds.Tables(0)
        For i As Integer = 0 To dt.Rows.Count - 1
            result(0).Add(dt.Rows(i).ItemArray)
        Next

        Dim serializer As New JavaScriptSerializer()
        Return serializer.[Serialize](result)
    End Function
End Class
