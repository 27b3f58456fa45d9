''' <summary>
''' The delivery notes (number, date, client, amount, approved). 新增 opens frmShipAdd on a new note; 打开 or a
''' double-click opens it on the chosen one (pub_tmpSeqId / pub_tmpOdrNo), 编辑 in edit mode (pub_tmpValue = "edit").
''' </summary>
Public Class frmShipList

    Private Sub frmShipList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ListNotes()
    End Sub

    Private Sub ListNotes()
        Dim clsCm As New clsCommon
        shipGV.DataSource = clsCm.GetCustomerDs("ship", "seqid,shipno as 单号,shipdate as 日期,shortname as 客户,totamount as 金额,approve as 批核", "seqid>0", "shipdate desc,seqid desc").Tables(0)
        shipGV.Columns(0).Visible = False
    End Sub

    Private Sub OpenNote(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click, btnOpen.Click, btnEdit.Click, shipGV.CellDoubleClick
        pub_tmpSeqId = ""
        pub_tmpOdrNo = ""
        If sender IsNot btnAdd Then
            If shipGV.CurrentRow Is Nothing Then Exit Sub
            pub_tmpSeqId = shipGV.CurrentRow.Cells(0).Value & ""
            pub_tmpOdrNo = shipGV.CurrentRow.Cells(1).Value & ""
            If sender Is btnEdit Then pub_tmpValue = "edit"
        End If
        Dim f As New frmShipAdd
        ' The list shows what was saved there once the note is closed.
        AddHandler f.FormClosed, AddressOf ListNotes
        f.Show()
    End Sub
End Class
