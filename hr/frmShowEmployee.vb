''' <summary>
''' Shows a Crystal report in the viewer CV using a report file name, company name and DataSet that
''' the caller must leave in shared globals before opening the form. Load copies those globals into
''' the fields and calls GetReportList. GetReportList loads the file, binds the data, builds the
''' parameter list and hands the document to the viewer. On close, the viewer is detached before
''' rptDoc is closed and disposed.
''' </summary>
Public Class frmShowEmployee


    Dim rptName As String = ""
    ''' <summary>
    ''' After Load this refers to the same DataSet as pub_tmpDs, and only its first table reaches
    ''' the report.
    ''' </summary>
    Dim printDs As New DataSet
    Dim rptTitle As String = ""

    Private Sub frmShowEmployee_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Show()
        rptName = pub_tmpRptName
        rptTitle = pub_CoName
        Me.Text = rptName
        printDs = pub_tmpDs
        Call GetReportList()
    End Sub

    Private Sub CV_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CV.Load

    End Sub

    Private Sub GetReportList()
        Dim ds As New DataSet
        Dim rptFileName As String = ""
        ' No separator is inserted here, so the path is only valid when pub_RptPath already ends
        ' with one.
        rptFileName = pub_RptPath & rptName
        Try
            ' Any failure from here down skips every later step and only shows the exception text.
            ' Examples are a missing file or a printDs with no tables, and either way the viewer
            ' is left without a report.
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

            ' Names and values come from the shared arrays at the same index. Slots 1 to 9 give
            ' nine pairs, so with the title and the five item names the viewer receives 1 + 9 + 5
            ' = 15 parameters.
            Dim i As Integer
            '传自定义信息
            For i = 1 To 9
                myPara = New CrystalDecisions.Shared.ParameterField
                myParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                myPara.Name = pub_cust_f(i)
                myParaValue.Value = pub_cust_v(i)
                myPara.CurrentValues.Add(myParaValue)
                myParams.Add(myPara)
                ' The same collection object is assigned again on each pass, so the viewer ends up
                ' holding every parameter added so far.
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

    Private Sub rptDoc_InitReport(ByVal sender As Object, ByVal e As System.EventArgs) Handles rptDoc.InitReport

    End Sub

    Private Sub frmShowEmployee_FormClosed(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles MyBase.FormClosed
        ' The viewer's source is cleared first so it no longer refers to the document when that
        ' document is closed and disposed.
        CV.ReportSource = Nothing
        rptDoc.Close()
        rptDoc.Dispose()
    End Sub
End Class
