Imports System.Configuration

Public Class Globals

    ''' <summary>
    ''' Read once when the class is first used; a key missing from appSettings leaves its field
    ''' Nothing.
    ''' </summary>
    Public Shared DataPath As String = ConfigurationSettings.AppSettings("DataPath")
    Public Shared ConfigPath As String = ConfigurationSettings.AppSettings("ConfigPath")
    Public Shared ReportsPath As String = ConfigurationSettings.AppSettings("ReportsPath")
    Public Shared HelpPath As String = ConfigurationSettings.AppSettings("HelpFilePath")
    Public Shared HelpUpdatesPath As String = ConfigurationSettings.AppSettings("HelpUpdatesFilePath")       'Changes for V1.9 Codes

    'Changes for V1.11 Codes - Start
    Public Shared gBenfitTypeID As String
    Public Shared gBenefitTypeDescription As String
    'Changes for V1.11 Codes - End


End Class
