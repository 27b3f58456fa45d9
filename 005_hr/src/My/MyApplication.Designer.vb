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
    End Class
End Namespace
