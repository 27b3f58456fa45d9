Module mdlPublic
    ''' <summary>
    ''' Thread slots 0 to 29: clsCommon.GetEmptyThreadLine locks one, a worker leaves its result in
    ''' ThreadDs or ThreadStr and clears ThreadIsBegin, the form's timer takes it and frees the slot.
    ''' </summary>
    Public ThreadDs(29) As DataSet
    Public ThreadIsBegin(29) As Boolean
    Public ThreadIsLock(29) As Boolean
    Public ThreadStr(29) As String
    Public ThreadMsg(29) As String

    '登陆用户，由 clsLoginChecking 填写
    Public pub_UserName As String = ""
    Public pub_Password As String = ""
    Public pub_FullName As String = ""
    Public pub_RoleId As String = ""
    Public pub_RoleName As String = ""
    Public pub_AreaCodeList As String = ""
    Public pub_StrIdList As String = ""
    Public pub_IsTransferUser As Boolean
    Public pub_RoleRightDs As DataSet
    Public pub_IsLogin As Boolean
    ''' <summary>Program folder with a trailing separator: the proxy DLLs and the local .mdb are here.</summary>
    Public pub_DllPath As String = Application.StartupPath & IO.Path.DirectorySeparatorChar

    '系统默认设置 (dftvalue)
    Public pub_CoName As String = ""
    Public pub_isNormal As Boolean
    Public pub_HideNormal As Boolean
    Public pub_RptFooter As String = ""
    Public pub_Ot1Name As String = ""
    Public pub_Ot2Name As String = ""
    Public pub_Ot3Name As String = ""
    Public pub_DotLen As Integer
    Public pub_PriceDotLen As Integer
    Public pub_AmtDotLen As Integer
    Public pub_ChkDotLen As Integer
    Public pub_SalDotLen As Integer
    Public pub_RptPath As String = ""
    Public pub_CycleTime As Integer
    Public pub_cust_f(36) As String
    Public pub_cust_v(36) As String
    Public pub_cust_CardName(6) As String
    Public pub_cust_BasicSalaryName(5) As String
    Public pub_cust_BasicSalaryField(5) As String

    '窗体之间传递的值
    Public pub_tmpAlignArr() As String = {}
    Public pub_tmpWidthArr() As String = {}
    Public pub_tmpFieldArr() As String = {}
    Public pub_tmpValueArr(2) As String
    Public pub_tmpDs As New DataSet
    Public pub_tmpId As String = ""
    Public pub_tmpValue As String = ""
    Public pub_tmpOdrNo As String = ""
    Public pub_tmpSeqId As String = ""
    Public pub_tmpRptName As String = ""
    Public pub_IsSearchHeader As Boolean
    Public pub_collectStatus_msg As String = ""

    Sub New()
        For i As Integer = 0 To 29
            ThreadDs(i) = New DataSet
        Next
    End Sub
End Module
