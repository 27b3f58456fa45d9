''' <summary>
''' Product data screen that opens a new import form on every Import click.
''' </summary>
Public Class frmInventory

    Private Sub btnImport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnImport.Click
        Dim f As New frmImportInventory
        f.Show()
    End Sub
End Class
