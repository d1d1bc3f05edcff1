Imports Microsoft.VisualBasic
Imports System
Imports System.Collections.Generic
Imports System.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data
Imports Microsoft.Practices.EnterpriseLibrary.Data.Sql
Imports System.Data.Common


Public Class DataAccess

    Dim db As Database = DatabaseFactory.CreateDatabase("JALVIRIO")

    Private blC As New JALVIRIOCommon
    Public Reports As New ReportBuilder(db)
    Public Plots As New PlotDataAcessor(db)

#Region "GS Goal"

    ''' <summary>
    ''' This method returns GS distribution data based on the action and filters it gets
    ''' </summary>
    Public Function GSDistribution(ByVal Action As String, Optional ByVal CID As Integer = Nothing, Optional ByVal UID As Integer = Nothing, Optional ByVal JID As Integer = Nothing, Optional ByVal JobStatusDate As String = "", Optional ByVal JSID As Integer = Nothing, Optional ByVal JobStatusValue As String = "") As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spGSDistribution")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "UID", DbType.Int32, UID)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "JID", DbType.Int32, JID)
        If IsDate(JobStatusDate) Then
            db.AddInParameter(sql, "JobStatusDate", DbType.String, JobStatusDate)
        End If
        db.AddInParameter(sql, "JSID", DbType.Int32, JSID)
        db.AddInParameter(sql, "JobStatusValue", DbType.String, JobStatusValue)

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "Message Functions"

    ''' <summary>
    ''' This method inserts a message into the system
    ''' </summary>
    ''' <param name="action">SELECT, INSERT, UPDATE, DELETE</param>
    ''' <param name="MsgID">Message ID</param>
    ''' <param name="MsgTypeID">Message Type ID (1 = invite, 2 = broadcast, 3 = distribute file, 4 = revoke file)</param>
    ''' <param name="MsgDate">Date message was entered in the system</param>
    ''' <param name="MsgSubject">Message Subject</param>
    ''' <param name="MsgBody">Message Body</param>
    ''' <param name="FileID">File ID of the file sent with the message.  To be used for Message Rule watchtower processes (Invites to RF, GS jobs, FC jobs, revoke files distribution etc.)</param>
    ''' <param name="strTo">A comma delimited list of message recipients</param>
    ''' <param name="strFrom">A string that will appear in the from line of the message</param>
    ''' <param name="strCC">A comma delimited list of message recipients</param>
    ''' <param name="strBCC">A comma delimited list of blind copy recipients (They will not see the recipient names or addresses)</param>
    ''' <param name="UserID">UserID of the user that placed the message in the system</param>
    Public Function JALVIRIOMessage(ByVal action As String, Optional ByVal MsgID As Integer = Nothing, Optional ByVal MsgTypeID As Integer = Nothing, Optional ByVal MsgDate As String = "", Optional ByVal MsgSubject As String = "", Optional ByVal MsgBody As String = "", Optional ByVal FileID As Integer = Nothing, Optional ByVal strFrom As String = "", Optional ByVal strTo As String = "", Optional ByVal strCC As String = "", Optional ByVal strBCC As String = "", Optional ByVal UserID As Integer = Nothing, Optional ByVal CID As Integer = Nothing) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spJALVIRIOMessage")

        db.AddInParameter(sql, "Action", DbType.String, action)
        db.AddInParameter(sql, "MsgID", DbType.Int32, MsgID)
        db.AddInParameter(sql, "MsgTypeID", DbType.Int32, MsgTypeID)
        If IsDate(MsgDate) Then
            db.AddInParameter(sql, "MsgDate", DbType.String, MsgDate)
        End If
        db.AddInParameter(sql, "MsgSubject", DbType.String, MsgSubject)
        db.AddInParameter(sql, "MsgBody", DbType.String, MsgBody)
        db.AddInParameter(sql, "FCID", DbType.Int32, FileID)
        db.AddInParameter(sql, "To", DbType.String, strTo)
        db.AddInParameter(sql, "From", DbType.String, strFrom)
        db.AddInParameter(sql, "CC", DbType.String, strCC)
        db.AddInParameter(sql, "BCC", DbType.String, strBCC)
        db.AddInParameter(sql, "UserID", DbType.Int32, UserID)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)


        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "RF Goal"

    ''' <summary>
    ''' This method distributes files to users via RF
    ''' </summary>
    ''' <param name="action">Insert, Update, Select, Delete</param>
    ''' <param name="userID">The id of the user this distribution is being built for</param>
    ''' <param name="fileID">The id of the file being distributed</param>
    ''' <param name="fileDate">The date the file was created</param>
    ''' <param name="creator">True if this user created the file, false if this is being distributed to the user</param>
    ''' <param name="distributionDate">The date this file is being distributed</param>
    ''' <param name="oneTime">True if this file should be distributed only once</param>
    ''' <param name="revoke">True if this file has been revoked and should not be distributed again</param>
    ''' <param name="used">True if this file has already been distributed to this user.  This is used to determine if oneTime files have already been distributed</param>
    ''' <param name="timerInterval">This passes in the time in minutes between watchtowerB executions</param>
    Public Function RFDistribution(ByVal action As String, Optional ByVal userID As Integer = Nothing, Optional ByVal fileID As Integer = Nothing, Optional ByVal fileDate As String = "", Optional ByVal creator As Boolean = Nothing, Optional ByVal distributionDate As String = "", Optional ByVal oneTime As Boolean = Nothing, Optional ByVal revoke As Boolean = Nothing, Optional ByVal used As Boolean = Nothing, Optional ByVal timerInterval As Integer = Nothing) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spRFDistribution")

        db.AddInParameter(sql, "Action", DbType.String, action)
        db.AddInParameter(sql, "UID", DbType.Int32, userID)
        db.AddInParameter(sql, "FID", DbType.Int32, fileID)
        If IsDate(fileDate) Then
            db.AddInParameter(sql, "FileDate", DbType.DateTime, fileDate)
        End If
        db.AddInParameter(sql, "Creator", DbType.Boolean, creator)
        If IsDate(distributionDate) Then
            db.AddInParameter(sql, "DistributionDate", DbType.String, distributionDate)
        End If
        db.AddInParameter(sql, "OneTime", DbType.Boolean, oneTime)
        db.AddInParameter(sql, "Revoke", DbType.Boolean, revoke)
        db.AddInParameter(sql, "Used", DbType.Boolean, used)
        db.AddInParameter(sql, "TimerInterval", DbType.Int32, timerInterval)

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "GTS Job"

    Public Function GTSJob(ByVal action As String, ByVal jobID As Integer) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spRFJob")

        db.AddInParameter(sql, "Action", DbType.String, action)
        db.AddInParameter(sql, "JID", DbType.Int32, jobID)

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "Settings"

    ''' <summary>
    ''' Returns a dataset with all values from the Config table
    ''' </summary>
    Public Function GTSConfig() As DataSet
        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spGetConfig")

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "GTS Report"

    ''' <summary>
    ''' This will get basic information about GTS reports for the system and individual users
    ''' </summary>
    ''' <param name="CID">Company ID</param>
    ''' <param name="action">SELECT, INSERT, UPDATE, DELETE</param>
    ''' <param name="ReportID">Report ID</param>
    ''' <param name="ReportList">A comma delimited list of custom column numbers to include in the report</param>
    ''' <param name="StartDate">First date of the result set</param>
    ''' <param name="EndDate">Last date of the result set</param>
    ''' <param name="UID">Restricts the results to files stored in this userid's folder</param>
    Public Function JALVIRIOReport(ByVal CID As Integer, ByVal Action As String, Optional ByVal ReportID As Integer = Nothing, Optional ByVal ReportList As String = "", Optional ByVal StartDate As String = "", Optional ByVal EndDate As String = "", Optional ByVal UID As Integer = Nothing) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spJALVIRIOReport")

        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "ReportID", DbType.Int32, ReportID)
        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "ReportList", DbType.String, ReportList)
        If IsDate(StartDate) Then
            db.AddInParameter(sql, "StartDate", DbType.DateTime, StartDate)
        End If
        If IsDate(EndDate) Then
            db.AddInParameter(sql, "EndDate", DbType.DateTime, EndDate)
        End If
        db.AddInParameter(sql, "UID", DbType.Int32, UID)

        Return db.ExecuteDataSet(sql)

    End Function

    Public Function RFProducer(ByVal CID As Integer, ByVal UID As Integer) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spRFProducer")

        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "UID", DbType.Int32, UID)

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "FC Goal"

    ''' <summary>
    ''' This will distribute a file to Files Closets by inserting a record into the Distribution table
    ''' </summary>
    ''' <param name="action">SELECT, INSERT, UPDATE, DELETE</param>
    ''' <param name="userID">User ID that has access to the Files Closets</param>
    ''' <param name="fileID">File ID to place in the Files Closets</param>
    ''' <param name="distributionDate">Date the file was given to the files closets</param>
    ''' <param name="DTID">Indicates if the file is an initial distribution or a revocation (1 = initial distribution, 2 = revocation)</param>
    ''' <param name="Device">The device name of the Files Closets that the file is being distributed to</param>
    Public Function FCDistribution(ByVal action As String, Optional ByVal userID As Integer = Nothing, Optional ByVal fileID As Integer = Nothing, Optional ByVal distributionDate As String = "", Optional ByVal DTID As Integer = Nothing, Optional ByVal Device As String = "", Optional ByVal fileDate As String = "", Optional ByVal DistributionValue As String = "") As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spFCDistribution")

        db.AddInParameter(sql, "Action", DbType.String, action)
        db.AddInParameter(sql, "UID", DbType.Int32, userID)
        db.AddInParameter(sql, "FCID", DbType.Int32, fileID)
        If IsDate(distributionDate) Then
            db.AddInParameter(sql, "DistributionDate", DbType.String, distributionDate)
        End If
        db.AddInParameter(sql, "DTID", DbType.Int32, DTID)
        db.AddInParameter(sql, "Device", DbType.String, Device)
        If IsDate(fileDate) Then
            db.AddInParameter(sql, "FileDate", DbType.DateTime, fileDate)
        End If
        db.AddInParameter(sql, "DistributionValue", DbType.String, DistributionValue)


        Return db.ExecuteDataSet(sql)

    End Function

    ''' <summary>
    ''' Handles inserting and updating file types (Choices are: Xcel, MS Word, PDF)
    ''' </summary>
    ''' <param name="Action">SELECT, INSERT, UPDATE, DELETE</param>
    ''' <param name="FTID">FileType ID</param>
    ''' <param name="FileType">Type of file (Xcel, MS Word, PDF)</param>
    ''' <param name="Extension">Associated extension for the file type (.xcel, .docx, .pdf)</param>
    ''' <param name="FCID">File Closets ID associated with the file type</param>
    Public Function FCFileType(ByVal Action As String, ByVal FTID As Integer, Optional ByVal FileType As String = "", Optional ByVal Extension As String = "", Optional ByVal FCID As Integer = Nothing)

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spFCFileType")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "FTID", DbType.Int32, FTID)
        db.AddInParameter(sql, "FileType", DbType.String, FileType)
        db.AddInParameter(sql, "Extension", DbType.String, Extension)
        db.AddInParameter(sql, "FCID", DbType.Int32, FCID)

        Return db.ExecuteDataSet(sql)

    End Function

    ''' <summary>
    ''' This will only handle FC records for files.
    ''' </summary>
    ''' <param name="Action">SELECT, INSERT, UPDATE, DELETE</param>
    ''' <param name="FCID">FileID</param>
    ''' <param name="CID">Company ID</param>
    ''' <param name="FilePath">File path of file</param>
    ''' <param name="FileName">File name of file</param>
    ''' <param name="Description">File description</param>
    ''' <param name="LatestFileDate">Modified date of the latest version of this file</param>
    ''' <param name="FTID">File Type (ex: doc, docx, xls, xlsx, xlsb, pdf)</param>
    ''' <param name="DefaultFile">The full path of the file to be used as the default file</param>
    ''' <param name="DataType">1=Files table, 2=Files closets table</param>
    ''' <param name="GIDs">A comma delimited list of groups to add this file as a member</param>
    ''' <param name="GroupName">If present, a new group with this name will be created</param>
    Public Function FCFile(ByVal Action As String, ByVal FCID As Integer, Optional ByVal CID As Integer = Nothing, Optional ByVal FilePath As String = "", Optional ByVal FileName As String = "", Optional ByVal Description As String = "", Optional ByVal LatestFileDate As String = "", Optional ByVal FTID As Integer = 0, Optional ByVal DefaultFile As String = "", Optional ByVal DataType As Integer = 1, Optional ByVal DeletedDate As String = "", Optional ByVal GIDs As String = "", Optional ByVal GroupName As String = "")

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spFCFile")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "FCID", DbType.Int32, FCID)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "FilePath", DbType.String, FilePath)
        db.AddInParameter(sql, "FileName", DbType.String, FileName)
        db.AddInParameter(sql, "Description", DbType.String, Description)
        If IsDate(LatestFileDate) Then
            db.AddInParameter(sql, "LatestFileDate", DbType.DateTime, LatestFileDate)
        End If
        db.AddInParameter(sql, "FTID", DbType.Int32, FTID)
        db.AddInParameter(sql, "DefaultFile", DbType.String, DefaultFile)
        db.AddInParameter(sql, "DataType", DbType.Int32, DataType)
        If IsDate(DeletedDate) Then
            db.AddInParameter(sql, "DeletedDate", DbType.DateTime, DeletedDate)
        End If
        db.AddInParameter(sql, "GIDs", DbType.String, GIDs)
        If GroupName <> "" Then
            db.AddInParameter(sql, "GroupName", DbType.String, GroupName)
        End If

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "RF File"

    ''' <summary>
    ''' This method only handles file records for RF files.
    ''' </summary>
    ''' <param name="Action">SELECT, INSERT, UPDATE, DELETE</param>
    ''' <param name="FID">FileID</param>
    ''' <param name="CID">CompanyID of this file</param>
    ''' <param name="FilePath">Path of the file</param>
    ''' <param name="FileName">Name of the file</param>
    ''' <param name="LatestFileDate">File modified date</param>
    ''' <param name="GIDs">A comma delimited list of groups to add this file as a member</param>
    ''' <param name="GroupName">If present, a new group with this name will be created</param>
    Public Function RFFile(ByVal Action As String, ByVal FID As Integer, Optional ByVal CID As Integer = Nothing, Optional ByVal FilePath As String = "", Optional ByVal FileName As String = "", Optional ByVal Description As String = "", Optional ByVal LatestFileDate As String = "", Optional ByVal IssueDate As String = "", Optional ByVal RevokeDate As String = "", Optional ByVal GIDs As String = "", Optional ByVal GroupName As String = "")


        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spRFFile")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "FID", DbType.Int32, FID)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "FilePath", DbType.String, FilePath)
        db.AddInParameter(sql, "FileName", DbType.String, FileName)
        db.AddInParameter(sql, "Description", DbType.String, Description)
        If IsDate(LatestFileDate) Then
            db.AddInParameter(sql, "LatestFileDate", DbType.DateTime, LatestFileDate)
        End If
        If IsDate(IssueDate) Then
            db.AddInParameter(sql, "IssueDate", DbType.DateTime, IssueDate)
        End If
        If IsDate(RevokeDate) Then
            db.AddInParameter(sql, "RevokeDate", DbType.DateTime, RevokeDate)
        End If
        db.AddInParameter(sql, "GIDs", DbType.String, GIDs)
        If GroupName <> "" Then
            db.AddInParameter(sql, "GroupName", DbType.String, GroupName)
        End If

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "GS Job Type"

    ''' <summary>
    ''' This method inserts and updates job types
    ''' </summary>
    ''' <param name="Action">SELECT, INSERT, UPDATE, DELETE</param>
    ''' <param name="JTID">Job Type ID</param>
    ''' <param name="JobType">Job Type name (xcelsplit, locate, retrieve, changes, send, rfkey)</param>
    ''' <param name="JID">Job ID</param>
    Public Function GSJobType(ByVal Action As String, ByVal JTID As Integer, Optional ByVal JobType As String = "", Optional ByVal JID As Integer = Nothing)

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spGSJobType")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "JTID", DbType.Int32, JTID)
        db.AddInParameter(sql, "JobType", DbType.String, JobType)
        db.AddInParameter(sql, "JID", DbType.Int32, JID)

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "GS Job"

    ''' <summary>
    ''' This method handles inserting and updating jobs in the system
    ''' </summary>
    ''' <param name="Action">SELECT, INSERT, UPDATE, DELETE</param>
    ''' <param name="JID">Job ID</param>
    ''' <param name="CID">Company ID</param>
    ''' <param name="JobName">Name of the job</param>
    ''' <param name="Description">Job description</param>
    ''' <param name="NumRuns">Number of times the job should be executed</param>
    ''' <param name="FirstTime">Date/time of the first time this job should run</param>
    ''' <param name="Freq">Frequency in minutes that the job should run at</param>
    ''' <param name="JTID">JobTypeID.  These are built into the system and can be found by looking in the JobType table</param>
    ''' <param name="Command">Command line to execute if JTID equals 6 (Other)</param>
    ''' <param name="DeletedDate">Date/time the file was deleted from the system</param>
    ''' <param name="NumRetry">Number of times the GroupShare will try to run this job if it is not successful the first time</param>
    ''' <param name="Filter">File types that the GroupShare will work with for this job.  The primary use of this field is for the locate job.  A comma delimited list of file types is placed in this field to make the locate job find changes in only those file types.</param>
    ''' <param name="GIDs">A comma delimited list of groups to add this file as a member</param>
    ''' <param name="GroupName">If present, a new group with this name will be created</param>
    Public Function GSJob(ByVal Action As String, ByVal JID As Integer, Optional ByVal CID As Integer = Nothing, Optional ByVal JobName As String = "", Optional ByVal Description As String = "", Optional ByVal NumRuns As Integer = Nothing, Optional ByVal FirstTime As String = "", Optional ByVal Freq As Integer = Nothing, Optional ByVal JTID As Integer = 1, Optional ByVal Command As String = "", Optional ByVal DeletedDate As String = "", Optional ByVal NumRetry As Integer = Nothing, Optional ByVal Filter As String = "", Optional ByVal GIDs As String = "", Optional ByVal GroupName As String = "", Optional ByVal UID As Integer = Nothing, Optional ByVal JSID As Integer = Nothing, Optional ByVal JobStatusValue As String = "", Optional ByVal strProgFilesPath As String = "", Optional ByVal strLeftFolder As String = "", Optional ByVal strRightFolder As String = "", Optional ByVal strExitCode As String = "", Optional ByVal strDeviceName As String = "", Optional ByVal strStandardError As String = "", Optional ByVal intLeftFiles As Integer = Nothing, Optional ByVal intLeftFolders As Integer = Nothing, Optional ByVal strLeftFreeSpace As String = "", Optional ByVal intRightFiles As Integer = Nothing, Optional ByVal intRightFolders As Integer = Nothing, Optional ByVal strRightFreeSpace As String = "", Optional ByVal intNumChanges As Integer = Nothing, Optional ByVal intNumConflicts As Integer = Nothing, Optional ByVal intNumErrors As Integer = Nothing)

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spGSJob")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "JID", DbType.Int32, JID)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "JobName", DbType.String, JobName)
        db.AddInParameter(sql, "Description", DbType.String, Description)
        db.AddInParameter(sql, "NumRuns", DbType.Int32, NumRuns)
        If IsDate(FirstTime) Then
            db.AddInParameter(sql, "FirstTime", DbType.DateTime, FirstTime)
        End If
        db.AddInParameter(sql, "Freq", DbType.Int32, Freq)
        db.AddInParameter(sql, "JTID", DbType.Int32, JTID)
        db.AddInParameter(sql, "Command", DbType.String, Command)
        If IsDate(DeletedDate) Then
            db.AddInParameter(sql, "DeletedDate", DbType.DateTime, DeletedDate)
        End If
        db.AddInParameter(sql, "GIDs", DbType.String, GIDs)
        If GroupName <> "" Then
            db.AddInParameter(sql, "GroupName", DbType.String, GroupName)
        End If
        db.AddInParameter(sql, "UID", DbType.Int32, UID)
        db.AddInParameter(sql, "JSID", DbType.Int32, JSID)
        db.AddInParameter(sql, "JobStatusValue", DbType.String, JobStatusValue)
        db.AddInParameter(sql, "NumRetry", DbType.Int32, NumRetry)
        db.AddInParameter(sql, "Filter", DbType.String, Filter)
        db.AddInParameter(sql, "ProgFilesPath", DbType.String, strProgFilesPath)
        db.AddInParameter(sql, "LeftFolder", DbType.String, strLeftFolder)
        db.AddInParameter(sql, "RightFolder", DbType.String, strRightFolder)
        db.AddInParameter(sql, "ExitCode", DbType.String, strExitCode)
        db.AddInParameter(sql, "DeviceName", DbType.String, strDeviceName)
        db.AddInParameter(sql, "StandardError", DbType.String, strStandardError)
        db.AddInParameter(sql, "LeftFiles", DbType.Int64, intLeftFiles)
        db.AddInParameter(sql, "LeftFolders", DbType.Int64, intLeftFolders)
        db.AddInParameter(sql, "LeftFreeSpace", DbType.String, strLeftFreeSpace)
        db.AddInParameter(sql, "RightFiles", DbType.Int64, intRightFiles)
        db.AddInParameter(sql, "RightFolders", DbType.Int64, intRightFolders)
        db.AddInParameter(sql, "RightFreeSpace", DbType.String, strRightFreeSpace)
        db.AddInParameter(sql, "NumChanges", DbType.Int64, intNumChanges)
        db.AddInParameter(sql, "NumConflicts", DbType.Int64, intNumConflicts)
        db.AddInParameter(sql, "NumErrors", DbType.Int64, intNumErrors)


        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "Group"

    Public Function JALVIRIOGroup(ByVal Action As String, ByVal GID As Integer, Optional ByVal CID As Integer = Nothing, Optional ByVal GroupName As String = "", Optional ByVal Description As String = "", Optional ByVal UID As String = "", Optional ByVal DeletedDate As String = "", Optional ByVal FIDs As String = "", Optional ByVal JIDs As String = "", Optional ByVal FCIDs As String = "", Optional ByVal UIDs As String = "", Optional ByVal FileName As String = "", Optional ByVal JobName As String = "", Optional ByVal FCName As String = "", Optional ByVal UserName As String = "")

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spJALVIRIOGroup")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "GID", DbType.Int32, GID)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "GroupName", DbType.String, GroupName)
        db.AddInParameter(sql, "Description", DbType.String, Description)
        If IsNumeric(UID) Then
            db.AddInParameter(sql, "UID", DbType.Int32, UID)
        End If
        If IsDate(DeletedDate) Then
            db.AddInParameter(sql, "DeletedDate", DbType.DateTime, DeletedDate)
        End If
        db.AddInParameter(sql, "FIDs", DbType.String, FIDs)
        db.AddInParameter(sql, "JIDs", DbType.String, JIDs)
        db.AddInParameter(sql, "FCIDs", DbType.String, FCIDs)
        db.AddInParameter(sql, "UIDs", DbType.String, UIDs)
        If FileName <> "" Then
            db.AddInParameter(sql, "FileName", DbType.String, FileName)
        End If
        If JobName <> "" Then
            db.AddInParameter(sql, "JobName", DbType.String, JobName)
        End If
        If FCName <> "" Then
            db.AddInParameter(sql, "FCName", DbType.String, FCName)
        End If
        If UserName <> "" Then
            db.AddInParameter(sql, "UserName", DbType.String, UserName)
        End If

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "Auth Type"

    Public Function JALVIRIOAuthType(ByVal Action As String, ByVal ATID As Integer) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spJALVIRIOAuthType")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "ATID", DbType.Int32, ATID)

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

