Imports System.IO
Imports System.Reflection

''' <summary>
''' Uploads and downloads images through service proxy assemblies that are loaded at run time by
''' file name. A caller sets the properties, calls one of the three public methods, and gets the
''' outcome from that method's completion event rather than from a return value or an exception.
''' </summary>
Public Class clsProcessUploadImageToService
    ''' <summary>
    ''' Path of the local source file that both upload methods open for reading. The property below
    ''' both gets and sets it, despite the set_ prefix.
    ''' </summary>
    Private m_FileName As String
    Public Property set_m_FileName() As String
        Get
            Return m_FileName
        End Get
        Set(ByVal Value As String)
            m_FileName = Value
        End Set
    End Property
    Private m_HttpPathSubDirectory As String
    Public Property set_m_HttpPathSubDirectory() As String
        Get
            Return m_HttpPathSubDirectory
        End Get
        Set(ByVal Value As String)
            m_HttpPathSubDirectory = Value
        End Set
    End Property

    Private m_CustomerDirectory As String

    Public Property set_m_CustomerDirectory() As String
        Get
            Return m_CustomerDirectory
        End Get
        Set(ByVal Value As String)
            m_CustomerDirectory = Value
        End Set
    End Property
    ''' <summary>
    ''' Base name for the uploaded file. UploadImageToLocation adds the source file's extension only
    ''' to a local copy, so the stored value stays unchanged and a repeated call does not add the
    ''' extension twice.
    ''' </summary>
    Private m_destFileName As String
    Public Property set_m_destFileName() As String
        Get
            Return m_destFileName
        End Get
        Set(ByVal Value As String)
            m_destFileName = Value
        End Set
    End Property
    ''' <summary>
    ''' Kept as text. Each method turns it into an Integer with Val, so "12" gives 12 and a
    ''' non-numeric value gives 0. That number tags the completion event and indexes ThreadMsg.
    ''' </summary>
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
    ''' Row key. DownloadRemoteImage sends it to SendImageFiles to pick the image, and
    ''' UploadImageToWeb later marks the row with this seqid as uploaded.
    ''' </summary>
    Private m_imageTableId As String
    Public Property set_m_imagetableid() As String
        Get
            Return m_imageTableId
        End Get
        Set(ByVal Value As String)
            m_imageTableId = Value
        End Set
    End Property

    ''' <summary>
    ''' Local root folder for DownloadRemoteImage; that method adds a trailing separator when one is
    ''' missing.
    ''' </summary>
    Private m_Directory As String
    Public Property set_m_Directory() As String
        Get
            Return m_Directory
        End Get
        Set(ByVal Value As String)
            m_Directory = Value
        End Set
    End Property

    Private m_subDirectory As String
    Public Property set_m_subDirectory() As String
        Get
            Return m_subDirectory
        End Get
        Set(ByVal Value As String)
            m_subDirectory = Value
        End Set
    End Property

    ''' <summary>
    ''' File name the downloaded image is saved under, used exactly as given with no extension
    ''' added. Both DownloadRemoteImage and UploadImageToWeb also show it in the ThreadMsg progress
    ''' text.
    ''' </summary>
    Private m_picName As String
    Public Property set_m_picname() As String
        Get
            Return m_picName
        End Get
        Set(ByVal Value As String)
            m_picName = Value
        End Set
    End Property

    ''' <summary>
    ''' Chooses the save format in DownloadRemoteImage and must include the leading dot, such as
    ''' ".png". UploadImageToWeb passes it to the web service unchanged.
    ''' </summary>
    Private m_extensionType As String
    Public Property set_m_extensionType() As String
        Get
            Return m_extensionType
        End Get
        Set(ByVal Value As String)
            m_extensionType = Value
        End Set
    End Property

    ''' <summary>
    ''' Used only by UploadImageToWeb, as the last argument to the web service.
    ''' </summary>
    Private m_GenMiniGraph As Boolean
    Public Property set_m_GenMiniGraph() As Boolean
        Get
            Return m_GenMiniGraph
        End Get
        Set(ByVal Value As Boolean)
            m_GenMiniGraph = Value
        End Set
    End Property


    ''' <summary>
    ''' Raised once per call of UploadImageToLocation, carrying the service reply or the exception
    ''' text together with the numeric thread id.
    ''' </summary>
    Public Event ProcessComplete_UploadImageToLocation(ByVal e As String, ByVal threadid As Integer)
    ''' <summary>
    ''' Sends the source file's bytes to AcceptImageFiles on the ProcessData type loaded from
    ''' processservice.dll.
    ''' </summary>
    Public Sub UploadImageToLocation()
        Dim lThreadId As Integer
        Dim m_mUserId As String
        Dim m_sPassword As String
        Dim m_sFileName As String
        ' These locals shadow the fields of the same names, so the fields are read through Me and
        ' changes to the locals, such as the extension append, never write back.
        Dim m_HttpPathSubDirectory As String
        Dim m_CustomerDirectory As String
        Dim m_destFileName As String

        lThreadId = Val(Me.m_ThreadId)
        m_mUserId = pub_UserName
        m_sPassword = pub_Password
        m_sFileName = Me.m_FileName
        m_HttpPathSubDirectory = Me.m_HttpPathSubDirectory
        m_CustomerDirectory = Me.m_CustomerDirectory
        m_destFileName = Me.m_destFileName

        Try
            Dim a_fs As FileStream
            Dim a_b() As Byte
            Dim a_file As String
            Dim fileExtension As String

            ' FileShare.Read lets other readers keep the file open meanwhile. A missing file
            ' throws here and ends in the Catch.
            a_fs = File.Open(m_sFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
            ' For a source "C:\pics\a.JPG" and a destination name "item7", the extension is ".JPG"
            ' and the name sent becomes "item7.JPG". A source with no extension adds nothing.
            fileExtension = System.IO.Path.GetExtension(m_sFileName)
            m_destFileName = m_destFileName & fileExtension

            ' ReDim takes the upper bound, hence Length - 1. An empty file gives a zero-length
            ' array, so the service receives no bytes.
            ReDim a_b(a_fs.Length - 1)
            a_fs.Read(a_b, 0, a_b.Length)

            a_fs.Close()
            ' pub_DllPath is joined directly to the file name, so it must already end with a
            ' separator.
            a_file = pub_DllPath & "processservice.dll"
            Dim dll As Assembly = Assembly.LoadFrom(a_file)
            ' GetType with a bare name finds the type only when it sits outside any namespace.
            ' When it returns Nothing, CreateInstance throws and the Catch reports the failure.
            Dim svcType As Type = dll.GetType("ProcessData")
            Dim objc As Object = Activator.CreateInstance(svcType)
            Dim lm As MethodInfo = svcType.GetMethod("AcceptImageFiles")
            Dim lobjc_args() As Object

            ' Invoke binds arguments by position, so these seven must stay in the order of the
            ' AcceptImageFiles parameter list.
            lobjc_args = New Object() {m_mUserId, m_sPassword, a_b, m_HttpPathSubDirectory, m_CustomerDirectory, m_destFileName, fileExtension}

            Dim a_StR As String
            a_StR = lm.Invoke(objc, lobjc_args)
            ' Only an exact reply of OK, in any case, gets ":" and the sent name appended, for
            ' example "OK:item7.JPG". Any other reply reaches the event as returned.
            If UCase(a_StR) = "OK" Then
                a_StR = a_StR & ":" & m_destFileName
            End If
            RaiseEvent ProcessComplete_UploadImageToLocation(a_StR, lThreadId)
        Catch ex As Exception
            ' Every failure, from opening the file through the invoke, is reported through the
            ' same event with the full exception text instead of being rethrown.
            RaiseEvent ProcessComplete_UploadImageToLocation(ex.ToString, lThreadId)
        End Try

    End Sub

    Public Event ProcessComplete_DownloadRemoteImage(ByVal e As String, ByVal threadid As Integer)
    ''' <summary>
    ''' Fetches an image's bytes from SendImageFiles by table id and saves them under the local
    ''' directory, in the format named by the extension property.
    ''' </summary>
    Public Sub DownloadRemoteImage()
        Dim lThreadId As Integer
        Dim m_mUserId As String
        Dim m_sPassword As String
        Dim imageTableId As String
        Dim pImagedirectory As String
        Dim imageSubDirectory As String
        Dim PicName As String
        Dim pImageExtension As String

        lThreadId = Val(Me.m_ThreadId)
        m_mUserId = pub_UserName
        m_sPassword = pub_Password
        imageTableId = Me.m_imageTableId
        pImagedirectory = Me.m_Directory
        imageSubDirectory = Me.m_subDirectory
        PicName = Me.m_picName
        pImageExtension = Me.m_extensionType

        ' Guarantees the joined path below. For m_Directory "D:\img" and m_subDirectory "shop",
        ' the result is "D:\img\shop\".
        If Right(pImagedirectory, 1) <> Path.DirectorySeparatorChar Then
            pImagedirectory = pImagedirectory & Path.DirectorySeparatorChar
        End If
        Dim localSubDir As String = ""
        localSubDir = pImagedirectory & imageSubDirectory
        ' The trailing separator matters for the next step. GetDirectoryName("D:\img\shop\")
        ' returns "D:\img\shop", while without the separator it would return "D:\img" and drop the
        ' last folder.
        If Right(localSubDir, 1) <> Path.DirectorySeparatorChar Then
            localSubDir = localSubDir & Path.DirectorySeparatorChar
        End If

        Dim resultMsg As String = ""
        Try
            ' CreateDirectory also creates any missing parent folders, so only the full path needs
            ' checking.
            If Not Directory.Exists(Path.GetDirectoryName(localSubDir)) Then
                Directory.CreateDirectory(Path.GetDirectoryName(localSubDir))
            End If
            ' Progress text for this thread slot, keyed by the same number that the event carries.
            ThreadMsg(lThreadId) = "正在将图片:" & Me.m_picName & "传回本机"
            Dim a_file As String = pub_DllPath & "processservice.dll"
            Dim dll As Assembly = Assembly.LoadFrom(a_file)
            Dim svcType As Type = dll.GetType("ProcessData")
            Dim objc As Object = Activator.CreateInstance(svcType)
            Dim lm As MethodInfo = svcType.GetMethod("SendImageFiles")

            Dim lobjc_args() As Object
            lobjc_args = New Object() {m_mUserId, m_sPassword, imageTableId}
            Dim abyte() As Byte
            ' Invoke returns Object, and this assignment relies on it being a Byte array. Any
            ' other result throws and is reported by the Catch.
            abyte = lm.Invoke(objc, lobjc_args)

            'Convert byte array to image for saving to file system  
            Dim ms As New System.IO.MemoryStream(abyte)

            'Note: This line fails for invalid formats  
            Dim img As Bitmap = Image.FromStream(ms)

            ' UCase makes the match case-insensitive, so ".jpg" and ".Jpg" both save as JPEG,
            ' while values without the dot or like ".JPEG" fall to Case Else. The format comes
            ' from this property, not from PicName.
            Select Case UCase(pImageExtension)
                Case ".JPG"
                    img.Save(localSubDir & PicName, System.Drawing.Imaging.ImageFormat.Jpeg)
                Case ".GIF"
                    img.Save(localSubDir & PicName, System.Drawing.Imaging.ImageFormat.Gif)
                Case ".BMP"
                    img.Save(localSubDir & PicName, System.Drawing.Imaging.ImageFormat.Bmp)
                Case ".PNG"
                    img.Save(localSubDir & PicName, System.Drawing.Imaging.ImageFormat.Png)
                Case ".ICO"
                    img.Save(localSubDir & PicName, System.Drawing.Imaging.ImageFormat.Icon)
                ' Nothing is written in this case, and the message set here is what the event
                ' reports instead of OK.
                Case Else
                    resultMsg = "上传失败，无法识别的文件格式！"
            End Select

            ' The image is disposed before its stream because an Image loaded with FromStream
            ' needs that stream open for its whole lifetime.
            img.Dispose()
            ms.Dispose()

            ' An empty message means one of the save branches ran, so the event reports OK.
            If Len(resultMsg) = 0 Then
                resultMsg = "OK"
            End If
            RaiseEvent ProcessComplete_DownloadRemoteImage(resultMsg, lThreadId)

        Catch ex As Exception
            RaiseEvent ProcessComplete_DownloadRemoteImage(ex.ToString, lThreadId)
        End Try

    End Sub

    Public Event ProcessComplete_UploadImageToWeb(ByVal e As String, ByVal threadid As Integer)
    ''' <summary>
    ''' Uploads the source file to AcceptImageFiles on the webjxc_service type from
    ''' webjxc_service.dll. On success it flags the image row as uploaded before raising its event.
    ''' </summary>
    Public Sub UploadImageToWeb()
        Dim lThreadId As Integer
        Dim m_mUserId As String
        Dim m_sPassword As String
        Dim m_sFileName As String
        Dim m_HttpPathSubDirectory As String
        Dim m_CustomerDirectory As String
        Dim m_destFileName As String
        Dim m_extensionType As String
        Dim m_GenMiniGraph As Boolean
        Dim lImageTableId As String

        lThreadId = Val(Me.m_ThreadId)
        m_mUserId = pub_UserName
        m_sPassword = pub_Password
        m_sFileName = Me.m_FileName
        m_HttpPathSubDirectory = Me.m_HttpPathSubDirectory
        m_CustomerDirectory = Me.m_CustomerDirectory
        m_destFileName = Me.m_destFileName
        m_extensionType = Me.m_extensionType
        m_GenMiniGraph = Me.m_GenMiniGraph
        lImageTableId = Me.m_imageTableId

        Try
            ' The picture name is used here only for progress text; the file actually read is
            ' m_FileName.
            ThreadMsg(lThreadId) = "正在将图片:" & Me.m_picName & "上传到网站"
            Dim _fs As FileStream
            Dim _b() As Byte
            Dim _file As String

            _fs = File.Open(m_sFileName, FileMode.Open, FileAccess.Read, FileShare.Read)
            ' Sized by upper bound as in UploadImageToLocation, so an empty file sends an empty
            ' array.
            ReDim _b(_fs.Length - 1)
            _fs.Read(_b, 0, _b.Length)

            _fs.Close()
            _file = pub_DllPath & "webjxc_service.dll"
            Dim dll As Assembly = Assembly.LoadFrom(_file)
            Dim svcType As Type = dll.GetType("webjxc_service")
            Dim objc As Object = Activator.CreateInstance(svcType)
            Dim lm As MethodInfo = svcType.GetMethod("AcceptImageFiles")
            Dim lobjc_args() As Object

            ' Unlike the processservice call, this one passes no password, sends the name
            ' unchanged, and takes the extension from m_extensionType rather than from the source
            ' file.
            lobjc_args = New Object() {m_mUserId, _b, m_HttpPathSubDirectory, m_CustomerDirectory, m_destFileName, m_extensionType, m_GenMiniGraph}

            Dim StR As String
            StR = lm.Invoke(objc, lobjc_args)

            ' Only the first two characters are checked, case-insensitively, so replies such as
            ' "ok" or "OK:..." count as success.
            If UCase(Left(StR, 2)) = "OK" Then
                ' Runs before the event is raised, so a handler sees the row update already
                ' attempted. Its outcome never changes StR.
                ReSetImageInfoIsUpload(m_mUserId, m_sPassword, lImageTableId, lThreadId)
            End If

            RaiseEvent ProcessComplete_UploadImageToWeb(StR, lThreadId)
        Catch ex As Exception
            RaiseEvent ProcessComplete_UploadImageToWeb(ex.ToString, lThreadId)
        End Try

    End Sub

    ''' <summary>
    ''' Sets isupload to "1" in UploadImageInfo for the row whose seqid equals ImageTableID, through
    ''' UpdateTableValueById in updateservice.dll. The caller's Integer thread id arrives here
    ''' converted to String.
    ''' </summary>
    Private Sub ReSetImageInfoIsUpload(ByVal mUserId As String, ByVal mPassword As String, ByVal ImageTableID As String, ByVal ThreadId As String)
        Dim j As Integer = 0
        Dim slabel As String
        Dim sinfo As String

        ThreadMsg(ThreadId) = "标识图片已提交处理,请稍候........."
        Dim tablename As String
        Dim idName As String
        Dim item As String
        Dim item_value As String
        Dim returnvalue As String

        tablename = "UploadImageInfo"

        idName = "seqid"            'ID字段
        item = ImageTableID
        slabel = "isupload"    '更新的字段信息  
        sinfo = "1"             '更新的信息
        returnvalue = ""

        ' Exceptions are caught and dropped here, so a failed update is not reported and
        ' UploadImageToWeb still raises its event with the upload reply.
        Try
            Dim a_file As String = pub_DllPath & "updateservice.dll"
            Dim dll As Assembly = Assembly.LoadFrom(a_file)
            Dim svcType As Type = dll.GetType("UpdateData")
            Dim objc As Object = Activator.CreateInstance(svcType)
            Dim lm As MethodInfo = svcType.GetMethod("UpdateTableValueById")

            Dim lobjc_args() As Object
            ' Positional arguments, in order: credentials, table, key column, key value, column to
            ' change, and new value.
            lobjc_args = New Object() {mUserId, mPassword, tablename, idName, item, slabel, sinfo}
            returnvalue = lm.Invoke(objc, lobjc_args)
        Catch ex As Exception

        End Try

    End Sub

End Class
