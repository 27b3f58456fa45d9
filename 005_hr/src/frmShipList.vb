Public Class frmShipList

    ''' <summary>
    ''' frmShipAdd opens on a new note (none handed over in pub_tmpSeqId / pub_tmpOdrNo); the day's notes
    ''' are browsed, edited, approved and deleted there.
    ''' </summary>
    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        pub_tmpSeqId = ""
        pub_tmpOdrNo = ""
        Dim f As New frmShipAdd
        f.Show()
    End Sub
End Class
