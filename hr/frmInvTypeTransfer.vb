''' <summary>
''' Moves the goods of one inventory type, and by the confirmation text its subtypes too, into
''' another type, with both types picked from a tree. The two drop-downs share one tree panel.
''' FocusID records which box opened it, and the panel's OK writes the picked node's code and text
''' into the matching source or destination fields. The Validated handlers keep each box in step
''' with those fields. btnOK checks both picks, asks for confirmation, reserves a thread slot, packs
''' the two codes into a one-row DataSet and starts the save on a new thread, whose completion event
''' clears the slot flags and reports the result.
''' </summary>
Public Class frmInvTypeTransfer

    ''' <summary>
    ''' Set to "stype" or "dtype" by the drop-down handlers. AssignDropDownValue treats any value
    ''' other than "stype" as the destination.
    ''' </summary>
    Private FocusID As String
    Private mTagCode As String
    Private sTypeCode As String
    Private sTypeName As String
    Private dTypeCode As String
    Private dTypeName As String
    ''' <summary>
    ''' Thread slot of the last save started here. It is released before a new slot is taken in
    ''' btnOK_Click.
    ''' </summary>
    Private SaveThreadId As String
    Private Sub frmInvTypeTransfer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    Private Sub txtsType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsType.DropDown
        FocusID = "stype"
        GetTreeViewList()
        Dim cPro As New clsProcessTree
        ' Places the shared panel 25 pixels below the source box, sized 290 by 250. The
        ' destination handler does the same for its own box.
        cPro.DealTVPositions(tvPanel, txtsType.Left, txtsType.Top + 25, 290, 250)
        cPro = Nothing
    End Sub
    Private Sub txtdType_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdType.DropDown
        FocusID = "dtype"
        GetTreeViewList()
        Dim cPro As New clsProcessTree
        cPro.DealTVPositions(tvPanel, txtdType.Left, txtdType.Top + 25, 290, 250)
        cPro = Nothing
    End Sub
    Private Sub GetTreeViewList()
        ' Clearing before the reload stops repeated drop-downs from stacking duplicate root nodes.
        tv.Nodes.Clear()
        Dim fieldStr As String = ""
        fieldStr = "code,type as descn"
        Dim cls As New clsProcessTree
        cls.ReturnTreeViewNodeList(tv, "invtype", fieldStr, "", "", "seq")
        tvPanel.Focus()
    End Sub

    Private Sub TV_AfterSelect_1(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles tv.AfterSelect
        Dim strNodeCode As String
        Dim fieldStr As String = ""
        Dim cls As New clsProcessTree
        strNodeCode = ""
        Try
            ' A node with no Tag makes ToString throw, and the catch shows the exception text.
            strNodeCode = e.Node.Tag.ToString
            If mTagCode <> strNodeCode Then
                fieldStr = "code,Type as descn"
                ' The selected node's children are cleared and reloaded with its code as parent,
                ' so each selection refreshes that branch.
                tv.SelectedNode.Nodes.Clear()
                cls.ReturnTreeViewLeafNodeList(tv, "invtype", fieldStr, strNodeCode, "", "", "seq")
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub

    Private Sub lblOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOk.Click
        Dim strCode As String = ""
        Dim strDescn As String = ""
        Try
            ' With no node selected, SelectedNode is Nothing and this throws before the panel is
            ' hidden, so the panel stays open.
            strCode = tv.SelectedNode.Tag
            strDescn = tv.SelectedNode.Text

            tvPanel.Visible = False
            AssignDropDownValue(strCode, strDescn)
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.OkOnly)
        End Try
    End Sub

    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        tvPanel.Visible = False
    End Sub
    ''' <summary>
    ''' Code and name are always stored together. The name is what btnOK_Click checks, and the code
    ''' is what gets saved.
    ''' </summary>
    Private Sub AssignDropDownValue(ByVal Code As String, ByVal Name As String)
        If FocusID = "stype" Then
            txtsType.Text = Name
            sTypeCode = Code
            sTypeName = Name
        Else
            txtdType.Text = Name
            dTypeCode = Code
            dTypeName = Name
        End If
    End Sub
    Private Sub txtsType_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtsType.Validated
        ' Emptying the box clears the stored pick. Any other typed text is replaced by the last
        ' picked name, so only a tree pick can change the code.
        If Len(txtsType.Text) = 0 Then
            sTypeCode = ""
            sTypeName = ""
        Else
            txtsType.Text = sTypeName
        End If
    End Sub
    Private Sub txtdType_Validated(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtdType.Validated
        If Len(txtdType.Text) = 0 Then
            dTypeCode = ""
            dTypeName = ""
        Else
            txtdType.Text = dTypeName
        End If
    End Sub
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' The source must be checked first. With neither picked, only the source message appears
        ' and focus goes to the source box.
        If Len(sTypeName) = 0 Then
            MsgBox("请选择原分类信息", MsgBoxStyle.Information, "信息提示")
            txtsType.Focus()
            Exit Sub
        End If
        If Len(dTypeName) = 0 Then
            MsgBox("请选择目标原分类信息", MsgBoxStyle.Information, "信息提示")
            txtdType.Focus()
            Exit Sub
        End If
        Dim deletestr As String = ""
        ' This only adds text to the confirmation prompt. The checkbox value itself is passed as
        ' m_AddMode below.
        If chkIsDel.Checked = True Then
            deletestr = "你选择了迁移后删除原分类。"
        End If

        If MsgBox("确定将分类:[" & sTypeName & "]及下级分类的所有商品迁移到:[" & dTypeName & "]里吗？" & deletestr, MsgBoxStyle.YesNo, "信息提示") = MsgBoxResult.No Then
            Exit Sub
        End If
        '判断线程可用
        Dim cls As New clsCommon
        ' Frees the slot held by the previous save, then takes a free one. An empty id means no
        ' slot is free and nothing is saved.
        SaveThreadId = cls.ReleaseThreadLine(SaveThreadId)
        Dim ThreadId As String = cls.GetEmptyThreadLine()
        If Len(ThreadId) = 0 Then
            MsgBox("线程已用尽，请稍候再试！", MsgBoxStyle.Information, "信息提示")
            Exit Sub
        End If
        cls = Nothing
        '迁移主信息
        Dim mdSetHead As New DataSet

        ' Holds a single row with the source code in column 0 and the destination code in column
        ' 1. The detail DataSet below stays empty.
        Dim mdtHead As DataTable = mdSetHead.Tables.Add("transfer")
        Dim workCol As DataColumn = New DataColumn("stypecode", GetType(String))
        mdtHead.Columns.Add(workCol)
        workCol = New DataColumn("dtypecode", GetType(String))
        mdtHead.Columns.Add(workCol)
        Dim workRow As DataRow = mdtHead.NewRow()
        workRow.Item(0) = sTypeCode
        workRow.Item(1) = dTypeCode
        mdtHead.Rows.Add(workRow)
        '明细
        Dim mdSetdt As New DataSet
        '保存数据
        Dim TableName As String = "INVENTORY_TRANSFERINVTYPE"
        Try
            Dim cPro As New clsProcessOrder
            cPro.m_TableName = TableName
            cPro.m_AddMode = chkIsDel.Checked
            cPro.m_headDs = mdSetHead
            cPro.m_dtDs = mdSetdt
            cPro.m_ThreadId = ThreadId
            Dim trd As System.Threading.Thread
            trd = New System.Threading.Thread(New System.Threading.ThreadStart(AddressOf cPro.ProcessSaveOrder))
            SaveThreadId = ThreadId
            ' The handler is attached before Start, so a completion raised quickly by the new
            ' thread is still caught.
            AddHandler cPro.ProcessComplete_SaveOrder, AddressOf ProcessCompleteSaveShipGroup
            trd.Start()

        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
    End Sub
    Private Sub ProcessCompleteSaveShipGroup(ByVal ReturnDescn As String, ByVal ThreadId As Integer)

        ' Clears the begin and lock flags for this slot so the slot can be taken again. A result
        ' of exactly "OK" means success, and any other text is shown as the message.
        ThreadIsBegin(ThreadId) = False
        ThreadIsLock(ThreadId) = False
        If ReturnDescn.ToString = "OK" Then
            MsgBox("商品移移成功。", MsgBoxStyle.OkOnly, "信息提示")
        Else
            MsgBox(ReturnDescn.ToString, MsgBoxStyle.Information, "信息提示")
        End If
    End Sub
    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        ' Disposing the form closes it.
        Me.Dispose()
    End Sub

End Class
