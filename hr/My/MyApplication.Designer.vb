Namespace My

    Partial Friend Class MyApplication

        Public Sub New()
            MyBase.New(Global.Microsoft.VisualBasic.ApplicationServices.AuthenticationMode.Windows)
            Me.IsSingleInstance = False
            Me.EnableVisualStyles = True
            Me.SaveMySettingsOnExit = True
            Me.ShutDownStyle = Global.Microsoft.VisualBasic.ApplicationServices.ShutdownMode.AfterMainFormCloses
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            'clsWebReferences writes the proxy DLLs to the current directory; they belong in pub_DllPath.
            IO.Directory.SetCurrentDirectory(pub_DllPath)
            Me.MainForm = Global.hr.frmMainMenu
        End Sub

        Protected Overrides Sub OnRun()
            Try
                MyBase.OnRun()
            Catch ex As ObjectDisposedException When Me.MainForm Is Nothing OrElse Me.MainForm.IsDisposed
                'frmMainMenu disposes itself in Load when the login fails; Mono then still shows it.
            End Try
        End Sub
    End Class
End Namespace
