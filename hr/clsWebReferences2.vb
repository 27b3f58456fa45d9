Imports System.IO
Imports System.Web.Services.Description
Imports System.CodeDom
Imports System.CodeDom.Compiler
Imports System.Web.Services
Imports System.Net
Imports System.Xml.Serialization

''' <summary>
''' Builds up to two SOAP proxy DLLs, each from its own server, IIS path, .asmx name and output file
''' name. It reports the joined results through ProcessComplete_CreateWebReferences.
''' </summary>
Public Class clsWebReferences2
    ''' <summary>
    ''' Friend fields can be reached directly from the rest of the assembly as well as through the
    ''' public properties. The fields ending in 1 and in 2 each describe one optional endpoint.
    ''' </summary>
    Friend m_serverName1 As String
    Public Property set_m_serverName1() As String
        Get
            Return m_serverName1
        End Get
        Set(ByVal Value As String)
            m_serverName1 = Value
        End Set
    End Property
    Friend m_serverName2 As String
    Public Property set_m_serverName2() As String
        Get
            Return m_serverName2
        End Get
        Set(ByVal Value As String)
            m_serverName2 = Value
        End Set
    End Property

    Friend m_IISName1 As String
    Public Property set_m_IISName1() As String
        Get
            Return m_IISName1
        End Get
        Set(ByVal Value As String)
            m_IISName1 = Value
        End Set
    End Property

    Friend m_IISName2 As String
    Public Property set_m_IISName2() As String
        Get
            Return m_IISName2
        End Get
        Set(ByVal Value As String)
            m_IISName2 = Value
        End Set
    End Property

    ''' <summary>
    ''' Output file for the first proxy, passed to the compiler as given.
    ''' </summary>
    Friend m_dllName1 As String
    Public Property set_m_dllName1() As String
        Get
            Return m_dllName1
        End Get
        Set(ByVal Value As String)
            m_dllName1 = Value
        End Set
    End Property

    Friend m_dllName2 As String
    Public Property set_m_dllName2() As String
        Get
            Return m_dllName2
        End Get
        Set(ByVal Value As String)
            m_dllName2 = Value
        End Set
    End Property

    Friend m_asmxName1 As String
    Public Property set_m_asmxName1() As String
        Get
            Return m_asmxName1
        End Get
        Set(ByVal Value As String)
            m_asmxName1 = Value
        End Set
    End Property

    Friend m_asmxName2 As String
    Public Property set_m_asmxName2() As String
        Get
            Return m_asmxName2
        End Get
        Set(ByVal Value As String)
            m_asmxName2 = Value
        End Set
    End Property

    Friend m_ThreadId As String
    Public Property set_m_ThreadId() As String
        Get
            Return m_ThreadId
        End Get
        Set(ByVal Value As String)
            m_ThreadId = Value
        End Set
    End Property

    Public Event ProcessComplete_CreateWebReferences(ByVal e As String, ByVal ThreadId As String)
    ''' <summary>
    ''' An endpoint whose server name is empty is skipped entirely. When both are empty, the event
    ''' receives an empty string.
    ''' </summary>
    Public Sub ProcessCreateWebReferences()
        Dim mObjClass As New clsCommon
        Dim mServerName1 As String = Me.m_serverName1
        Dim miisnames1 As String = Me.m_IISName1
        Dim tmp_asmxName1 As String = Me.m_asmxName1
        Dim tmp_dllName1 As String = Me.m_dllName1
        Dim mServerName2 As String = Me.m_serverName2
        Dim miisnames2 As String = Me.m_IISName2
        Dim tmp_asmxName2 As String = Me.m_asmxName2
        Dim tmp_dllName2 As String = Me.m_dllName2
        Dim mThreadId As String = Me.m_ThreadId
        Dim tmp_serverName1, tmp_serverName2 As String
        ' When the name is empty, tmp_serverName1 is never assigned and stays Nothing.
        ' Len(Nothing) is 0, so the later length check skips this endpoint.
        If Len(mServerName1) > 0 Then
            If UCase(Left(mServerName1, 4)) <> "HTTP" Then
                tmp_serverName1 = "http://" & mServerName1
            Else
                tmp_serverName1 = mServerName1
            End If
        End If
        If Len(mServerName2) > 0 Then
            If UCase(Left(mServerName2, 4)) <> "HTTP" Then
                tmp_serverName2 = "http://" & mServerName2
            Else
                tmp_serverName2 = mServerName2
            End If
        End If

        Dim tmp_str As String
        Dim ts1 = tmp_serverName1
        Dim ts2 = tmp_serverName2

        tmp_str = ""

        Try
            ' Set inside the Try and never cleared by this class.
            ThreadIsLock(mThreadId) = True
            If Len(ts1) > 0 Then

                tmp_str = CreateWebReferences(ts1, miisnames1, tmp_asmxName1, tmp_dllName1)
            End If
            If Len(ts2) > 0 Then
                ' Results are joined with no separator, so two successes read as the success text
                ' twice in a row.
                tmp_str = tmp_str & CreateWebReferences(ts2, miisnames2, tmp_asmxName2, tmp_dllName2)
            End If
            RaiseEvent ProcessComplete_CreateWebReferences(tmp_str, mThreadId)

        Catch ex As Exception
            RaiseEvent ProcessComplete_CreateWebReferences(ex.ToString, mThreadId)
        End Try
    End Sub

    ''' <summary>
    ''' Follows the same WSDL-to-DLL steps as clsWebReferences.CreateWebReferences, except that a
    ''' compile failure also names the URL.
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
            nmspace = New CodeNamespace
            Dim unit1 As New CodeCompileUnit
            unit1.Namespaces.Add(nmspace)
            Dim warning As ServiceDescriptionImportWarnings = Importer.Import(nmspace, unit1)

            provider = CodeDomProvider.CreateProvider("CSharp")
            Parameters = New CompilerParameters
            Parameters.GenerateExecutable = False
            Parameters.OutputAssembly = Dllstr
            Parameters.ReferencedAssemblies.Add("System.dll")
            Parameters.ReferencedAssemblies.Add("System.Xml.dll")
            Parameters.ReferencedAssemblies.Add("System.Web.Services.dll")
            Parameters.ReferencedAssemblies.Add("System.Data.dll")

            results = provider.CompileAssemblyFromDom(Parameters, unit1)
            ' On compile errors, the result is the failure text followed directly by the URL, so
            ' the caller can tell which endpoint failed.
            If results.Errors.HasErrors Then
                '产生编译错误！
                errstr = "设置失败" & URL
            End If
        Catch ex As Exception
            '检验失败
            errstr = ex.Message
        End Try
        ' An exception at any step returns only its message, without the URL.
        CreateWebReferences = errstr
    End Function


End Class
