''' <summary>
''' Gives the web address of the picture host (employee photos).
''' </summary>
Public Class clsMDBCommon

    ''' <summary>The main server of the program's .config (ServerName, IISName) as "http://server/iis".</summary>
    ''' <remarks>Read from the file: under Mono, ConfigurationManager.AppSettings is empty once a web service has been called.</remarks>
    Public Function GetMainHostHttp() As String
        Dim cfg = Configuration.ConfigurationManager.OpenExeConfiguration(Configuration.ConfigurationUserLevel.None).AppSettings.Settings
        Dim host As String = cfg("ServerName").Value
        If UCase(Left(host, 4)) <> "HTTP" Then host = "http://" & host
        Return host & "/" & cfg("IISName").Value
    End Function
End Class