#Region "Company"

    Public Function JALVIRIOCompany(ByVal Action As String, ByVal CID As Integer, Optional ByVal CompanyName As String = "", Optional ByVal DomainName As String = "", Optional ByVal RFLicCount As Integer = Nothing, Optional ByVal RFAllowNoEnc As Boolean = Nothing, Optional ByVal RFMPRPath As String = "", Optional ByVal RFPVTPath As String = "", Optional ByVal RFPVTPass As String = "", Optional ByVal RFServerFilePath As String = "", Optional ByVal RFServerMP As String = "", Optional ByVal RFProcessedDate As String = "", Optional ByVal GSLicCount As Integer = Nothing, Optional ByVal DeletedDate As String = "", Optional ByVal DistArchive As Integer = 30, Optional ByVal ATID As Integer = 1, Optional ByVal TimeZone As String = "Eastern Standard Time", Optional ByVal OverwriteFiles As Integer = Nothing, Optional ByVal CheckDeviceName As Boolean = True, Optional ByVal SendEmail As Boolean = True, Optional ByVal FCCommand As String = "", Optional ByVal NumRetry As Integer = Nothing, Optional ByVal BackupCount As Integer = Nothing, Optional ByVal EnableADLink As Boolean = Nothing) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand
        Dim objCommon As JALVIRIOCommon
        sql = db.GetStoredProcCommand("spJALVIRIOCompany")
        objCommon = New JALVIRIOCommon

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "CompanyName", DbType.String, CompanyName)
        db.AddInParameter(sql, "DomainName", DbType.String, DomainName)
        db.AddInParameter(sql, "RFLicCount", DbType.String, RFLicCount)
        db.AddInParameter(sql, "RFAllowNoEnc", DbType.Boolean, RFAllowNoEnc)
        db.AddInParameter(sql, "RFMPRPath", DbType.String, RFMPRPath)
        db.AddInParameter(sql, "RFPVTPath", DbType.String, RFPVTPath)
        db.AddInParameter(sql, "RFPVTPass", DbType.String, objCommon.Encrypt(RFPVTPass, "ENCRYPTION_KEY_PLACEHOLDER"))
        db.AddInParameter(sql, "RFServerFilePath", DbType.String, RFServerFilePath)
        db.AddInParameter(sql, "RFServerMP", DbType.String, objCommon.Encrypt(RFServerMP, "ENCRYPTION_KEY_PLACEHOLDER"))
        If IsDate(RFProcessedDate) Then
            db.AddInParameter(sql, "RFProcessedDate", DbType.String, RFProcessedDate)
        End If
        db.AddInParameter(sql, "GSLicCount", DbType.String, GSLicCount)
        If IsDate(DeletedDate) Then
            db.AddInParameter(sql, "DeletedDate", DbType.String, DeletedDate)
        End If
        db.AddInParameter(sql, "DistArchive", DbType.Int32, DistArchive)

        db.AddInParameter(sql, "ATID", DbType.Int32, ATID)
        db.AddInParameter(sql, "TimeZone", DbType.String, TimeZone)
        db.AddInParameter(sql, "OverwriteFiles", DbType.Int32, OverwriteFiles)
        db.AddInParameter(sql, "CheckDeviceName", DbType.Boolean, CheckDeviceName)
        db.AddInParameter(sql, "SendEmail", DbType.Boolean, SendEmail)
        db.AddInParameter(sql, "FCCommand", DbType.String, FCCommand)
        db.AddInParameter(sql, "NumRetry", DbType.Int32, NumRetry)
        db.AddInParameter(sql, "BackupCount", DbType.Int32, BackupCount)
        db.AddInParameter(sql, "EnableADLink", DbType.Boolean, EnableADLink)

        Dim dsData As DataSet = db.ExecuteDataSet(sql)

        If Action = "SELECT" Then
            ' Build DataSet 
            Dim dtCurrent As New DataTable("CompanyInfo")
            dtCurrent.Columns.Add(New DataColumn("CID", Type.GetType("System.Int32")))
            dtCurrent.Columns.Add(New DataColumn("CompanyName", Type.GetType("System.String")))
            dtCurrent.Columns.Add(New DataColumn("DomainName", Type.GetType("System.String")))
            dtCurrent.Columns.Add(New DataColumn("RFLicCount", Type.GetType("System.Int32")))
            dtCurrent.Columns.Add(New DataColumn("RFAllowNoEnc", Type.GetType("System.Boolean")))
            dtCurrent.Columns.Add(New DataColumn("RFMPRPath", Type.GetType("System.String")))

            dtCurrent.Columns.Add(New DataColumn("RFPVTPath", Type.GetType("System.String")))
            dtCurrent.Columns.Add(New DataColumn("RFPVTPass", Type.GetType("System.String")))
            dtCurrent.Columns.Add(New DataColumn("RFServerFilePath", Type.GetType("System.String")))
            dtCurrent.Columns.Add(New DataColumn("RFServerMP", Type.GetType("System.String")))
            Dim colRFProcessedDate As New DataColumn("RFProcessedDate", Type.GetType("System.DateTime"))
            colRFProcessedDate.AllowDBNull = True
            dtCurrent.Columns.Add(colRFProcessedDate)

            dtCurrent.Columns.Add(New DataColumn("GSLicCount", Type.GetType("System.Int32")))
            Dim colDeletedDate As New DataColumn("DeletedDate", Type.GetType("System.DateTime"))
            colDeletedDate.AllowDBNull = True
            dtCurrent.Columns.Add(colDeletedDate)

            dtCurrent.Columns.Add(New DataColumn("DistArchive", Type.GetType("System.Int32")))

            dtCurrent.Columns.Add(New DataColumn("ATID", Type.GetType("System.Int32")))
            dtCurrent.Columns.Add(New DataColumn("TimeZone", Type.GetType("System.String")))
            dtCurrent.Columns.Add(New DataColumn("OverwriteFiles", Type.GetType("System.Int32")))
            dtCurrent.Columns.Add(New DataColumn("CheckDeviceName", Type.GetType("System.Boolean")))
            dtCurrent.Columns.Add(New DataColumn("SendEmail", Type.GetType("System.Boolean")))

            dtCurrent.Columns.Add(New DataColumn("FCCommand", Type.GetType("System.String")))
            dtCurrent.Columns.Add(New DataColumn("NumRetry", Type.GetType("System.Int32")))
            dtCurrent.Columns.Add(New DataColumn("BackupCount", Type.GetType("System.Int32")))
            dtCurrent.Columns.Add(New DataColumn("EnableADLink", Type.GetType("System.Boolean")))

            Dim cnt As Integer = dsData.Tables(0).Rows.Count - 1
            Dim i As Integer
            Dim nRow As DataRow
            Dim cRow As DataRow
            For i = 0 To cnt
                nRow = dtCurrent.NewRow()
                cRow = dsData.Tables(0).Rows(i)

                nRow("CID") = cRow("CID").ToString
                nRow("CompanyName") = cRow("CompanyName").ToString
                nRow("DomainName") = cRow("DomainName").ToString
                nRow("RFLicCount") = cRow("RFLicCount").ToString
                nRow("RFAllowNoEnc") = cRow("RFAllowNoEnc")

                nRow("RFMPRPath") = cRow("RFMPRPath").ToString
                nRow("RFPVTPath") = cRow("RFPVTPath").ToString
                nRow("RFPVTPass") = objCommon.Decrypt(cRow("RFPVTPass").ToString, "ENCRYPTION_KEY_PLACEHOLDER")
                nRow("RFServerFilePath") = cRow("RFServerFilePath").ToString
                nRow("RFServerMP") = objCommon.Decrypt(cRow("RFServerMP").ToString, "ENCRYPTION_KEY_PLACEHOLDER")

                nRow("RFProcessedDate") = cRow("RFProcessedDate")

                nRow("GSLicCount") = cRow("GSLicCount").ToString
                nRow("DeletedDate") = cRow("DeletedDate")
                nRow("DistArchive") = cRow("DistArchive")

                nRow("ATID") = cRow("ATID")
                nRow("TimeZone") = cRow("TimeZone")
                nRow("OverwriteFiles") = cRow("OverwriteFiles")
                nRow("CheckDeviceName") = cRow("CheckDeviceName")
                nRow("SendEmail") = cRow("SendEmail")

                nRow("FCCommand") = cRow("FCCommand")
                nRow("NumRetry") = cRow("NumRetry")
                nRow("BackupCount") = cRow("BackupCount")
                nRow("EnableADLink") = cRow("EnableADLink")

                dtCurrent.Rows.Add(nRow)
            Next
            dsData.Tables.Add(dtCurrent)

            ' Now Remove original 
            If dsData.Tables.CanRemove(dsData.Tables(0)) = True Then dsData.Tables.Remove(dsData.Tables(0))

        End If

        objCommon = Nothing

        Return dsData

    End Function

