''' <summary>
''' Shows a picture downloaded from a URL that another module must place in a shared value before
''' this form loads. When the picture box grows past 250 pixels in either dimension, the form
''' enlarges around it.
''' </summary>
Public Class frmShowPic

    Private picUrl As String = ""

    Private Sub frmShowPic_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        ' The URL is read only once, at load, so changing the shared value afterwards does not
        ' change the picture shown.
        picUrl = mdlPublic.pub_tmpValue
        ' Mono draws a JPEG loaded at its own size (ImageLocation) as nothing; a bitmap copy of it shows.
        pic.Image = New Bitmap(Image.FromStream(New IO.MemoryStream(New Net.WebClient().DownloadData(picUrl))))
    End Sub

    Private Sub frmShowPic_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        Dispose()
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Close()
    End Sub

    Private Sub pic_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic.Resize
        Dim picHeight As Integer = pic.Height
        Dim picWidth As Integer = pic.Width

        ' One dimension over 250 is enough. For example, a 400x200 box gives a 450x280 form, with
        ' the close button at top 220, left 290.
        If picHeight > 250 Or picWidth > 250 Then
            Me.Width = pic.Width + 50
            Me.Height = pic.Height + 80

            btnClose.Top = Me.Height - 60
            btnClose.Left = Me.Width - 160
        End If
    End Sub

    Private Sub frmShowPic_Resize(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Resize
    End Sub

    Private Sub pic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles pic.Click
    End Sub
End Class
