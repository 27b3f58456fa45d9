''' <summary>
''' Shows a Crystal report in the viewer CV using a file name, company name and DataSet that the
''' caller leaves in shared globals before opening the form. Load copies those globals and calls
''' GetReportList. GetReportList binds the first table and passes two parameters: the company title
''' and the footer text from pub_RptFooter. Closing detaches the viewer and then closes the report.
''' </summary>
Public Class frmShowReport

    Dim rptName As String = ""
    Dim printDs As New DataSet
    Dim rptTitle As String = ""

    Private Sub frmShowReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Show()
        rptName = pub_tmpRptName
        rptTitle = pub_CoName
        Me.Text = rptName
        printDs = pub_tmpDs
        Call GetReportList()
    End Sub

    Private Sub GetReportList()

        Dim ds As New DataSet
        Dim rptFileName As String = ""
        ' The name is appended directly, so pub_RptPath must already end with a path separator.
        rptFileName = pub_RptPath & rptName
        Try
            rptDoc.Load(rptFileName, CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
            rptDoc.SetDataSource(printDs.Tables(0))

            Dim myParams As New CrystalDecisions.Shared.ParameterFields
            Dim myPara, myPara1 As CrystalDecisions.Shared.ParameterField
            Dim myParaValue, myParaValue1 As CrystalDecisions.Shared.ParameterDiscreteValue
            '传公司标题
            myPara = New CrystalDecisions.Shared.ParameterField
            myParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            myPara.Name = "CoTitle"
            myParaValue.Value = rptTitle
            myPara.CurrentValues.Add(myParaValue)
            myParams.Add(myPara)

            '传表尾
            myPara1 = New CrystalDecisions.Shared.ParameterField
            myParaValue1 = New CrystalDecisions.Shared.ParameterDiscreteValue
            myPara1.Name = "RptFooter"
            myParaValue1.Value = pub_RptFooter
            myPara1.CurrentValues.Add(myParaValue1)
            myParams.Add(myPara1)

            ' Both parameters are in one collection, which is assigned to the viewer once before
            ' the report source is set.
            CV.ParameterFieldInfo = myParams
            CV.ReportSource = rptDoc
        Catch ex As Exception
            ' An error at any step, such as printDs having no tables, only shows the exception
            ' text, and the viewer is left without a report source.
            MsgBox(ex.ToString)
        End Try


    End Sub

    Private Sub frmShowReport_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        CV.ReportSource = Nothing
        rptDoc.Close()
    End Sub

    Private Sub CV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CV.Load

    End Sub
End Class
