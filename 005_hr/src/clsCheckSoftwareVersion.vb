''' <summary>
''' Asks for the newest version of the program, its file list, and downloads the files to m_DestLoc.
''' </summary>
Public Class clsCheckSoftwareVersion
    Friend m_softwareID As String
    Friend m_VersionID As String
    Friend m_ThreadId As String
    Friend m_Ds As DataSet
    Friend m_DestLoc As String
    Public Event ProcessComplete_CheckVersion(ByVal e As String, ByVal ds As DataSet, ByVal ThreadId As Integer)
    Public Event ProcessComplete_GetDownFiles(ByVal ds As DataSet, ByVal ThreadId As Integer)
    Public Event ProcessComplete_DownFiles(ByVal e As String, ByVal ThreadId As Integer)

    Public Sub CheckSoftwareVersion()
        Throw New NotImplementedException
    End Sub

    Public Sub GetDownloadFileList()
        Throw New NotImplementedException
    End Sub

    Public Sub DownloadFileList()
        Throw New NotImplementedException
    End Sub
End Class
