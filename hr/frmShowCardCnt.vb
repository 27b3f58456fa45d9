''' <summary>
''' Opens a report whose file name, company title and data come from the globals pub_tmpRptName,
''' pub_CoName and pub_tmpDs, read once when the form loads. GetReportList loads the file from
''' pub_RptPath, binds the dataset's first table, supplies the company name as the CoTitle parameter
''' and hands the document to CV. Closing the form releases the document.
''' </summary>
Public Class frmShowCardCnt
    Dim rptName As String = ""
    Dim printDs As New DataSet
    Dim rptTitle As String = ""
    Private Sub frmShowCardCnt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()
        ' These globals must already be set when the form opens; later changes to them do not
        ' reach this form.
        rptName = pub_tmpRptName
        rptTitle = pub_CoName
        Me.Text = rptName
        printDs = pub_tmpDs
        GetReportList()
    End Sub

    Private Sub CV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CV.Load
    End Sub

    Private Sub GetReportList()
        Dim tmpDs As New DataSet
        Dim tmpRptPath As String = ""

        tmpRptPath = pub_RptPath & rptName

        Try
            rptDoc.Load(tmpRptPath, CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
            rptDoc.SetDataSource(printDs.Tables(0))

            'Give the report the title of the Company
            Dim tmpParaValue As CrystalDecisions.Shared.ParameterDiscreteValue
            Dim tmpParaField As CrystalDecisions.Shared.ParameterField
            Dim tmpParaFields As New CrystalDecisions.Shared.ParameterFields

            tmpParaField = New CrystalDecisions.Shared.ParameterField
            tmpParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            tmpParaField.Name = "CoTitle"
            tmpParaValue.Value = rptTitle
            tmpParaField.CurrentValues.Add(tmpParaValue)
            tmpParaFields.Add(tmpParaField)
            CV.ParameterFieldInfo = tmpParaFields

            Dim i As Integer = 1

            CV.ReportSource = rptDoc
        Catch ex As Exception
            ' Any failure, such as a missing report file or an empty dataset, shows the full
            ' exception text and leaves CV without a report source.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub frmShowCardCnt_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        CV.ReportSource = Nothing
        rptDoc.Close()
        rptDoc.Dispose()
    End Sub
End Class
