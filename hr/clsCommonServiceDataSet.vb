' Runs page-count, paged and plain DataSet queries against the webjxc_service type, loaded at run
' time from webjxc_service.dll under pub_DllPath and called through reflection with the account's
' user name and password as the first two arguments. Callers set the table, where, order, SQL,
' page, page size and thread-id properties, then call a parameterless Process method. That method
' copies the values, makes the call, stores the outcome under the thread id in ThreadStr or
' ThreadDs and raises its completion event with "OK" or the exception text. The fields here are
' Private, so the properties are the only way to set them.
Option Strict Off
Option Explicit On
Imports System.Reflection
Public Class clsCommonServiceDataSet
    Private m_tbNameStr As String
    Public Property set_m_tbNameStr() As String
        Get
            Return Me.m_tbNameStr
        End Get
        Set(ByVal Value As String)
            Me.m_tbNameStr = Value
        End Set
    End Property
    Private m_WhereStr As String
    Public Property set_m_whereStr() As String
        Get
            Return Me.m_WhereStr
        End Get
        Set(ByVal Value As String)
            Me.m_WhereStr = Value
        End Set
    End Property
    Private m_OrderKey As String
    Public Property set_m_orderKey() As String
        Get
            Return Me.m_OrderKey
        End Get
        Set(ByVal Value As String)
            Me.m_OrderKey = Value
        End Set
    End Property
    Private m_SQLStr As String
    Public Property set_m_SQLStr() As String
        Get
            Return Me.m_SQLStr
        End Get
        Set(ByVal Value As String)
            Me.m_SQLStr = Value
        End Set
    End Property
    Private m_Page As String
    Public Property set_m_Page() As String
        Get
            Return Me.m_Page
        End Get
        Set(ByVal Value As String)
            Me.m_Page = Value
        End Set
    End Property
    Private m_PageSize As String
    Public Property set_m_PageSize() As String
        Get
            Return Me.m_PageSize
        End Get
        Set(ByVal Value As String)
            Me.m_PageSize = Value
        End Set
    End Property
    ''' <summary>
    ''' Turned into the slot index with Val, so a blank or non-numeric value gives 0, and all such
    ''' runs share slot 0.
    ''' </summary>
    Private m_ThreadId As String
    Public Property set_m_ThreadId() As String
        Get
            Return Me.m_ThreadId
        End Get
        Set(ByVal Value As String)
            Me.m_ThreadId = Value
        End Set
    End Property
    '获取客户资料的总页数
    Public Event ProcessComplete_GetPageCount(ByVal e As String, ByVal mPageSize As Integer, ByVal threadid As Integer)
    '获取客户资料集的线程
    Public Event ProcessComplete_GetCustomerDataSetByPage(ByVal e As String, ByVal threadid As Integer)
    '获取客户资料集的线程
    Public Event ProcessComplete_GetCommonDataset(ByVal e As String, ByVal threadid As Integer)

    ''' <summary>
    ''' Asks for a total using only the table name and where string. It stores the result in
    ''' ThreadStr under the thread id and also passes it in the event, where it is narrowed to the
    ''' Integer parameter.
    ''' </summary>
    Public Sub ProcessGetPageCount()
        Dim mTbname As String = Me.m_tbNameStr
        Dim mWhereStr As String = Me.m_WhereStr
        Dim mOrderKey As String = Me.m_OrderKey
        Dim mSQLStr As String = Me.m_SQLStr
        Dim Muserid As String = pub_UserName
        Dim MPassword As String = pub_Password
        Dim mPageSize As Long = 0
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        '实例化数据集
        Dim mDS As New DataSet
        Try
            Dim MobjClass As Type
            Dim MobjInstance As Object
            Dim MobjMethodInfo As MethodInfo
            Dim MobjResult As Long
            '参数列表
            Dim MobjCivils() As Object

            Dim assemName As String = pub_DllPath & "webjxc_service.dll"
            Dim Massembly As Assembly = Assembly.LoadFrom(assemName)
            MobjClass = Massembly.GetType("webjxc_service")

            'Create the instance object of the class above.
            MobjInstance = Activator.CreateInstance(MobjClass)
            MobjMethodInfo = MobjClass.GetMethod("GetCustomerTotalPageSize")
            MobjCivils = New Object() {Muserid, MPassword, mTbname, mWhereStr}
            ' The Object result is converted to Long implicitly. A non-numeric result throws into
            ' the catch, which reports the error with the count still 0.
            MobjResult = MobjMethodInfo.Invoke(MobjInstance, MobjCivils)
            mPageSize = MobjResult
            ThreadStr(mThreadId) = mPageSize
            '获取完客户数据集，传递到主线程
            RaiseEvent ProcessComplete_GetPageCount("OK", mPageSize, mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_GetPageCount(ex.ToString, mPageSize, mThreadId)
        End Try
    End Sub
    Public Sub ProcessGetCustomerDataSetByPage()
        Dim mTbname As String = Me.m_tbNameStr
        Dim mWhereStr As String = Me.m_WhereStr
        Dim mOrderKey As String = Me.m_OrderKey
        Dim mSQLStr As String = Me.m_SQLStr
        ' Converted before the Try, so a non-numeric page or page size throws to the caller and no
        ' completion event is raised. CInt rounds, so "2.6" becomes 3.
        Dim mPage As Integer = CInt(Me.m_Page)
        Dim mPageSize As Integer = CInt(Me.m_PageSize)
        Dim Muserid As String = pub_UserName
        Dim MPassword As String = pub_Password
        Dim mCount As Long = 0
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        '实例化数据集
        Dim mDS As New DataSet
        ' The slot is cleared first, so while the call runs, or after it fails, it holds an empty
        ' DataSet instead of the previous page.
        Try
            '先清空传递的数据集
            ThreadDs(mThreadId) = New DataSet

            Dim MobjClass As Type
            Dim MobjInstance As Object
            Dim MobjMethodInfo As MethodInfo
            Dim MobjResult As DataSet
            '参数列表
            Dim MobjCivils() As Object

            Dim assemName As String = pub_DllPath & "webjxc_service.dll"
            Dim Massembly As Assembly = Assembly.LoadFrom(assemName)
            MobjClass = Massembly.GetType("webjxc_service")

            'Create the instance object of the class above.
            MobjInstance = Activator.CreateInstance(MobjClass)
            MobjMethodInfo = MobjClass.GetMethod("GetCustomerDataSetByPage")
            ' Page values go back as strings after the CInt round trip, so "03" is sent as "3".
            ' Here the SQL text comes before the table name, unlike the list in
            ' GetDataSetByOrderKey.
            MobjCivils = New Object() {Muserid, MPassword, mSQLStr, mTbname, mWhereStr, mOrderKey, mPage.ToString(), mPageSize.ToString()}
            MobjResult = MobjMethodInfo.Invoke(MobjInstance, MobjCivils)
            mDS = MobjResult
            '获取完客户数据集，传递到主线程
            ThreadDs(mThreadId) = New DataSet
            ThreadDs(mThreadId) = mDS
            RaiseEvent ProcessComplete_GetCustomerDataSetByPage("OK", mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_GetCustomerDataSetByPage(ex.ToString, mThreadId)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike the other Process methods, it fetches before touching ThreadDs. A failure therefore
    ''' skips both assignments and leaves the slot's previous DataSet in place.
    ''' </summary>
    Public Sub ProcessGetCommonDataset()
        Dim mCommDataSet As New clsCommon
        Dim mTbname As String = Me.m_tbNameStr
        Dim mWhereStr As String = Me.m_WhereStr
        Dim mOrderKey As String = Me.m_OrderKey
        Dim mSQLStr As String = Me.m_SQLStr
        Dim mconditionStr As String = ""
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        '实例化数据集
        Dim mDS As New DataSet
        Dim mUserId As String = pub_UserName
        Dim mPassword As String = pub_Password

        Try
            mDS = GetDataSetByOrderKey(mUserId, mPassword, mTbname, mWhereStr, mOrderKey, mSQLStr)
            '先清空传递的数据集
            ThreadDs(mThreadId) = New DataSet
            '获取完客户数据集，传递到主线程
            ThreadDs(mThreadId) = mDS
            RaiseEvent ProcessComplete_GetCommonDataset("OK", mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_GetCommonDataset(ex.ToString, mThreadId)
        End Try
    End Sub
    ''' <summary>
    ''' Credentials arrive as parameters instead of being read here, so the account used is whatever
    ''' the caller passes. The argument list puts SQL before where, differing from this function's
    ''' own parameter order, and it must match the remote GetCustomerDataSet by position.
    ''' </summary>
    Public Function GetDataSetByOrderKey(ByVal MuserId As String, ByVal MPassword As String, ByVal tbName As String, ByVal WhereStr As String, ByVal OrderKey As String, ByVal SQLStr As String) As DataSet
        '数据集
        Dim resultds As New DataSet

        Try
            Dim MobjClass As Type
            Dim MobjInstance As Object
            Dim MobjMethodInfo As MethodInfo
            '参数列表
            Dim MobjCivils() As Object
            Dim assemName As String = pub_DllPath & "webjxc_service.dll"
            Dim Massembly As Assembly = Assembly.LoadFrom(assemName)
            MobjClass = Massembly.GetType("webjxc_service")

            'Create the instance object of the class above.
            MobjInstance = Activator.CreateInstance(MobjClass)
            MobjMethodInfo = MobjClass.GetMethod("GetCustomerDataSet")
            MobjCivils = New Object() {MuserId, MPassword, tbName, SQLStr, WhereStr, OrderKey}
            resultds = MobjMethodInfo.Invoke(MobjInstance, MobjCivils)
        Catch ex As Exception
            ' Failures are shown in a message box and then rethrown, so ProcessGetCommonDataset
            ' raises the error text instead of "OK".
            resultds = New DataSet
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
            Throw
        End Try
        Return resultds
    End Function

End Class
