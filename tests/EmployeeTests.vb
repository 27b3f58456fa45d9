Imports System.Reflection
Imports System.Windows.Forms

Public Class EmployeeTests

  ''' <summary>The contract list opens the employee picked by a double-click; the record is edited (a work number
  ''' already taken is refused), gets a photo uploaded and viewed, and is saved.</summary>
  <Fact>
  Public Sub EmployeeRecordIsEditedFromTheListAndGetsAPhoto()
    Session.SignIn()
    ' A tag from the time to the millisecond keeps this run's work numbers and names apart from
    ' earlier runs.
    Dim tag = "Emp" & DateTime.Now.ToString("HHmmssfff")
    Dim ds As New DataSet
    Dim tb = ds.Tables.Add("employee")
    For Each c In {"workno", "name", "deptcode", "poscode", "comstart"} : tb.Columns.Add(c) : Next
    ' Two employees with work numbers tag1 and tag2; the second one is the one edited.
    tb.Rows.Add(tag & "1", "甲" & tag, "01", "01", "2024-01-01")
    tb.Rows.Add(tag & "2", "乙" & tag, "01", "01", "2024-01-01")
    Assert.Equal("OK", Service("insertservice.dll", "InsertData").InsertRecords(hr.pub_UserName, hr.pub_Password, "employee", ds))
    Dim photo = Path.Combine(Path.GetTempPath(), tag & ".jpg")
    ' A plain blue 30×40 JPEG, so the screen check below can tell the photo is actually drawn.
    Using bmp As New Drawing.Bitmap(30, 40)
      Drawing.Graphics.FromImage(bmp).Clear(Drawing.Color.Blue)
      bmp.Save(photo, Drawing.Imaging.ImageFormat.Jpeg)
    End Using

    Dim list As New hr.frmCompactList
    list.Show()
    list.txtFind.Text = tag
    list.btnFind.PerformClick()
    ' The search runs in the background, so this waits until both rows are listed.
    Assert.True(Pump(Function() list.GV.Rows.Count = 2))
    ' The second row (乙) is selected before the double click.
    list.GV.CurrentCell = list.GV.Rows(1).Cells(4)

    ' The clicks are queued (BeginInvoke) so that the dialogs they open run in the employee form's loop, where they are answered.
    Dim shown As String = Nothing, photoShown As Boolean, enabledAfterPhoto As Boolean
    Session.Answer(Of hr.frmEmployeeAdd)(
      Sub(f)
        shown = f.txtName.Text
        f.txtTel.Text = "13800000000"
        ' Once the upload message appears, a click on the photo is queued so the viewer opens from
        ' the employee form.
        AddHandler f.lblMsg.TextChanged, Sub()
                                              If f.lblMsg.Text.StartsWith("相片已上传") Then f.BeginInvoke(Sub() Raise(f.pic1, "OnClick"))
                                            End Sub
        f.BeginInvoke(Sub()
                        ' First tag1, the number 甲 already has, which must be refused; then the
                        ' record's own number, the photo tab and the open-file button.
                        f.txtWorkNo.Text = tag & "1"
                        f.btnSave.PerformClick()
                        f.txtWorkNo.Text = tag & "2"
                        f.TabControl1.SelectedTab = f.TabPage2
                        f.btnOpen.PerformClick()
                      End Sub)
        Session.Answer(Of hr.frmShowPic)(Sub(p)
                                           photoShown = Pump(Function() p.pic.Image IsNot Nothing AndAlso p.pic.Image.Size = New Drawing.Size(30, 40), 10)
                                           ' The photo is on the screen, not only loaded.
                                           p.pic.Refresh()
                                           ' One screen pixel at the middle of the 30×40 image,
                                           ' (15,20); a blue above 200 and a red below 60 mean the
                                           ' blue photo is what is shown.
                                           Using shot As New Drawing.Bitmap(1, 1)
                                             Drawing.Graphics.FromImage(shot).CopyFromScreen(p.pic.PointToScreen(New Drawing.Point(15, 20)), Drawing.Point.Empty, New Drawing.Size(1, 1))
                                             photoShown = photoShown AndAlso shot.GetPixel(0, 0).B > 200 AndAlso shot.GetPixel(0, 0).R < 60
                                           End Using
                                           p.btnClose.PerformClick()
                                           ' After the viewer closes, whether the employee form is
                                           ' enabled again is recorded, then the record is saved.
                                           f.BeginInvoke(Sub()
                                                           enabledAfterPhoto = f.Enabled
                                                           f.btnSave.PerformClick()
                                                         End Sub)
                                         End Sub)
      End Sub)
    ' The file dialog's answer is set up before the double click that leads to it.
    AnswerFileDialog(photo)
    Raise(list.GV, "OnDoubleClick")
    ' The list must be usable again once the employee form has saved and closed.
    Assert.True(list.Enabled, "the list stays disabled after the employee record is saved")
    list.Dispose()

    Assert.Equal("乙" & tag, shown)
    Assert.Contains("工号" & tag & "1已存在!", Messages)
    Assert.True(photoShown)
    Assert.True(enabledAfterPhoto, "the employee record stays disabled after the photo is closed")
    Dim saved = New hr.clsCommon().GetCustomerDs2("employee", "tel,picname", "workno='" & tag & "2'").Tables(0).Rows(0)
    Assert.Equal("13800000000", saved("tel"))
    Assert.EndsWith(".jpg", saved("picname"))
  End Sub

  ''' <summary>
  ''' Only On… methods that take a single EventArgs can be raised this way; EventArgs.Empty is
  ''' passed.
  ''' </summary>
  Private Sub Raise(ByVal c As Control, ByVal onEvent As String)
    GetType(Control).GetMethod(onEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
  End Sub

  ''' <summary>Picks file in the next open-file dialog (Mono's own dialog form), once it has been up for a second:
  ''' Mono's dialog hangs when Open is clicked while it still makes the thumbnails of the folder.</summary>
  Private Sub AnswerFileDialog(ByVal file As String)
    ' The timer polls every 100 ms, and only ticks with the dialog visible count: ten of them,
    ' about a second.
    Dim t As New Timer With {.Interval = 100}
    Dim ticks = 0
    AddHandler t.Tick, Sub()
                         Dim d = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.GetType().Name = "DialogForm" AndAlso f.Visible)
                         If d Is Nothing Then Return
                         ticks += 1
                         If ticks < 10 Then Return
                         ' Disposed first, so the dialog is answered only once.
                         t.Dispose()
                         ' The FileDialog that owns the visible form, read from its private owner
                         ' field; its file-name box and open button are private fields too.
                         Dim owner = d.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(d)
                         Dim part = Function(n As String) GetType(FileDialog).GetField(n, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(owner)
                         CType(part("fileNameComboBox"), ComboBox).Text = file
                         CType(part("openSaveButton"), Button).PerformClick()
                       End Sub
    t.Start()
  End Sub

End Class