#End Region

#Region "User_Report"

    Public Function JALVIRIOUser_Report(ByVal Action As String, ByVal UID As Integer, Optional ByVal CID As Integer = Nothing) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim blC As New JALVIRIOCommon
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spJALVIRIOUser")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "UID", DbType.Int32, UID)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)

        'execute the JalvirioERO user sp with the above params
        Dim dsData As DataSet = db.ExecuteDataSet(sql)
        'check the action type
        If Action = "SELECT" Then
            'if action = "SELECT" then perform the following:
            'build the dataset
            Dim dtCurrent As New DataTable("UserInfo")
            Dim colUIDInt As DataColumn
            colUIDInt = New DataColumn("UID", Type.GetType("System.Int32"))

            dtCurrent.Columns.Add(colUIDInt)

            Dim colCIDInt As DataColumn
            colCIDInt = New DataColumn("CID", Type.GetType("System.Int32"))

            dtCurrent.Columns.Add(colCIDInt)
            Dim colUserName As DataColumn
            colUserName = New DataColumn("UserName", Type.GetType("System.String"))
            dtCurrent.Columns.Add(colUserName)
            Dim colDisplayName As DataColumn
            colDisplayName = New DataColumn("DisplayName", Type.GetType("System.String"))

            dtCurrent.Columns.Add(colDisplayName)
            Dim colLastConnectDate As DataColumn
            colLastConnectDate = New DataColumn("LastConnectDate", Type.GetType("System.DateTime"))
            colLastConnectDate.AllowDBNull = True
            dtCurrent.Columns.Add(colLastConnectDate)
            Dim colDeleted As DataColumn
            colDeleted = New DataColumn("DeletedDate", Type.GetType("System.DateTime"))
            colDeleted.AllowDBNull = True

            dtCurrent.Columns.Add(colDeleted)

            Dim colFileCount As DataColumn
            colFileCount = New DataColumn("FileCount", Type.GetType("System.Int32"))
            dtCurrent.Columns.Add(colFileCount)

            Dim colJobCount As DataColumn
            colJobCount = New DataColumn("JobCount", Type.GetType("System.Int32"))
            dtCurrent.Columns.Add(colJobCount)

            'loop through the dataset
            Dim cnt As Integer = dsData.Tables(0).Rows.Count - 1
            Dim i As Integer
            Dim nRow As DataRow
            Dim cRow As DataRow
            For i = 0 To cnt
                nRow = dtCurrent.NewRow()
                cRow = dsData.Tables(0).Rows(i)

                nRow("UID") = cRow("UID").ToString
                nRow("CID") = cRow("CID").ToString
                nRow("UserName") = cRow("UserName").ToString
                nRow("DisplayName") = cRow("DisplayName").ToString
                nRow("LastConnectDate") = cRow("LastConnectDate")
                nRow("DeletedDate") = cRow("DeletedDate")
                nRow("FileCount") = cRow("FileCount")
                nRow("JobCount") = cRow("JobCount")

                dtCurrent.Rows.Add(nRow)
            Next
            ' add the table to the dataset
            dsData.Tables.Add(dtCurrent)

            ' Now Remove original 
            If dsData.Tables.CanRemove(dsData.Tables(0)) = True Then dsData.Tables.Remove(dsData.Tables(0))
        End If

        Return dsData

    End Function

