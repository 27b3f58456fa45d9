' Displays a report with a company title and nine custom parameters. At load the form copies the
' report file name, company name and dataset from globals. GetReportList then loads the report
' from pub_RptPath and binds the first table. It adds CoTitle and one parameter for each index 10
' to 18, naming it from pub_cust_f and filling it from pub_cust_v, before giving the report to CV.
' Closing the form detaches, closes and disposes rptDoc.
Imports CrystalDecisions.Shared
Public Class frmShowCheckIn
    Dim rptName As String = ""
    Dim printDs As New DataSet
    Dim rptTitle As String = ""

    Private Sub CV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CV.Load

    End Sub

    Private Sub frmShowCheckIn_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()
        rptName = pub_tmpRptName
        rptTitle = pub_CoName
        Me.Text = rptName
        printDs = pub_tmpDs
        GetReportList()
    End Sub

    Private Sub GetReportList()
        Dim tmpDs As New DataSet
        Dim tmpRptPath As String = ""

        tmpRptPath = pub_RptPath & rptName

        Try
            rptDoc.Load(tmpRptPath, OpenReportMethod.OpenReportByDefault)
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
            ' Runs nine times, for i = 10 through 18 inclusive. Both pub_cust_f and pub_cust_v
            ' need an upper bound of at least 18, or the index error is caught below and no report
            ' is shown.
            For i = 10 To 18
                tmpParaField = New CrystalDecisions.Shared.ParameterField
                tmpParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                tmpParaField.Name = pub_cust_f(i)
                tmpParaValue.Value = pub_cust_v(i)
                tmpParaField.CurrentValues.Add(tmpParaValue)
                tmpParaFields.Add(tmpParaField)
                ' tmpParaFields is the same collection on every pass, so after the last pass CV
                ' holds CoTitle and all nine custom parameters.
                CV.ParameterFieldInfo = tmpParaFields
            Next

            CV.ReportSource = rptDoc
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub frmShowCheckIn_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        CV.ReportSource = Nothing
        rptDoc.Close()
        rptDoc.Dispose()
    End Sub
End Class
