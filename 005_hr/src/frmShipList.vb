''' <summary>
''' The delivery notes; btnOpen opens frmShipAdd on the chosen one (pub_tmpOdrNo), or a new one when none is chosen.
''' </summary>
Public Class frmShipList

    Private Sub frmShipList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim clsCm As New clsCommon
        shipGV.DataSource = clsCm.GetCustomerDs("ship", "shipno as 单号,shipdate as 日期,shortname as 客户,totamount as 金额,approve as 批核", "seqid>0", "shipdate desc").Tables(0)
    End Sub

    Private Sub btnOpen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOpen.Click
        If shipGV.CurrentRow IsNot Nothing Then pub_tmpOdrNo = shipGV.CurrentRow.Cells(0).Value & ""
        Dim f As New frmShipAdd
        f.Show()
    End Sub
End Class