#End Region

#Region "User"

    Public Function JALVIRIOUser(ByVal Action As String, Optional ByVal UID As Integer = Nothing, Optional ByVal CID As Integer = Nothing, Optional ByVal UserName As String = "", Optional ByVal DisplayName As String = "", Optional ByVal Email As String = "", Optional ByVal ConsolePassword As String = "", Optional ByVal RFDataPath As String = "", Optional ByVal RFMasterPassword As String = "", Optional ByVal GSPassword As String = "", Optional ByVal LastConnectDate As String = "", Optional ByVal DeletedDate As String = "", Optional ByVal GIDs As String = "", Optional ByVal FIDs As String = "", Optional ByVal JIDs As String = "", Optional ByVal FCIDs As String = "", Optional ByVal GroupName As String = "", Optional ByVal FileName As String = "", Optional ByVal JobName As String = "", Optional ByVal FCName As String = "", Optional ByVal Interval As Integer = Nothing, Optional ByVal DeviceName As String = "", Optional ByVal ATID As Integer = Nothing, Optional ByVal boolFirstRun As Boolean = Nothing, Optional ByVal boolGSTrusted As Boolean = Nothing) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim blC As New JALVIRIOCommon
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spJALVIRIOUser")

        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "UID", DbType.Int32, UID)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "UserName", DbType.String, UserName)
        db.AddInParameter(sql, "DisplayName", DbType.String, DisplayName)
        db.AddInParameter(sql, "Email", DbType.String, Email)
        db.AddInParameter(sql, "ConsolePassword", DbType.String, blC.Encrypt(ConsolePassword, "ENCRYPTION_KEY_PLACEHOLDER"))
        db.AddInParameter(sql, "RFDataPath", DbType.String, RFDataPath)
        db.AddInParameter(sql, "RFMasterPassword", DbType.String, blC.Encrypt(RFMasterPassword, "ENCRYPTION_KEY_PLACEHOLDER"))
        db.AddInParameter(sql, "GSPassword", DbType.String, GSPassword)
        If IsDate(LastConnectDate) Then
            db.AddInParameter(sql, "LastConnectDate", DbType.DateTime, LastConnectDate)
        End If
        If IsDate(DeletedDate) Then
            db.AddInParameter(sql, "DeletedDate", DbType.DateTime, DeletedDate)
        End If
        db.AddInParameter(sql, "GIDs", DbType.String, GIDs)
        db.AddInParameter(sql, "FIDs", DbType.String, FIDs)
        db.AddInParameter(sql, "JIDs", DbType.String, JIDs)
        db.AddInParameter(sql, "FCIDs", DbType.String, FCIDs)
        If GroupName <> "" Then
            db.AddInParameter(sql, "GroupName", DbType.String, GroupName)
        End If
        If FileName <> "" Then
            db.AddInParameter(sql, "FileName", DbType.String, FileName)
        End If
        If JobName <> "" Then
            db.AddInParameter(sql, "JobName", DbType.String, JobName)
        End If
        If FCName <> "" Then
            db.AddInParameter(sql, "FCName", DbType.String, FCName)
        End If
        db.AddInParameter(sql, "Interval", DbType.Int32, Interval)
        db.AddInParameter(sql, "DeviceName", DbType.String, DeviceName)
        db.AddInParameter(sql, "ATID", DbType.Int32, ATID)
        db.AddInParameter(sql, "FirstRun", DbType.Boolean, boolFirstRun)

        'execute the JalvirioERO user sp with the above params
        Dim dsData As DataSet = db.ExecuteDataSet(sql)


        'check the action type

        ' If Action = "Authenticate" and the caller is not trusted, compare the given password
        ' with the stored one of the single user found; if they differ, replace the result
        ' with an empty table.
        ' If Action = "SELECT", rebuild the table with decrypted passwords.

        If Action = "Authenticate" And Not boolGSTrusted Then
            If dsData.Tables(0).Rows.Count = 1 Then
                Dim sharedEncryptor As CALRAZO.SharedEncryption = New CALRAZO.SharedEncryption
                Call sharedEncryptor.keyGenerator()
                Call sharedEncryptor.setupCipher()
                Dim dbPassword As String = sharedEncryptor.decrypt(dsData.Tables(0).Rows(0).Item("GSPassword").ToString)
                If GSPassword <> dbPassword And boolGSTrusted = False Then
                    Dim dtEmpty As New DataTable("UserInfo")
                    dsData.Tables.Add(dtEmpty)
                    If dsData.Tables.CanRemove(dsData.Tables(0)) = True Then dsData.Tables.Remove(dsData.Tables(0))
                End If
            End If
        ElseIf Action = "SELECT" Then

            ' Build DataSet 
            Dim dtCurrent As New DataTable("UserInfo")
            Dim colUID As New DataColumn("UID", Type.GetType("System.Int32"))
            dtCurrent.Columns.Add(colUID)
            Dim colCID As New DataColumn("CID", Type.GetType("System.Int32"))
            dtCurrent.Columns.Add(colCID)
            Dim colUserName As New DataColumn("UserName", Type.GetType("System.String"))
            dtCurrent.Columns.Add(colUserName)
            Dim colDisplayName As New DataColumn("DisplayName", Type.GetType("System.String"))
            dtCurrent.Columns.Add(colDisplayName)
            Dim colEmail As New DataColumn("Email", Type.GetType("System.String"))
            dtCurrent.Columns.Add(colEmail)
            Dim colConsolePassword As New DataColumn("ConsolePassword", Type.GetType("System.String"))
            dtCurrent.Columns.Add(colConsolePassword)
            Dim colRFDataPath As New DataColumn("RFDataPath", Type.GetType("System.String"))
            dtCurrent.Columns.Add(colRFDataPath)
            Dim colRFMasterPassword As New DataColumn("RFMasterPassword", Type.GetType("System.String"))
            dtCurrent.Columns.Add(colRFMasterPassword)
            Dim colGSPassword As New DataColumn("GSPassword", Type.GetType("System.String"))
            dtCurrent.Columns.Add(colGSPassword)

            Dim colLastConnectDate As New DataColumn("LastConnectDate", Type.GetType("System.DateTime"))
            colLastConnectDate.AllowDBNull = True
            dtCurrent.Columns.Add(colLastConnectDate)
            Dim colDeletedDate As New DataColumn("DeletedDate", Type.GetType("System.DateTime"))
            colDeletedDate.AllowDBNull = True
            dtCurrent.Columns.Add(colDeletedDate)
            Dim colATID As New DataColumn("ATID", Type.GetType("System.Int32"))
            dtCurrent.Columns.Add(colATID)

            Dim colDeviceName As New DataColumn("DeviceName", Type.GetType("System.String"))
            dtCurrent.Columns.Add(colDeviceName)
            Dim colFileAdmin As New DataColumn("FileAdmin", Type.GetType("System.Int32"))
            dtCurrent.Columns.Add(colFileAdmin)

            Dim cnt As Integer = dsData.Tables(0).Rows.Count - 1
            Dim i As Integer
            Dim nRow As DataRow
            Dim cRow As DataRow
            For i = 0 To cnt
                nRow = dtCurrent.NewRow()
                cRow = dsData.Tables(0).Rows(i)

                nRow("UID") = cRow("UID").ToString
                nRow("CID") = cRow("CID").ToString
                nRow("UserName") = cRow("UserName").ToString
                nRow("DisplayName") = cRow("DisplayName").ToString
                nRow("Email") = cRow("Email").ToString
                nRow("ConsolePassword") = blC.Decrypt(cRow("ConsolePassword").ToString, "ENCRYPTION_KEY_PLACEHOLDER")
                nRow("RFDataPath") = cRow("RFDataPath").ToString
                nRow("RFMasterPassword") = blC.Decrypt(cRow("RFMasterPassword").ToString, "ENCRYPTION_KEY_PLACEHOLDER")
                nRow("GSPassword") = cRow("GSPassword").ToString

                nRow("LastConnectDate") = cRow("LastConnectDate")
                nRow("DeletedDate") = cRow("DeletedDate")
                nRow("ATID") = cRow("ATID")

                nRow("DeviceName") = cRow("DeviceName")
                nRow("FileAdmin") = cRow("FileAdmin")

                dtCurrent.Rows.Add(nRow)
            Next
            dsData.Tables.Add(dtCurrent)

            ' Now Remove original 
            If dsData.Tables.CanRemove(dsData.Tables(0)) = True Then dsData.Tables.Remove(dsData.Tables(0))

        End If

        Return dsData

    End Function

    Public Function User_Login(ByVal Email As String, ByVal PassWord As String) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spJALVIRIOUserLogin")

        db.AddInParameter(sql, "Email", DbType.String, Email)
        db.AddInParameter(sql, "ConsolePassword", DbType.String, blC.Encrypt(PassWord, "ENCRYPTION_KEY_PLACEHOLDER"))

        Return db.ExecuteDataSet(sql)

    End Function

    Public Function JALVIRIOConsole(ByVal Action As String, ByVal CID As Integer, ByVal RF As Boolean, ByVal GS As Boolean) As DataSet

        '-------------------------------
        'Stores a SQL string
        '-------------------------------
        Dim sql As DbCommand

        sql = db.GetStoredProcCommand("spJALVIRIOConsole")
        db.AddInParameter(sql, "Action", DbType.String, Action)
        db.AddInParameter(sql, "CID", DbType.Int32, CID)
        db.AddInParameter(sql, "RF", DbType.Boolean, RF)
        db.AddInParameter(sql, "GS", DbType.Boolean, GS)

        Return db.ExecuteDataSet(sql)

    End Function

#End Region

End Class
