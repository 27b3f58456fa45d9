''' <summary>
''' Shows a salary Crystal report for a period in the viewer CV. Load copies the file name, company
''' name and DataSet from shared globals and reads the period bounds from slots 1 and 2 of
''' pub_tmpValueArr, then calls ClearTmpValueArr. GetReportList binds the first table and passes the
''' title, the two bounds, the custom pairs from slots 19 to 36 and the five item names before
''' setting the report source.
''' </summary>
Public Class frmShowSalaryC


    Dim rptName As String = ""
    Dim printDs As New DataSet
    Dim rptTitle As String = ""
    ''' <summary>
    ''' Both bounds are kept as strings and passed to the report unchanged, with no date parsing
    ''' here.
    ''' </summary>
    Dim PeriodFm As String = ""
    Dim PeriodTo As String = ""

    Private Sub frmShowSalaryC_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Show()
        rptName = pub_tmpRptName
        rptTitle = pub_CoName
        ' Both bounds are copied before ClearTmpValueArr runs, so they keep their values whatever
        ' that call does to the shared array. Moving this copying below the call would lose that
        ' guarantee.
        PeriodFm = pub_tmpValueArr(1)
        PeriodTo = pub_tmpValueArr(2)
        Dim aCommon As New clsCommon
        aCommon.ClearTmpValueArr()
        aCommon = Nothing
        Me.Text = rptName
        printDs = pub_tmpDs
        Call GetReportList()

    End Sub

    Private Sub GetReportList()
        Dim ds As New DataSet
        Dim rptFileName As String = ""
        ' The file name is appended with no separator, so pub_RptPath must already end with one.
        rptFileName = pub_RptPath & rptName
        Try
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
            '传时期起
            myPara = New CrystalDecisions.Shared.ParameterField
            myParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            ' The parameter names periodfm and periodto are given in lower case.
            myPara.Name = "periodfm"
            myParaValue.Value = PeriodFm
            myPara.CurrentValues.Add(myParaValue)
            myParams.Add(myPara)
            CV.ParameterFieldInfo = myParams

            '传时期止
            myPara = New CrystalDecisions.Shared.ParameterField
            myParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            myPara.Name = "periodto"
            myParaValue.Value = PeriodTo
            myPara.CurrentValues.Add(myParaValue)
            myParams.Add(myPara)
            CV.ParameterFieldInfo = myParams

            ' Slots 19 to 36 give 18 pairs, so the viewer receives 1 title + 2 bounds + 18 + 5
            ' item names = 26 parameters.
            Dim i As Integer

            '传自定义信息
            For i = 19 To 36
                myPara = New CrystalDecisions.Shared.ParameterField
                myParaValue = New CrystalDecisions.Shared.ParameterDiscreteValue
                myPara.Name = pub_cust_f(i)
                myParaValue.Value = pub_cust_v(i)
                myPara.CurrentValues.Add(myParaValue)
                myParams.Add(myPara)
                ' The same collection is assigned again on each pass, so the viewer always holds
                ' every parameter added so far.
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
            ' Any error, such as a missing file or a printDs without tables, only shows the
            ' exception text and leaves the viewer with no report source.
            MsgBox(ex.ToString)
        End Try

    End Sub

End Class
