''' <summary>
''' Receives from a client (receipt entry): frmClientPay on the receivable side of the ledger
''' (accrec / accreced), through InsertData.InsertAccClientRec.
''' </summary>
Public Class frmClientRec
    Inherits frmClientPay
    Public Sub New()
        MyBase.New()
        AccCol = "accrec"
        SaveMethod = "InsertAccClientRec"
        FormPrefix = "SK"
        Label1.Text = "本次收款:"
        Label2.Text = "收款日期:"
        Me.Text = "收款处理"
    End Sub
End Class
