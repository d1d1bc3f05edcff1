Imports System.Data.SqlClient
Imports System.DirectoryServices
Imports System.Security
Imports System.Net.Mail
Imports System.Security.Cryptography
Imports System.Security.Principal
Imports System.ServiceProcess
Imports System.Configuration.Install
Imports Microsoft.Web.Administration
Imports Microsoft.Win32
Imports CALRAZO.v2.DataAccess
Imports System.Resources
Imports ConsoleInstall.MessageFile


Partial Public Class Wizard
    Inherits System.Windows.Forms.Form

End Class
