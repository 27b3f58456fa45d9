''' <summary>
''' Asks the version service for the newest version of the program and its file list, and downloads
''' the files into the temp folder of m_DestLoc (the program folder), where update.exe takes them.
''' </summary>
Public Class clsCheckSoftwareVersion
    Friend m_softwareID As String
    Friend m_VersionID As String
    Friend m_ThreadId As String
    Friend m_Ds As DataSet
    Friend m_DestLoc As String
    ' ds: table 0, column ver; e is "OK" or the exception text (ds then empty).
    Public Event ProcessComplete_CheckVersion(ByVal e As String, ByVal ds As DataSet, ByVal ThreadId As Integer)
    ' ds: table 0, one row a file (filename, ver, url); empty when the service could not be asked.
    Public Event ProcessComplete_GetDownFiles(ByVal ds As DataSet, ByVal ThreadId As Integer)
    Public Event ProcessComplete_DownFiles(ByVal e As String, ByVal ThreadId As Integer)

    Public Sub CheckSoftwareVersion()
        Dim ds As New DataSet
        Dim e As String = "OK"
        Try
            ds = GetVersionDs("GetSoftwareVersion", New Object() {Me.m_softwareID})
        Catch ex As Exception
            e = ex.ToString
        End Try
        RaiseEvent ProcessComplete_CheckVersion(e, ds, Val(Me.m_ThreadId))
    End Sub

    Public Sub GetDownloadFileList()
        Dim ds As New DataSet
        Try
            ds = GetVersionDs("GetDownloadFileList", New Object() {Me.m_softwareID, Me.m_VersionID})
        Catch ex As Exception
        End Try
        RaiseEvent ProcessComplete_GetDownFiles(ds, Val(Me.m_ThreadId))
    End Sub

    Public Sub DownloadFileList()
        Dim e As String = "OK"
        Try
            Dim dest As String = Me.m_DestLoc & "\temp\"
            IO.Directory.CreateDirectory(dest)
            Dim client As New Net.WebClient
            For Each r As DataRow In Me.m_Ds.Tables(0).Rows
                client.DownloadFile(r("url") & "", dest & IO.Path.GetFileName(r("filename") & ""))
            Next
        Catch ex As Exception
            e = ex.ToString
        End Try
        RaiseEvent ProcessComplete_DownFiles(e, Val(Me.m_ThreadId))
    End Sub

    Private Function GetVersionDs(ByVal MethodName As String, ByVal MobjCivils() As Object) As DataSet
        Dim MobjClass As Type = Reflection.Assembly.LoadFrom(pub_DllPath & "versionservice.dll").GetType("SoftwareVersion")
        Return MobjClass.GetMethod(MethodName).Invoke(Activator.CreateInstance(MobjClass), MobjCivils)
    End Function
End Class
