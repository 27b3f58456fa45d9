Imports System.IO
Imports System.Web.Services.Description
Imports System.CodeDom
Imports System.CodeDom.Compiler
Imports System.Web.Services
Imports System.Net
Imports System.Xml.Serialization

''' <summary>
''' Generates SOAP client proxy assemblies from the WSDL of a fixed list of services on one server,
''' plus one service on an optional second server. It reports a combined result through
''' ProcessComplete_CreateWebReferences.
''' </summary>
Public Class clsWebReferences
    Private m_serverName As String
    Public Property set_m_serverName() As String
        Get
            Return m_serverName
        End Get
        Set(ByVal Value As String)
            m_serverName = Value
        End Set
    End Property
    ''' <summary>
    ''' Path segment placed between the server address and the .asmx name in each WSDL URL.
    ''' </summary>
    Private m_IISName As String
    Public Property set_m_IISName() As String
        Get
            Return m_IISName
        End Get
        Set(ByVal Value As String)
            m_IISName = Value
        End Set
    End Property
    Private m_ThreadId As String
    Public Property set_m_ThreadId() As String
        Get
            Return m_ThreadId
        End Get
        Set(ByVal Value As String)
            m_ThreadId = Value
        End Set
    End Property
    ''' <summary>
    ''' Optional second server. When it is empty, the webjxc_service proxy is not built.
    ''' </summary>
    Private m_serverName2 As String
    Public Property set_m_serverName2() As String
        Get
            Return m_serverName2
        End Get
        Set(ByVal Value As String)
            m_serverName2 = Value
        End Set
    End Property
    Private m_IISName2 As String
    Public Property set_m_IISName2() As String
        Get
            Return m_IISName2
        End Get
        Set(ByVal Value As String)
            m_IISName2 = Value
        End Set
    End Property


    Public Event ProcessComplete_CreateWebReferences(ByVal e As String, ByVal ThreadId As String)
    ''' <summary>
    ''' Builds each proxy in turn and folds the per-service results with MergeResult. The event
    ''' therefore gets the success text only when every build succeeded, and otherwise one line per
    ''' failure.
    ''' </summary>
    Public Sub ProcessCreateWebReferences()
        Dim mObjClass As New clsCommon
        Dim mServerName As String = Me.m_serverName
        Dim miisnames As String = Me.m_IISName
        Dim mServerName2 As String = Me.m_serverName2
        Dim miisnames2 As String = Me.m_IISName2
        Dim mThreadId As String = Me.m_ThreadId
        Try
            ' Set before any download starts; this class never sets it back.
            ThreadIsLock(mThreadId) = True

            If UCase(Left(mServerName, 4)) <> "HTTP" Then
                mServerName = "http://" & mServerName
            End If
            If Len(mServerName2) > 0 Then
                If UCase(Left(mServerName2, 4)) <> "HTTP" Then
                    mServerName2 = "http://" & mServerName2
                End If
            End If

            Dim tmp_serverName As String = mServerName
            Dim tmp_serverName2 As String = mServerName2
            Dim tmp_dllName As String
            Dim tmp_str As String
            Dim tmp_asmxName As String

            tmp_str = ""
            tmp_asmxName = ""
            tmp_dllName = ""

            '创建查询数据WEB服务访问点
            tmp_asmxName = "searchdata.asmx"
            tmp_dllName = "searchservice.dll"
            ' CreateWebReferences catches its own errors, so a failing service does not stop the
            ' ones after it. Only errors outside those calls reach the Catch below.
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))

            '创建获取计算表数据WEB服务访问点
            tmp_asmxName = "viewdata.asmx"
            tmp_dllName = "viewservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))

            '创建添加更新数据WEB服务访问点
            tmp_asmxName = "insertdata.asmx"
            tmp_dllName = "insertservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))
            tmp_asmxName = "updatedata.asmx"
            tmp_dllName = "updateservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))
            tmp_asmxName = "deletedata.asmx"
            tmp_dllName = "deleteservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))

            '创建审核数据WEB服务访问点
            tmp_asmxName = "approvedata.asmx"
            tmp_dllName = "approveservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))
            tmp_asmxName = "approvecallback.asmx"
            tmp_dllName = "approvecallbackservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))

            '创建反审核数据WEB服务访问点
            tmp_asmxName = "reapprovedata.asmx"
            tmp_dllName = "reapproveservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))
            tmp_asmxName = "reapprovecallback.asmx"
            tmp_dllName = "reapprovecallbackservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))

            '创建打印数据WEB服务访问点
            tmp_asmxName = "printdata.asmx"
            tmp_dllName = "printservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))

            '创建图片上传下载WEB服务访问点
            tmp_asmxName = "processdata.asmx"
            tmp_dllName = "processservice.dll"
            ' Produces processservice.dll, the file name that clsProcessUploadImageToService loads
            ' from pub_DllPath.
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))

            '创建订单接口处理WEB服务访问点
            tmp_asmxName = "processorder.asmx"
            tmp_dllName = "processorderservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))

            '创建软件版本更新WEB服务访问点
            tmp_asmxName = "softwareversion.asmx"
            tmp_dllName = "versionservice.dll"
            tmp_str = MergeResult(tmp_str, CreateWebReferences(tmp_serverName, miisnames, tmp_asmxName, tmp_dllName))

            '创建回传图片到网站
            If Len(mServerName2) > 0 Then
                tmp_asmxName = "webjxc_service.asmx"
                tmp_dllName = "webjxc_service.dll"
                tmp_str = MergeResult(tmp_str, CreateWebReferences(mServerName2, miisnames2, tmp_asmxName, tmp_dllName))
            End If

            RaiseEvent ProcessComplete_CreateWebReferences(tmp_str, mThreadId)

        Catch ex As Exception
            RaiseEvent ProcessComplete_CreateWebReferences(ex.ToString, mThreadId)
        End Try
    End Sub

    ''' <summary>
    ''' Downloads a service's WSDL, generates a SOAP client proxy for it in memory, and compiles
    ''' that proxy with the C# provider into the DLL named by Dllstr. It returns the success text, a
    ''' fixed failure text on compile errors, or an exception's message.
    ''' </summary>
    Public Function CreateWebReferences(ByVal Urlstr As String, ByVal IISstr As String, ByVal Servicestr As String, ByVal Dllstr As String) As String
        Dim errstr As String = "设置成功!"
        Dim URL As String = Urlstr & "/" & IISstr & "/" & Servicestr & "?WSDL"
        Dim mDescription As ServiceDescription
        Dim Importer As ServiceDescriptionImporter
        Dim nmspace As CodeNamespace
        Dim Parameters As CompilerParameters
        Dim provider As CodeDomProvider
        Dim results As CompilerResults
        Try
            Using client As New WebClient
                Using wsdlStream As Stream = client.OpenRead(URL)
                    mDescription = ServiceDescription.Read(wsdlStream)
                End Using
            End Using
            Importer = New ServiceDescriptionImporter
            Importer.ProtocolName = "Soap"
            Importer.Style = ServiceDescriptionImportStyle.Client
            Importer.CodeGenerationOptions = CodeGenerationOptions.GenerateProperties
            Importer.AddServiceDescription(mDescription, Nothing, Nothing)
            ' A CodeNamespace with no name puts the generated proxy classes in the global
            ' namespace, so callers can find them by a bare type name.
            nmspace = New CodeNamespace
            Dim unit1 As New CodeCompileUnit
            unit1.Namespaces.Add(nmspace)
            ' Import writes the proxy classes into nmspace, which is already part of unit1, so
            ' unit1 is what gets compiled.
            Dim warning As ServiceDescriptionImportWarnings = Importer.Import(nmspace, unit1)

            provider = CodeDomProvider.CreateProvider("CSharp")
            Parameters = New CompilerParameters
            Parameters.GenerateExecutable = False
            ' Only a file name is given, so the DLL is written relative to the process's current
            ' directory.
            Parameters.OutputAssembly = Dllstr
            ' The generated proxy code depends on these framework assemblies, so it needs them to
            ' compile.
            Parameters.ReferencedAssemblies.Add("System.dll")
            Parameters.ReferencedAssemblies.Add("System.Xml.dll")
            Parameters.ReferencedAssemblies.Add("System.Web.Services.dll")
            Parameters.ReferencedAssemblies.Add("System.Data.dll")

            results = provider.CompileAssemblyFromDom(Parameters, unit1)
            If results.Errors.HasErrors Then
                '产生编译错误！
                errstr = "设置失败"
            End If
        Catch ex As Exception
            '检验失败
            errstr = ex.Message
        End Try
        CreateWebReferences = errstr
    End Function

    ''' <summary>
    ''' Keeps only failures, where ok is the success text. ("", ok) gives ok; (ok, "err A") gives
    ''' "err A"; ("err A", ok) keeps "err A"; and ("err A", "err B") gives "err A" and "err B" on
    ''' separate lines.
    ''' </summary>
    Private Function MergeResult(ByVal prev As String, ByVal cur As String) As String
        If prev = "" OrElse prev = "设置成功!" Then Return cur
        If cur = "设置成功!" Then Return prev
        Return prev & vbCrLf & cur
    End Function


End Class
