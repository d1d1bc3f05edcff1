' Fetches report DataSets by running named stored procedures against the database object supplied
' at construction. Most getters delegate to GetCompanyReport, which binds only the company id as
' CID. The two history reports build their own commands because they also bind a file or user id.
' Each DataSet is returned as the procedure produced it, so the table and column layout is set by
' each procedure rather than here.
Imports System.Data.Common

Public Class ReportBuilder

    Private _db As Microsoft.Practices.EnterpriseLibrary.Data.Database

    Public Sub New(db As Microsoft.Practices.EnterpriseLibrary.Data.Database)
        _db = db
    End Sub

    Public Function GetGsUsersReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportGsUsers", companyId)
    End Function

    Public Function GetGsJobsReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportGsJobs", companyId)
    End Function

    Public Function GetGsUsersLastJobRunReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportGsUsersLastJobRunResults", companyId)
    End Function

    Public Function GetGsJobsLastRunReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportGsJobsLastRuns", companyId)
    End Function

    Public Function GetGsGroupsReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportGsGroups", companyId)
    End Function

    Public Function GetGsCurrentJobsReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportGsCurrentJobs", companyId)
    End Function

    Public Function GetGsRecentJobsReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportGsRecentJobs", companyId)
    End Function

    ''' <summary>
    ''' Keyed by file id under parameter FID, within the company CID.
    ''' </summary>
    Public Function GetRfFileHistoryReport(fileId As Integer, companyId As Integer) As DataSet
        Dim cmd As DbCommand = _db.GetStoredProcCommand("spReportRfFileHistory")
        _db.AddInParameter(cmd, "FID", DbType.[Int32], fileId)
        _db.AddInParameter(cmd, "CID", DbType.[Int32], companyId)

        Return _db.ExecuteDataSet(cmd)
    End Function

    ''' <summary>
    ''' Follows the file history pattern but is keyed by user id under UID. The UID and CID names
    ''' must match the procedure's declared parameters.
    ''' </summary>
    Public Function GetRfUserHistoryReport(userId As Integer, companyId As Integer) As DataSet
        Dim cmd As DbCommand = _db.GetStoredProcCommand("spReportRfUserHistory")
        _db.AddInParameter(cmd, "UID", DbType.[Int32], userId)
        _db.AddInParameter(cmd, "CID", DbType.[Int32], companyId)

        Return _db.ExecuteDataSet(cmd)
    End Function

    Public Function GetRfUsersReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportRfUsers", companyId)
    End Function

    Public Function GetRfFilesReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportRfFilesInfo", companyId)
    End Function

    Public Function GetRfGroupsReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportRfGroups", companyId)
    End Function

    Public Function GetRfUsersStatusReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportRfUsersStatus", companyId)
    End Function

    Public Function GetGsUsersStatusReport(companyId As Integer) As DataSet
        Return GetCompanyReport("spReportGsUsersStatus", companyId)
    End Function

    ''' <summary>
    ''' Shared path for every report filtered only by company. Adding such a report needs only a new
    ''' getter passing its procedure name here. A report needing any other parameter must build its
    ''' own command like the history reports do.
    ''' </summary>
    Private Function GetCompanyReport(storedProcedure As String, companyId As Integer) As DataSet
        Dim cmd As DbCommand = _db.GetStoredProcCommand(storedProcedure)
        ' The company id is bound as a typed Int32 parameter rather than joined into the command
        ' text.
        _db.AddInParameter(cmd, "CID", DbType.[Int32], companyId)

        ' All result sets returned by the procedure are kept in the DataSet, unlike the dashboard
        ' JSON path, which reads only the first table.
        Return _db.ExecuteDataSet(cmd)
    End Function
End Class
