''' <summary>
''' Asks for the file a list is exported to. The caller clears pub_tmpValue and reads it back after
''' ShowDialog: the full path of the .xls file, or empty when the dialog was cancelled.
''' </summary>
Public Class frmAskSavePath

    ''' <summary>
    ''' The default file name carries the time to the second, so a later open suggests a different
    ''' name.
    ''' </summary>
    Private Sub frmAskSavePath_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Cleared here too, so closing by the title-bar button returns empty.
        pub_tmpValue = ""
        txtPath.Text = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "导出" & Format(Now, "yyyyMMddHHmmss") & ".xls")
    End Sub

    Private Sub frmAskSavePath_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form is disposed on close, so the caller cannot show this instance again.
        Me.Dispose()
    End Sub

    Private Sub btnBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBrowse.Click
        Dim dlg As New SaveFileDialog
        dlg.Filter = "Excel 文件(*.xls)|*.xls"
        dlg.FileName = txtPath.Text
        ' A cancelled browse keeps the typed path.
        If dlg.ShowDialog() = DialogResult.OK Then txtPath.Text = dlg.FileName
        dlg.Dispose()
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim mPath As String = Trim(txtPath.Text)
        If Len(mPath) = 0 Then
            MsgBox("请输入导出文件名！", MsgBoxStyle.Information, "信息提示")
            txtPath.Focus()
            Exit Sub
        End If
        ' The extension check ignores case, so "a.XLS" is kept and "a.txt" becomes "a.txt.xls".
        If LCase(IO.Path.GetExtension(mPath)) <> ".xls" Then mPath = mPath & ".xls"
        ' GetFullPath resolves a relative name against the current directory before the folder is
        ' checked.
        If Not IO.Directory.Exists(IO.Path.GetDirectoryName(IO.Path.GetFullPath(mPath))) Then
            MsgBox("找不到文件夹：" & IO.Path.GetDirectoryName(mPath), MsgBoxStyle.Information, "信息提示")
            txtPath.Focus()
            Exit Sub
        End If
        If IO.File.Exists(mPath) Then
            ' Answering No leaves the form open with pub_tmpValue still empty.
            If MsgBox("文件已存在，确定覆盖吗？", MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then Exit Sub
        End If
        ' The stored path is absolute and always ends in the .xls extension.
        pub_tmpValue = IO.Path.GetFullPath(mPath)
        Me.Close()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        pub_tmpValue = ""
        Me.Close()
    End Sub
End Class
