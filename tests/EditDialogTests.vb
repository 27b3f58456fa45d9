Imports System.Windows.Forms

''' <summary>
''' The add/edit dialogs as their list screens open them: a record added, found and edited, and a
''' cancelled dialog that changes nothing.
''' </summary>
Public Class EditDialogTests

  ''' <summary>A field of the first row of table tb matching where, as the server holds it.</summary>
  Private Shared Function Held(ByVal tb As String, ByVal field As String, ByVal where As String) As String
    Return New hr.clsCommon().GetCustomerDs2(tb, field, where).Tables(0).Rows(0)(0) & ""
  End Function

  ''' <summary>Enters the grid row whose cell col shows text, as a click on it does.</summary>
  Private Shared Sub EnterRow(ByVal gv As DataGridView, ByVal col As Integer, ByVal text As String)
    gv.CurrentCell = gv.Rows.Cast(Of DataGridViewRow).First(Function(r) r.Cells(col).Value & "" = text).Cells(col)
  End Sub

  <Fact>
  Public Sub RecruitmentRecordsAreAddedAndEdited()
    Session.SignIn()
    Dim name = "应聘" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Session.AnswerMessages()
    Messages.Clear()
    Dim f As New hr.frmEmpVacant
    f.Show()
    Session.Answer(Of hr.frmEmpVacantAdd)(Sub(d)
                                            d.txtName.Text = name
                                            d.txtReqPos.Text = "会计"
                                            d.btnSave.PerformClick()
                                          End Sub)
    f.s_menu_add.PerformClick()
    Assert.Equal("会计", Held("empvacant", "reqpos", "name='" & name & "'"))

    f.txtFind.Text = name
    f.btnSave.PerformClick()
    EnterRow(f.GV, 4, name)
    Dim shown = ""
    Session.Answer(Of hr.frmEmpVacantAdd)(Sub(d)
                                            shown = d.txtReqPos.Text
                                            d.txtReqPos.Text = "出纳"
                                            d.btnSave.PerformClick()
                                          End Sub)
    f.s_menu_edit.PerformClick()
    Assert.Equal("会计", shown)
    Assert.Equal("出纳", Held("empvacant", "reqpos", "name='" & name & "'"))

    Session.Answer(Of hr.frmEmpVacantAdd)(Sub(d)
                                            d.txtReqPos.Text = "经理"
                                            d.btnClose.PerformClick()
                                          End Sub)
    f.s_menu_edit.PerformClick()
    Assert.Equal("出纳", Held("empvacant", "reqpos", "name='" & name & "'"))
    Assert.Empty(Messages)
    f.Dispose()
  End Sub

  <Fact>
  Public Sub TrainingRecordsAreAddedAndEdited()
    Session.SignIn()
    Session.AnswerMessages()
    Messages.Clear()
    Dim descn = "培训" & Guid.NewGuid().ToString("N").Substring(0, 8)
    Dim f As New hr.frmTrainList
    f.Show()
    Session.Answer(Of hr.frmTrainAdd)(Sub(d)
                                        d.txtDescn.Text = descn
                                        d.txtResult.Text = "合格"
                                        d.btnSave.PerformClick()
                                      End Sub)
    f.s_menu_add.PerformClick()
    Assert.Equal("合格", Held("emp_train", "result", "descn='" & descn & "'"))
    Assert.Equal("admin", Held("emp_train", "iuser", "descn='" & descn & "'"))

    f.txtFind.Text = descn
    f.btnSave.PerformClick()
    EnterRow(f.GV, 3, descn)
    Dim shown = ""
    Session.Answer(Of hr.frmTrainAdd)(Sub(d)
                                        shown = d.txtResult.Text
                                        d.txtResult.Text = "不合格"
                                        d.btnSave.PerformClick()
                                      End Sub)
    f.s_menu_edit.PerformClick()
    Assert.Equal("合格", shown)
    Assert.Equal("不合格", Held("emp_train", "result", "descn='" & descn & "'"))

    Session.Answer(Of hr.frmTrainAdd)(Sub(d)
                                        d.txtResult.Text = "合格"
                                        d.btnClose.PerformClick()
                                      End Sub)
    f.s_menu_edit.PerformClick()
    Assert.Equal("不合格", Held("emp_train", "result", "descn='" & descn & "'"))
    Assert.Empty(Messages)
    f.Dispose()
  End Sub

  <Fact>
  Public Sub AQuotationIsAddedForAPickedClientAndEdited()
    Session.SignIn()
    Session.AnswerMessages()
    Messages.Clear()
    Dim u = "Q" & Guid.NewGuid().ToString("N").Substring(0, 8), c As New hr.clsCommon
    Assert.True(c.SaveRecord("inventory", c.RecordDs("inventory", "itemno,descn,unit,units", u, u, "个", "箱"), True))
    Assert.True(c.SaveRecord("invcost", c.RecordDs("invcost", "itemno,unit,price", u, "个", "5"), True))
    Dim price = Function() Held("clientprice", "price", "code='" & u & "' and itemno='" & u & "' and unit='个'")
    Dim f As New hr.frmClientQutation
    f.Show()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    ' Added once the list is in, the client is not the one whose quotations the list shows first.
    Assert.True(c.SaveRecord("client", c.RecordDs("client", "code,shortname,coname,areacode,clienttype", u, u, u, "01", "经销商"), True))

    ' The client is picked in frmSelectClient once its list is in, as a user does; its company name is handed on.
    Dim coname = ""
    Session.Answer(Of hr.frmSelectClient)(Sub(s) s.BeginInvoke(New MethodInvoker(
      Sub()
        s.txtFind.Text = u
        s.btnRefresh.PerformClick()
        Pump(Function() Not s.Timer1.Enabled)
        s.GV.CurrentCell = s.GV.Rows(0).Cells(2)
        s.btnSelect.PerformClick()
        coname = hr.pub_tmpDs.Tables("con").Rows(0)("coname") & ""
      End Sub)))
    Session.Answer(Of hr.frmClientQutationEdit)(Sub(d) d.BeginInvoke(New MethodInvoker(
      Sub()
        d.btnSelectClient.PerformClick()
        d.txtItemNo.Text = u
        d.txtPrice.Text = "8"
        d.btnSave.PerformClick()
      End Sub)))
    f.s_menu_add.PerformClick()
    Assert.Equal("8", price())
    Assert.Equal(u, coname)

    ' The client found, its quotation is opened by a double click and edited.
    f.txtFind.Text = u
    f.btnFind.PerformClick()
    Assert.True(Pump(Function() Not f.Timer1.Enabled))
    ' Clicking the client's row lists its quotations.
    f.GV.CurrentCell = Nothing
    f.GV.CurrentCell = f.GV.Rows(0).Cells(2)
    Assert.True(Pump(Function() Not f.Timer1.Enabled AndAlso f.QutationGV.Rows.Count = 1))
    Session.Answer(Of hr.frmClientQutationEdit)(Sub(d) d.BeginInvoke(New MethodInvoker(
      Sub()
        d.txtPrice.Text = "9"
        d.btnSave.PerformClick()
      End Sub)))
    f.QutationGV.CurrentCell = f.QutationGV.Rows(0).Cells(2)
    Raise(f.QutationGV, "OnDoubleClick")
    Assert.Equal("9", price())

    Assert.Empty(Messages)
    ' The client found is exported as the list shows it.
    Dim sheet = DialogTests.Export(f.s_menu_export, u, "client")
    Assert.Equal(1, sheet.LastRowNum)
    Assert.Equal(u, sheet.GetRow(1).GetCell(0).ToString())
    f.Dispose()
  End Sub

End Class
