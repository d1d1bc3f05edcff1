' Declares the shared state for a partial Wizard class: debug and flow flags, an install location,
' and database, web, directory, mail and registry settings. The constructor calls
' InitializeComponent and sets nothing else.
Imports System.Configuration.Install
Imports System.Data.SqlClient
Imports System.ServiceProcess
Imports Microsoft.Web.Administration
Imports Microsoft.Win32
Imports System.Security.AccessControl
Imports Trinet.Core.IO.Ntfs
Imports System.Security.Principal
Imports System.Management

Partial Public Class Wizard

    'Declarations
    Public strVersion As String = CALRAZO.Common.ServerVersion
    Dim boolDebug As Boolean = True
    ''' <summary>
    ''' Defaults to the application domain's base directory, the folder the program runs from.
    ''' </summary>
    Dim strDebugLocation As String = AppDomain.CurrentDomain.BaseDirectory
    Dim strErr As String = ""
    Dim boolAutoClose As Boolean = False
    ''' <summary>
    ''' Starts True, unlike the other flags, which start False or unset.
    ''' </summary>
    Dim boolCancelTabChange As Boolean = True
    Dim strLatestVersionInstalled As String
    Dim boolGalraTro As Boolean
    Dim boolRoboForm As Boolean

    'Variables
    Dim strInstallLocation As String
    Dim strGSPolicySource As String

    'Variables only used if installing Parser
    Dim intCID As Integer
    'Variables only used if installing Server
    Dim strServerName As String
    Dim strDatabaseName As String
    Dim strUserID As String
    Dim strPassword As String
    Dim intTimerInterval As Integer
    Dim intRFDebugMode As Integer
    Dim strRFDebugLocation As String
    Dim intCPUThrottle As Integer
    Dim strRFOnlineAPI As String
    Dim strLiceFileLoc As String
    Dim intProcessBundle As Integer
    Dim intProcessLimit As Integer
    Dim strWebsite As String
    Dim strAppPool As String
    Dim intWebDebugMode As Integer
    Dim strWebDebugLocation As String
    Dim strGSOnlineAPI As String
    Dim strADServer As String
    Dim strADUserName As String
    Dim strADPassword As String
    Dim strSMTPFrom As String
    Dim strSMTPHost As String
    Dim strSMTPUserName As String
    Dim strSMTPPassword As String

    Dim strInstallType As String
    ''' <summary>
    ''' A relative registry subkey path; it names no hive, so a root key has to be chosen when it is
    ''' opened.
    ''' </summary>
    Dim strPolicySubKey As String = "SOFTWARE\Siber Systems\GalraTro\Policies"
    Dim strSQLConnection As String
    Dim boolInstallRunning As Boolean = False
    Dim strConfirm As String = ""

    ''' <summary>
    ''' Created empty with each Wizard instance, while dRow stays Nothing until it is assigned.
    ''' </summary>
    Dim dt As New DataTable
    Dim dRow As DataRow

    Public Sub New()
        InitializeComponent()
    End Sub

End Class
