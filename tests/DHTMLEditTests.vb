''' <summary>
''' Checks that the DHTML edit ActiveX control, set up the way the form designer does and shown on a
''' form, returns the HTML assigned to DocumentHTML unchanged, including Chinese text and an escaped
''' ampersand.
''' </summary>
Public Class DHTMLEditTests

  <Fact>
  Public Sub TheEditorOnAShownFormGivesBackTheHtmlSetInIt()
    Using form As New System.Windows.Forms.Form
      ' As the form designer sets the control up.
      Dim edit As New AxDHTMLEDLib.AxDHTMLEdit
      CType(edit, System.ComponentModel.ISupportInitialize).BeginInit()
      edit.Size = New System.Drawing.Size(400, 300)
      form.Controls.Add(edit)
      CType(edit, System.ComponentModel.ISupportInitialize).EndInit()
      form.Show()

      edit.DocumentHTML = "<p>合同样本 &amp; 条款</p>"
      Assert.Equal("<p>合同样本 &amp; 条款</p>", edit.DocumentHTML)
    End Using
  End Sub

End Class
