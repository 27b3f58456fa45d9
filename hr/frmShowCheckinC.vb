' Displays a report for a period with a company title and custom parameters. At load the form
' copies the report name, company name, dataset and the period bounds in pub_tmpValueArr(1) and
' (2) into fields, then calls ClearTmpValueArr. GetReportList loads the report from pub_RptPath
' and binds the first table. It builds one parameter collection holding CoTitle, periodfm,
' periodto and the names and values at indices 10 to 18 of pub_cust_f and pub_cust_v. That
' collection goes to CV with the report, and closing the form detaches, closes and disposes
' rptDoc.
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Public Class frmShowCheckinC
    Dim rptName As String = ""
    Dim printDs As New DataSet
    Dim rptTitle As String = ""
    Dim PeriodFm As String = ""
    Dim PeriodTo As String = ""

    Private Sub frmShowCheckinC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()
        rptName = pub_tmpRptName
        rptTitle = pub_CoName
        ' Indices 1 and 2 are read, not 0. They are copied before ClearTmpValueArr runs, so the
        ' fields keep them whatever that call does to the shared array.
        PeriodFm = pub_tmpValueArr(1)
        PeriodTo = pub_tmpValueArr(2)
        Dim cls As New clsCommon
        cls.ClearTmpValueArr()
        cls = Nothing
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

            tmpParaField = New CrystalDecisions.Shared.ParameterField
            tmpParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            ' The name is matched against a parameter in the report, so it must agree with the
            ' name used in the report file.
            tmpParaField.Name = "periodfm"
            tmpParaValue.Value = PeriodFm
            tmpParaField.CurrentValues.Add(tmpParaValue)
            tmpParaFields.Add(tmpParaField)
            CV.ParameterFieldInfo = tmpParaFields

            tmpParaField = New CrystalDecisions.Shared.ParameterField
            tmpParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            tmpParaField.Name = "periodto"
            tmpParaValue.Value = PeriodTo
            tmpParaField.CurrentValues.Add(tmpParaValue)
            tmpParaFields.Add(tmpParaField)
            CV.ParameterFieldInfo = tmpParaFields

            'Add Custom title for the report.
            Dim i As Integer = 1
            ' Nine passes, i = 10 to 18; the starting value 1 is replaced by the loop. An array
            ' with fewer than 19 entries fails here, is caught below and leaves CV without a
            ' report.
            For i = 10 To 18
                tmpParaField = New CrystalDecisions.Shared.ParameterField
                tmpParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                tmpParaField.Name = pub_cust_f(i)
                tmpParaValue.Value = pub_cust_v(i)
                tmpParaField.CurrentValues.Add(tmpParaValue)
                tmpParaFields.Add(tmpParaField)
                CV.ParameterFieldInfo = tmpParaFields
            Next

            CV.ReportSource = rptDoc
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub rptDoc_InitReport(ByVal sender As Object, ByVal e As System.EventArgs) Handles rptDoc.InitReport

    End Sub

    Private Sub CV_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles CV.Load

    End Sub

    Private Sub frmShowCheckinC_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' Clearing the source first means CV no longer refers to rptDoc when it is closed and
        ' disposed.
        CV.ReportSource = Nothing
        rptDoc.Close()
        rptDoc.Dispose()
    End Sub
End Class
