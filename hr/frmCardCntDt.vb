' Holds state shared across the partial form class frmCardCntDt, plus a constructor that only runs
' InitializeComponent to build the form's controls.
Imports Microsoft.Office.Interop

Partial Public Class frmCardCntDt
    Private CurrentEmpId As String
    Private currentDate As String
    Dim ShowSample As Boolean = False
    Dim ViewSQLStr2 As String = ""
    Dim AlignArr2() As String
    Dim WidthArr2() As String
    Dim FieldArr2() As String
    Dim IsReset2 As Boolean = True
    Dim mNormal As String = "正常出勤"
    ''' <summary>
    ''' These labels are copied from pub_Ot1Name to pub_Ot3Name when the form is created, so later
    ''' changes to those values don't reach an open form.
    ''' </summary>
    Dim mOt1 As String = pub_Ot1Name
    Dim mOt2 As String = pub_Ot2Name
    Dim mOt3 As String = pub_Ot3Name
    Dim isReady As Boolean = False 'true时表示可以在下拉框改变的事件中调用更新语句
    Dim MyCommon As New clsCommon
    Dim MyTimeFormat As New clsCommon
    Dim DsThreadId2 As String = ""
    Dim CurrentRow As Integer
    Public Sub New()
        InitializeComponent()
    End Sub
End Class
