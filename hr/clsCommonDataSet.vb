' Fetches DataSets by loading a service assembly from pub_DllPath at run time and calling one of
' its methods through reflection, passing pub_UserName and pub_Password ahead of the query parts.
' Callers set the table, SQL, where, where-DataSet, group, order and thread-id properties first.
' They then call one of the parameterless Process methods, which copies those values, delegates to
' the matching Get function, stores the result in ThreadDs under the thread id and raises its own
' completion event with "OK" or the exception text. Handlers get only a status and an id, so they
' read the DataSet back from ThreadDs(threadid).
Option Strict Off
Option Explicit On
Imports System.Reflection

Public Class clsCommonDataSet
    ''' <summary>
    ''' Like every field in this class it is Friend, so code elsewhere in the assembly can set it
    ''' directly instead of through the set_ property. Each Process method reads the fields once, at
    ''' its start.
    ''' </summary>
    Friend m_tbNameStr As String
    Public Property set_m_tbNameStr() As String
        Get
            Return Me.m_tbNameStr
        End Get
        Set(ByVal Value As String)
            Me.m_tbNameStr = Value
        End Set
    End Property
    Friend m_IDName As String
    Public Property set_m_IDName() As String
        Get
            Return Me.m_IDName
        End Get
        Set(ByVal Value As String)
            Me.m_IDName = Value
        End Set
    End Property
    Friend m_WhereStr As String
    Public Property set_m_whereStr() As String
        Get
            Return Me.m_WhereStr
        End Get
        Set(ByVal Value As String)
            Me.m_WhereStr = Value
        End Set
    End Property
    Friend m_whereDs As DataSet
    Public Property set_m_whereDs() As DataSet
        Get
            Return Me.m_whereDs
        End Get
        Set(ByVal Value As DataSet)
            Me.m_whereDs = Value
        End Set
    End Property
    Friend m_GroupKey As String
    Public Property set_m_groupKey() As String
        Get
            Return Me.m_GroupKey
        End Get
        Set(ByVal Value As String)
            Me.m_GroupKey = Value
        End Set
    End Property
    Friend m_OrderKey As String
    Public Property set_m_orderKey() As String
        Get
            Return Me.m_OrderKey
        End Get
        Set(ByVal Value As String)
            Me.m_OrderKey = Value
        End Set
    End Property
    Friend m_SQLStr As String
    Public Property set_m_SQLStr() As String
        Get
            Return Me.m_SQLStr
        End Get
        Set(ByVal Value As String)
            Me.m_SQLStr = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text and turned into the ThreadDs index with Val, so "7" gives 7. A blank or
    ''' non-numeric value gives 0, which puts all such runs in the same slot.
    ''' </summary>
    Friend m_ThreadId As String
    Public Property set_m_ThreadId() As String
        Get
            Return Me.m_ThreadId
        End Get
        Set(ByVal Value As String)
            Me.m_ThreadId = Value
        End Set
    End Property
    '获取客户资料集的线程
    Public Event ProcessComplete_GetSQLDataSet(ByVal e As String, ByVal threadid As Integer)

    '获取客户资料集的线程
    Public Event ProcessComplete_GetSQLDataSetWithIDName(ByVal e As String, ByVal threadid As Integer)

    '获取客户资料集的线程
    Public Event ProcessComplete_GetSQLDataSetWithCustWhereDs(ByVal e As String, ByVal threadid As Integer)

    '获取客户资料集的线程
    Public Event ProcessComplete_GetGroupSQLDataSetWithCustWhereDs(ByVal e As String, ByVal threadid As Integer)

    ''' <summary>
    ''' Takes no parameters, so it fits a ThreadStart delegate once the properties are set. The
    ''' fields are copied into locals first, so property changes made on this instance after that
    ''' point do not affect the run.
    ''' </summary>
    Public Sub ProcessGetSQLDataset()
        Dim mTbname As String = Me.m_tbNameStr
        Dim mWhereStr As String = Me.m_WhereStr
        Dim mOrderKey As String = Me.m_OrderKey
        Dim mSQLStr As String = Me.m_SQLStr
        Dim mIDName As String = ""
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        '实例化数据集
        Dim mDS As New DataSet
        Try
            '先清空传递的数据集
            ThreadDs(mThreadId) = New DataSet
            ' The slot was just reset to an empty DataSet, so anyone reading it during the call
            ' finds no rows from an earlier run. Len of Nothing is 0, so an unset order key takes
            ' the unordered call.
            If Len(mOrderKey) > 0 Then
                mDS = GetCustomerDataSetByOrderKey(mTbname, mSQLStr, mWhereStr, mOrderKey)
            Else
                mDS = GetCustomerDataSet(mTbname, mSQLStr, mWhereStr)
            End If
            '获取完客户数据集，传递到主线程
            ThreadDs(mThreadId) = mDS
            ' The Get functions catch their own failures, show them in a message box and still
            ' return a DataSet, so this reports "OK" even when the service call failed. The catch
            ' below only sees failures outside those calls, such as a failing ThreadDs assignment
            ' or an exception thrown by a handler of this event.
            RaiseEvent ProcessComplete_GetSQLDataSet("OK", mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_GetSQLDataSet(ex.ToString, mThreadId)
        End Try
    End Sub
    Public Sub ProcessGetSQLDatasetWithIDname()
        Dim mTbname As String = Me.m_tbNameStr
        Dim mIDName As String = Me.m_IDName
        Dim mWhereStr As String = Me.m_WhereStr
        Dim mOrderKey As String = Me.m_OrderKey
        Dim mSQLStr As String = Me.m_SQLStr
        Dim mconditionStr As String = ""
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        '实例化数据集
        Dim mDS As New DataSet
        Try
            '先清空传递的数据集
            ThreadDs(mThreadId) = New DataSet
            ' Arguments go in the order table, ID name, where, order, SQL, unlike the
            ' SQL-before-where order the other Get functions take. Invoke binds by position, so
            ' the list built from them must match the remote method exactly.
            mDS = GetWithIDNameDataSet(mTbname, mIDName, mWhereStr, mOrderKey, mSQLStr)
            '获取完客户数据集，传递到主线程
            ThreadDs(mThreadId) = mDS
            RaiseEvent ProcessComplete_GetSQLDataSetWithIDName("OK", mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_GetSQLDataSetWithIDName(ex.ToString, mThreadId)
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as ProcessGetSQLDataset, but it always takes the one service call that receives
    ''' the where DataSet from set_m_whereDs along with the where string.
    ''' </summary>
    Public Sub ProcessGetSQLDatasetWithCustWhereDs()
        Dim mTbname As String = Me.m_tbNameStr
        Dim mWhereStr As String = Me.m_WhereStr
        Dim mCustWhereDs As DataSet = Me.m_whereDs
        Dim mOrderKey As String = Me.m_OrderKey
        Dim mSQLStr As String = Me.m_SQLStr
        Dim mconditionStr As String = ""
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        '实例化数据集
        Dim mDS As New DataSet
        Try
            '先清空传递的数据集
            ThreadDs(mThreadId) = New DataSet
            mDS = GetWithCustWhereDsDataSet(mTbname, mSQLStr, mWhereStr, mCustWhereDs)
            '获取完客户数据集，传递到主线程
            ThreadDs(mThreadId) = mDS
            RaiseEvent ProcessComplete_GetSQLDataSetWithCustWhereDs("OK", mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_GetSQLDataSetWithCustWhereDs(ex.ToString, mThreadId)
        End Try
    End Sub
    ''' <summary>
    ''' Adds the group and order keys to the where-DataSet variant and reports through its own
    ''' event, so handlers subscribed only to the other events are not notified.
    ''' </summary>
    Public Sub ProcessGetGroupSQLDatasetWithCustWhereDs()
        Dim mTbname As String = Me.m_tbNameStr
        Dim mWhereStr As String = Me.m_WhereStr
        Dim mCustWhereDs As DataSet = Me.m_whereDs
        Dim mGroupKey As String = Me.m_GroupKey
        Dim mOrderKey As String = Me.m_OrderKey
        Dim mSQLStr As String = Me.m_SQLStr
        Dim mconditionStr As String = ""
        Dim mThreadId As Integer = Val(Me.m_ThreadId)
        '实例化数据集
        Dim mDS As New DataSet
        Try
            '先清空传递的数据集
            ThreadDs(mThreadId) = New DataSet
            mDS = GetWithCustWhereDsGroupDataSet(mTbname, mSQLStr, mWhereStr, mCustWhereDs, mGroupKey, mOrderKey)
            '获取完客户数据集，传递到主线程
            ThreadDs(mThreadId) = mDS
            RaiseEvent ProcessComplete_GetGroupSQLDataSetWithCustWhereDs("OK", mThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_GetGroupSQLDataSetWithCustWhereDs(ex.ToString, mThreadId)
        End Try
    End Sub

    ''***********************************************************
    '获取客户资料集(无排序)
    ''***********************************************************
    Public Function GetCustomerDataSet(ByVal tbName As String, ByVal SQLStr As String, ByVal WhereStr As String) As DataSet
        ' Credentials are read at call time and go first in the argument list of every reflected
        ' call in this class.
        Dim MuserId As String = pub_UserName
        Dim MPassword As String = pub_Password
        '数据集
        Dim resultds As New DataSet

        Try
            Dim MobjClass As Type
            Dim MobjInstance As Object
            Dim MobjMethodInfo As MethodInfo
            '参数列表
            Dim MobjCivils() As Object

            ' pub_DllPath is joined to the file name with no separator added, so it must already
            ' end with one.
            Dim assemName As String = pub_DllPath & "searchservice.dll"
            Dim Massembly As Assembly = Assembly.LoadFrom(assemName)
            ' GetType returns Nothing for an unknown name, which makes CreateInstance throw.
            ' GetMethod likewise returns Nothing for an unknown method, and Invoke then throws.
            ' Both cases land in the catch.
            MobjClass = Massembly.GetType("SearchData")

            'Create the instance object of the class above.
            MobjInstance = Activator.CreateInstance(MobjClass)
            MobjMethodInfo = MobjClass.GetMethod("GetSQLDataSet")
            MobjCivils = New Object() {MuserId, MPassword, tbName, SQLStr, WhereStr}
            ' Invoke returns Object, and Option Strict Off lets it be assigned to a DataSet. A
            ' result of another type throws InvalidCastException into the catch. An exception
            ' raised inside the called method arrives wrapped in TargetInvocationException.
            resultds = MobjMethodInfo.Invoke(MobjInstance, MobjCivils)
        Catch ex As Exception
            ' The error is shown and swallowed, so the caller gets the empty DataSet created above
            ' instead of an exception.
            MsgBox(ex.ToString)
        End Try
        Return resultds
    End Function
    ''' <summary>
    ''' Same as GetCustomerDataSet, but it calls GetSQLDataSetByOrderKey with the order key as the
    ''' sixth argument. ProcessGetSQLDataset chooses this one whenever the order key is non-empty.
    ''' </summary>
    Public Function GetCustomerDataSetByOrderKey(ByVal tbName As String, ByVal SQLStr As String, ByVal WhereStr As String, ByVal OrderKey As String) As DataSet
        Dim MuserId As String = pub_UserName
        Dim MPassword As String = pub_Password
        '数据集
        Dim resultds As New DataSet

        Try
            Dim MobjClass As Type
            Dim MobjInstance As Object
            Dim MobjMethodInfo As MethodInfo
            '参数列表
            Dim MobjCivils() As Object

            Dim assemName As String = pub_DllPath & "searchservice.dll"
            Dim Massembly As Assembly = Assembly.LoadFrom(assemName)
            MobjClass = Massembly.GetType("SearchData")

            'Create the instance object of the class above.
            MobjInstance = Activator.CreateInstance(MobjClass)
            MobjMethodInfo = MobjClass.GetMethod("GetSQLDataSetByOrderKey")
            MobjCivils = New Object() {MuserId, MPassword, tbName, SQLStr, WhereStr, OrderKey}
            resultds = MobjMethodInfo.Invoke(MobjInstance, MobjCivils)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return resultds
    End Function

    ''***********************************************************
    '获取客户资料集WithIDname
    ''***********************************************************
    Public Function GetWithIDNameDataSet(ByVal tbName As String, ByVal IDName As String, ByVal WhereStr As String, ByVal OrderKey As String, ByVal SQLStr As String) As DataSet
        Dim resultds As New DataSet
        Dim MuserId As String = pub_UserName
        Dim MPassword As String = pub_Password
        '数据集
        Try
            Dim MobjClass As Type
            Dim MobjInstance As Object
            Dim MobjMethodInfo As MethodInfo
            '参数列表
            Dim MobjCivils() As Object
            ' Loads viewservice.dll and its ViewData type instead of the search service used by
            ' the other functions here.
            Dim assemName As String = pub_DllPath & "viewservice.dll"
            Dim Massembly As Assembly = Assembly.LoadFrom(assemName)
            MobjClass = Massembly.GetType("ViewData")

            'Create the instance object of the class above.
            MobjInstance = Activator.CreateInstance(MobjClass)
            MobjMethodInfo = MobjClass.GetMethod("GetCommonWithIDNameDataSet")
            MobjCivils = New Object() {MuserId, MPassword, tbName, IDName, WhereStr, OrderKey, SQLStr}
            resultds = MobjMethodInfo.Invoke(MobjInstance, MobjCivils)
        Catch ex As Exception
            ' As in the other functions, the failure is shown and not rethrown, so the caller
            ' receives an empty DataSet.
            resultds = New DataSet
            MsgBox(ex.ToString, MsgBoxStyle.Question, "信息提示")
        End Try
        Return resultds
    End Function
    ''***********************************************************
    '获取客户资料集 WithCustWhereDs
    ''***********************************************************
    Public Function GetWithCustWhereDsDataSet(ByVal tbName As String, ByVal SQLStr As String, ByVal WhereStr As String, ByVal CustWhereDs As DataSet) As DataSet
        Dim resultds As New DataSet
        Dim MuserId As String = pub_UserName
        Dim MPassword As String = pub_Password
        '数据集
        Try
            Dim MobjClass As Type
            Dim MobjInstance As Object
            Dim MobjMethodInfo As MethodInfo
            '参数列表
            Dim MobjCivils() As Object
            Dim assemName As String = pub_DllPath & "searchservice.dll"
            Dim Massembly As Assembly = Assembly.LoadFrom(assemName)
            MobjClass = Massembly.GetType("SearchData")

            'Create the instance object of the class above.
            MobjInstance = Activator.CreateInstance(MobjClass)
            MobjMethodInfo = MobjClass.GetMethod("GetCustomerSQLDsWithCustWhereDs")
            MobjCivils = New Object() {MuserId, MPassword, tbName, SQLStr, WhereStr, CustWhereDs}
            resultds = MobjMethodInfo.Invoke(MobjInstance, MobjCivils)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return resultds
    End Function
    ''***********************************************************
    '获取客户资料Group集 WithCustWhereDs
    ''***********************************************************
    Public Function GetWithCustWhereDsGroupDataSet(ByVal tbName As String, ByVal SQLStr As String, ByVal WhereStr As String, ByVal CustWhereDs As DataSet, ByVal GroupKey As String, ByVal OrderKey As String) As DataSet
        Dim resultds As New DataSet
        Dim MuserId As String = pub_UserName
        Dim MPassword As String = pub_Password
        '数据集
        Try
            Dim MobjClass As Type
            Dim MobjInstance As Object
            Dim MobjMethodInfo As MethodInfo
            '参数列表
            Dim MobjCivils() As Object
            Dim assemName As String = pub_DllPath & "searchservice.dll"
            Dim Massembly As Assembly = Assembly.LoadFrom(assemName)
            MobjClass = Massembly.GetType("SearchData")

            'Create the instance object of the class above.
            MobjInstance = Activator.CreateInstance(MobjClass)
            MobjMethodInfo = MobjClass.GetMethod("GetCustomerGroupSQLDsWithCustWhereDs")
            ' The group and order keys come last, after the where DataSet, and this eight-item
            ' list must match the called method position for position.
            MobjCivils = New Object() {MuserId, MPassword, tbName, SQLStr, WhereStr, CustWhereDs, GroupKey, OrderKey}
            resultds = MobjMethodInfo.Invoke(MobjInstance, MobjCivils)
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return resultds
    End Function
End Class
