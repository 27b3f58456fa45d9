''' <summary>
''' Shows a salary-layout Crystal report in the viewer CV using a file name, company name and
''' DataSet taken from shared globals at Load. GetReportList binds the first table and passes the
''' company title, the custom name/value pairs from slots 19 to 36 and the five item names, then
''' sets the viewer source. Closing detaches the viewer before closing and disposing the document.
''' </summary>
Public Class frmShowSalary

    Dim rptName As String = ""
    Dim printDs As New DataSet
    Dim rptTitle As String = ""

    Private Sub frmShowSalary_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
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
        ' No separator is added, so pub_RptPath has to end with one for the file to be found.
        rptFileName = pub_RptPath & rptName
        Try
            ' A failure at any step skips the rest, including setting the report source, and only
            ' shows the exception text.
            rptDoc.Load(rptFileName, CrystalDecisions.Shared.OpenReportMethod.OpenReportByDefault)
            '把dataset通过setdatasource 赋给report
            rptDoc.SetDataSource(printDs.Tables(0))

            Dim myParams As New CrystalDecisions.Shared.ParameterFields
            Dim myPara As CrystalDecisions.Shared.ParameterField
            Dim myParaValue As CrystalDecisions.Shared.ParameterDiscreteValue
            '传公司标题
            myPara = New CrystalDecisions.Shared.ParameterField
            myParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            myPara.Name = "CoTitle"
            myParaValue.Value = rptTitle
            myPara.CurrentValues.Add(myParaValue)
            myParams.Add(myPara)
            CV.ParameterFieldInfo = myParams

            ' Slots 19 to 36 hold 36 − 19 + 1 = 18 pairs. With the title and the five item names,
            ' that makes 1 + 18 + 5 = 24 parameters on the viewer.
            Dim i As Integer
            '传自定义信息
            For i = 19 To 36
                myPara = New CrystalDecisions.Shared.ParameterField
                myParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                myPara.Name = pub_cust_f(i)
                myParaValue.Value = pub_cust_v(i)
                myPara.CurrentValues.Add(myParaValue)
                myParams.Add(myPara)
                ' The same collection is reassigned on each pass, so the final assignment carries
                ' every parameter.
                CV.ParameterFieldInfo = myParams

            Next

            '传固定分项名称
            For i = 1 To 5
                myPara = New CrystalDecisions.Shared.ParameterField
                myParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                myPara.Name = pub_cust_BasicSalaryField(i)
                myParaValue.Value = pub_cust_BasicSalaryName(i)
                myPara.CurrentValues.Add(myParaValue)
                myParams.Add(myPara)
                CV.ParameterFieldInfo = myParams

            Next

            CV.ReportSource = rptDoc


        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Sub

    ''' <summary>
    ''' The viewer is detached before the document is closed and disposed so it holds no reference
    ''' to a closed report.
    ''' </summary>
    Private Sub frmShowSalary_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        CV.ReportSource = Nothing
        rptDoc.Close()
        rptDoc.Dispose()
    End Sub
End Class
