Imports System.Configuration

''' <summary>
''' Signs the user in through clsLoginChecking and sets pub_IsLogin. When pub_DllPath holds no
''' searchservice.dll yet (first start), it first builds the service proxies with clsWebReferences
''' (and nettongservice.dll with clsWebReferences2) from the server named in the program's .config
''' (appSettings ServerName, IISName, ServerName2, IISName2).
''' </summary>
Public Class frmLogin
    Dim BuildThreadId As String = ""
    Dim web As clsWebReferences, net As clsWebReferences2

    Private Sub frmLogin_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        If Not IO.File.Exists(pub_DllPath & "searchservice.dll") Then BuildWebReferences()
    End Sub

    Private Sub BuildWebReferences()
        Dim comm As New clsCommon
        BuildThreadId = comm.GetEmptyThreadLine()
        comm = Nothing
        web = New clsWebReferences
        web.set_m_serverName = ConfigurationManager.AppSettings("ServerName")
        web.set_m_IISName = ConfigurationManager.AppSettings("IISName")
        web.set_m_serverName2 = ConfigurationManager.AppSettings("ServerName2")
        web.set_m_IISName2 = ConfigurationManager.AppSettings("IISName2")
        web.set_m_ThreadId = BuildThreadId
        AddHandler web.ProcessComplete_CreateWebReferences, AddressOf ProcessCompleteWebReferences
        ' The common service's proxy too, as frmMainMenu.RefreshNetTongService builds it (初始系统数据 needs it).
        net = New clsWebReferences2
        net.m_serverName1 = web.set_m_serverName
        net.m_IISName1 = web.set_m_IISName
        net.m_asmxName1 = "service.asmx"
        net.m_dllName1 = pub_DllPath & "nettongservice.dll"
        net.m_ThreadId = BuildThreadId
        btnOK.Enabled = False
        Dim th As New System.Threading.Thread(AddressOf CreateWebReferences)
        th.Start()
        Timer1.Enabled = True
    End Sub

    Private Sub CreateWebReferences()
        net.ProcessCreateWebReferences()
        web.ProcessCreateWebReferences()
    End Sub

    Private Sub ProcessCompleteWebReferences(ByVal e As String, ByVal ThreadId As String)
        ThreadStr(CInt(ThreadId)) = e
        ThreadIsBegin(CInt(ThreadId)) = False
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        If ThreadIsBegin(CInt(BuildThreadId)) = False Then
            lblMsg.Text = ThreadStr(CInt(BuildThreadId))
            ThreadIsLock(CInt(BuildThreadId)) = False
            Timer1.Enabled = False
            btnOK.Enabled = True
        End If
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The proxies are built again when the last try left none.
        If Not IO.File.Exists(pub_DllPath & "searchservice.dll") Then
            BuildWebReferences()
            Exit Sub
        End If
        Dim chk As New clsLoginChecking
        chk.setUserName = txtUserName.Text
        chk.setPassword = txtPassword.Text
        AddHandler chk.GetDataComplete, AddressOf LoginComplete
        AddHandler chk.NothingDataComplete, AddressOf LoginRefused
        Try
            chk.CheckUserRight()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "信息提示")
        End Try
    End Sub

    Private Sub LoginComplete(ByVal ds As DataSet)
        pub_IsLogin = True
        Close()
    End Sub

    Private Sub LoginRefused(ByVal msg As String)
        MsgBox(msg, MsgBoxStyle.Information, "信息提示")
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Close()
    End Sub
End Class
