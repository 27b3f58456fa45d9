''' <summary>
''' Gives the web address of the picture host (employee photos).
''' </summary>
Public Class clsMDBCommon

    ''' <summary>The main server of the program's .config (ServerName, IISName) as "http://server/iis".</summary>
    Public Function GetMainHostHttp() As String
        Dim host As String = Configuration.ConfigurationManager.AppSettings("ServerName")
        If UCase(Left(host, 4)) <> "HTTP" Then host = "http://" & host
        Return host & "/" & Configuration.ConfigurationManager.AppSettings("IISName")
    End Function
End Class
