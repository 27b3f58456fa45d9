' Runs a three-stage system data initialization. Each stage fetches a dataset by calling a stored
' procedure through a service assembly loaded at runtime. It then hands that dataset, with the
' user name and password from mdlPublic, to a matching routine in a second runtime-loaded
' assembly. ProcessIniSystemData drives the stages in a fixed order and writes a progress message
' to pub_tmpValue before each fetch and each processing step. It collects every result that is not
' "OK" and reports the outcome once through ProcessComplete_IniSystemData. Option Strict Off lets
' the Object values returned by MethodInfo.Invoke be assigned to DataSet and String without casts.
Option Strict Off
Option Explicit On
Imports System.Math
Imports System.Data.OleDb

Public Class clsIniSystemData
    ''' <summary>
    ''' The first argument is "OK", the joined failure texts, or the exception text, and the second
    ''' is the numeric form of m_ThreadId.
    ''' </summary>
    Public Event ProcessComplete_IniSystemData(ByVal e As String, ByVal threadid As Integer)
    Private m_ThreadId As String

    ''' <summary>
    ''' Holds the thread id as text, and it must be set before ProcessIniSystemData runs, because
    ''' that value is what the completion event echoes back.
    ''' </summary>
    Public Property set_m_ThreadId() As String
        Get
            Return m_ThreadId
        End Get
        Set(ByVal Value As String)
            m_ThreadId = Value
        End Set
    End Property
    Public Sub ProcessIniSystemData()
        Dim objCommon As New clsCommon
        Dim Msql As String
        Dim mStr, mAllStr As String
        Dim ds As DataSet
        Dim mRes As String
        mRes = ""
        mAllStr = ""
        ' Val turns "7" into 7 and "12abc" into 12, while unset or non-numeric text gives 0.
        Dim nThreadID As Integer = Val(m_ThreadId)
        ds = New DataSet

        Dim pub_DllPath As String
        Dim pub_UserName As String
        Dim pub_Password As String
        Dim pub_PersonnelID As String

        '获取数据
        Dim mProcedureName As String
        pub_UserName = mdlPublic.pub_UserName
        pub_Password = mdlPublic.pub_Password
        pub_PersonnelID = ""

        mProcedureName = "GetReportFiles_hr"
        ' One Try covers all three stages, so an exception in any stage skips the later stages and
        ' the event carries the exception text instead.
        Try
            pub_tmpValue = "正在获取报表列表库信息，请稍候....."
            ds = New DataSet
            ' GetDatasetList handles its own errors and returns an empty DataSet, so a failed
            ' fetch shows up here as zero tables.
            ds = GetDatasetList("GetReportFiles_hr", "")

            ' Processing runs only when at least one table came back, so an empty fetch is skipped
            ' without adding anything to mAllStr.
            If ds.Tables.Count > 0 Then
                pub_tmpValue = "正在处理报表列表库，请稍候....."
                mRes = ProcessReportFiles(ds)
                ' Results are joined with no separator, so if stage one returns "E1" and stage
                ' three returns "E3", mAllStr becomes "E1E3".
                If mRes <> "OK" Then mAllStr = mAllStr & mRes
            End If

            pub_tmpValue = "正在获取字段查询内容信息，请稍候....."
            ds = New DataSet
            ds = GetDatasetList("GetFieldList_hr", "")

            If ds.Tables.Count > 0 Then
                pub_tmpValue = "正在处理字段查询内容信息，请稍候....."
                mRes = ProcessFieldList(ds)
                If mRes <> "OK" Then mAllStr = mAllStr & mRes
            End If

            pub_tmpValue = "正在获取用户权限组信息，请稍候....."
            ds = New DataSet
            ds = GetDatasetList("GetRightGroup_hr", "")

            If ds.Tables.Count > 0 Then
                pub_tmpValue = "正在处理用户权限组信息，请稍候....."
                mRes = ProcessRightGroup(ds)
                If mRes <> "OK" Then mAllStr = mAllStr & mRes
            End If

            ' An empty string after all stages means every stage returned "OK" or was skipped.
            If Len(mAllStr) = 0 Then mAllStr = "OK"

            RaiseEvent ProcessComplete_IniSystemData(mAllStr, nThreadID)
        Catch ex As Exception
            RaiseEvent ProcessComplete_IniSystemData(ex.ToString, nThreadID)
        End Try
    End Sub

    ''' <summary>
    ''' Loads nettongservice.dll from pub_DllPath, which is joined directly, so the path must end
    ''' with a separator. It then creates the type "service" and calls GetCustomerDsByProcedure with
    ''' the procedure name and the search text.
    ''' </summary>
    Public Function GetDatasetList(ByVal mProcedureName As String, ByVal mFindStr As String) As DataSet
        '存储过程名称与参数个数(多个参数可牵入DataSet读取)
        '===========执行系统存储过程============
        '初始化组件
        Dim dataset As New DataSet
        Try
            Dim assembly As System.Reflection.Assembly
            Dim m_Path, m_File As String
            m_Path = pub_DllPath & "nettongservice.dll"
            assembly = System.Reflection.Assembly.LoadFrom(m_Path)
            '根据完整的类型名称获取类型
            Dim types As System.Type = assembly.GetType("service")
            Dim instance As Object
            '根据指定的参数创建该类型的实例
            instance = Activator.CreateInstance(types)
            '获取组件中需要访问的函数
            Dim method As System.Reflection.MethodInfo
            method = types.GetMethod("GetCustomerDsByProcedure")
            '将参数放到数组中,注意类型
            Dim objs() As Object
            objs = New Object() {mProcedureName, mFindStr}
            '执行函数，没有返回值，使用方法类似
            dataset = method.Invoke(instance, objs)
        Catch ex As Exception
            ' After showing the error, the function returns the empty DataSet created above, so
            ' the caller sees zero tables.
            MsgBox(ex.ToString)
        End Try
        '返回数据集合
        Return dataset
    End Function
    ''' <summary>
    ''' Loads insertservice.dll, creates InsertData and calls IniSystemReport with the user name,
    ''' password and dataset. There is no Try here, so any failure goes up to the Catch in
    ''' ProcessIniSystemData.
    ''' </summary>
    Public Function ProcessReportFiles(ByVal ds As DataSet) As String
        '初始化组件
        Dim mRes As String
        mRes = ""
        Dim assembly As System.Reflection.Assembly
        Dim m_Path, m_File As String
        Dim pub_UserName As String
        Dim pub_Password As String
        Dim mFileName As String
        pub_UserName = mdlPublic.pub_UserName
        pub_Password = mdlPublic.pub_Password
        m_Path = pub_DllPath & "insertservice.dll"
        assembly = System.Reflection.Assembly.LoadFrom(m_Path)
        '根据完整的类型名称获取类型
        Dim types As System.Type = assembly.GetType("InsertData")
        Dim instance As Object
        '根据指定的参数创建该类型的实例
        instance = Activator.CreateInstance(types)
        '获取组件中需要访问的函数
        Dim method As System.Reflection.MethodInfo
        method = types.GetMethod("IniSystemReport")
        '将参数放到数组中,注意类型
        Dim objs() As Object
        objs = New Object() {pub_UserName, pub_Password, ds}
        '执行函数，没有返回值，使用方法类似
        mRes = method.Invoke(instance, objs)
        Return mRes
    End Function
    ''' <summary>
    ''' Uses the same loading pattern as ProcessReportFiles but calls IniSystemFieldList, and its
    ''' result is judged the same way.
    ''' </summary>
    Public Function ProcessFieldList(ByVal ds As DataSet) As String
        '初始化组件
        Dim mRes As String
        mRes = ""
        Dim assembly As System.Reflection.Assembly
        Dim m_Path, m_File As String
        Dim pub_UserName As String
        Dim pub_Password As String
        Dim mFileName As String
        pub_UserName = mdlPublic.pub_UserName
        pub_Password = mdlPublic.pub_Password
        m_Path = pub_DllPath & "insertservice.dll"
        assembly = System.Reflection.Assembly.LoadFrom(m_Path)
        '根据完整的类型名称获取类型
        Dim types As System.Type = assembly.GetType("InsertData")
        Dim instance As Object
        '根据指定的参数创建该类型的实例
        instance = Activator.CreateInstance(types)
        '获取组件中需要访问的函数
        Dim method As System.Reflection.MethodInfo
        method = types.GetMethod("IniSystemFieldList")
        '将参数放到数组中,注意类型
        Dim objs() As Object
        objs = New Object() {pub_UserName, pub_Password, ds}
        '执行函数，没有返回值，使用方法类似
        mRes = method.Invoke(instance, objs)
        Return mRes
    End Function
    ''' <summary>
    ''' Uses the same loading pattern but calls IniSystemRightGroup, which is the last stage
    ''' ProcessIniSystemData runs.
    ''' </summary>
    Public Function ProcessRightGroup(ByVal ds As DataSet) As String
        '初始化组件
        Dim mRes As String
        mRes = ""
        Dim assembly As System.Reflection.Assembly
        Dim m_Path, m_File As String
        Dim pub_UserName As String
        Dim pub_Password As String
        Dim mFileName As String
        pub_UserName = mdlPublic.pub_UserName
        pub_Password = mdlPublic.pub_Password
        m_Path = pub_DllPath & "insertservice.dll"
        assembly = System.Reflection.Assembly.LoadFrom(m_Path)
        '根据完整的类型名称获取类型
        Dim types As System.Type = assembly.GetType("InsertData")
        Dim instance As Object
        '根据指定的参数创建该类型的实例
        instance = Activator.CreateInstance(types)
        '获取组件中需要访问的函数
        Dim method As System.Reflection.MethodInfo
        method = types.GetMethod("IniSystemRightGroup")
        '将参数放到数组中,注意类型
        Dim objs() As Object
        objs = New Object() {pub_UserName, pub_Password, ds}
        '执行函数，没有返回值，使用方法类似
        mRes = method.Invoke(instance, objs)
        Return mRes
    End Function

End Class
