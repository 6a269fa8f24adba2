Imports System.Net

''' <summary>
''' Runs on a worker thread started by Background.Controller. Start checks the settings, fetches the
''' offered version, waits for the client's go-ahead, streams the update into a .tmp file and
''' renames it to CALRENEXupdate.exe only when the copy finished.
''' </summary>
Class AutoUpdater
    Implements Background.IWorker

    ' ========================================
    Private m_VerInfoURL As String
    Private m_UpdaterURL As String
    Private m_DownloadPath As String
    ''' <summary>
    ''' Version text fetched by Start. It stays empty until then, or when the fetch yields nothing,
    ''' and NewVersionAvailable reads empty as no update.
    ''' </summary>
    Private m_AvailableVer As String
    ''' <summary>
    ''' True only after DownloadUpdate read the whole response without a cancel or an exception.
    ''' </summary>
    Private m_Downloaded As Boolean
    Private m_DownloadFailed As Boolean
    ''' <summary>
    ''' Set by Initialize. Start calls it without a null check, so Initialize must run first.
    ''' </summary>
    Private m_Controller As Background.IController
    ' ========================================
    Public Sub New( _
        Optional ByVal VerURL As String = "", _
        Optional ByVal UpdaterURL As String = "", _
        Optional ByVal DownloadPath As String = "")

        ' The constructor stores DownloadPath as given, without the trailing backslash that the
        ' DownloadPath property adds.
        m_VerInfoURL = VerURL
        m_UpdaterURL = UpdaterURL
        m_DownloadPath = DownloadPath

        m_AvailableVer = ""
        m_Downloaded = False
        m_DownloadFailed = False
        m_Controller = Nothing
    End Sub

    Public Property VerInfoURL() As String
        Get
            Return m_VerInfoURL
        End Get
        Set(ByVal Value As String)
            m_VerInfoURL = Value
        End Set
    End Property

    Public Property UpdaterURL() As String
        Get
            Return m_UpdaterURL
        End Get
        Set(ByVal Value As String)
            m_UpdaterURL = Value
        End Set
    End Property

    Public Property DownloadPath() As String
        Get
            Return m_DownloadPath
        End Get
        Set(ByVal Value As String)
            m_DownloadPath = Value
            ' File names are appended directly to this path, so "C:\Temp" becomes "C:\Temp\". An
            ' empty value becomes "\", so Start's empty-path check only catches a path that was
            ' never set or came through the constructor.
            If Right(m_DownloadPath, 1) <> "\" Then _
                m_DownloadPath = m_DownloadPath & "\"
        End Set
    End Property

    ReadOnly Property NewVersionAvailable() As Boolean
        Get
            If m_AvailableVer <> "" Then
                Return Utils.NewerVersion(m_AvailableVer)
            Else
                Return False
            End If
        End Get
    End Property

    ReadOnly Property NewVersionDownloaded() As Boolean
        Get
            Return m_Downloaded
        End Get
    End Property

    ReadOnly Property VersionUnavailable() As Boolean
        Get
            Return m_DownloadFailed
        End Get
    End Property

    Public Sub Initialize(ByVal Controller As Background.IController) _
    Implements Background.IWorker.Initialize

        m_Controller = Controller
    End Sub

    Public Sub Start() Implements Background.IWorker.Start
        ' Each missing setting is reported through Failed, which blocks until the client has
        ' handled it. Start then returns without calling Completed.
        If Me.m_VerInfoURL = "" Then
            m_Controller.Failed(New ApplicationException("VerInfoURL is missing"))
            Exit Sub
        End If

        If Me.m_UpdaterURL = "" Then
            m_Controller.Failed(New ApplicationException("UpdaterURL is missing"))
            Exit Sub
        End If

        If Me.m_DownloadPath = "" Then
            m_Controller.Failed(New ApplicationException("DownloadPath is missing"))
            Exit Sub
        End If


        ' An empty result is treated as no version available and ends the run as not cancelled.
        m_AvailableVer = Utils.DownloadFile(Me.m_VerInfoURL, 5)

        m_Controller.NewVersion(m_AvailableVer)
        If m_AvailableVer = "" Then
            m_Controller.Completed(False)
            Exit Sub
        End If

        ' Polls until the client calls StartDownload or Cancel. Sleep(0) only gives up the rest of
        ' the time slice.
        Do While m_Controller.Running And Not m_Controller.DoDownload
            Threading.Thread.Sleep(0)
        Loop
        If m_Controller.DoDownload Then
            ' A timeout of -1 lets the request wait for a response indefinitely.
            m_Downloaded = DownloadUpdate(-1)
        End If

        If m_Downloaded Then
            ' Deleting a missing file does not throw. The old exe is removed first because
            ' File.Move fails when the target exists.
            IO.File.Delete(m_DownloadPath + "CALRENEXupdate.exe")
            IO.File.Move(m_DownloadPath + "CALRENEXupdate.tmp", m_DownloadPath + "CALRENEXupdate.exe")
            m_Controller.FileDownloaded()
        Else
            IO.File.Delete(m_DownloadPath + "CALRENEXupdate.tmp")
        End If

        ' Cancelled is True when Cancel cleared Running before this point, including a cancel that
        ' interrupted the download.
        m_Controller.Completed(Not m_Controller.Running)
    End Sub


    ''' <summary>
    ''' Returns True only when the response was read to its end. A cancel seen between chunks, or
    ''' any exception, returns False and leaves a partial .tmp that Start deletes.
    ''' </summary>
    Private Function DownloadUpdate(Optional ByVal TimeoutSeconds As Integer = 5) As Boolean
        Dim buffer(1024) As Byte
        Dim bytesTransferred As Integer
        Dim Success As Boolean = True
        Dim req As WebRequest
        Dim resp As WebResponse = Nothing
        Dim instream As IO.Stream
        Dim DownloadedFile As IO.FileStream = Nothing

        Try
            req = WebRequest.Create(m_UpdaterURL)
            If TimeoutSeconds < 0 Then
                ' wait indefinetely for response
                req.Timeout = -1
            Else
                ' Seconds become milliseconds, so 5 becomes 5000.
                req.Timeout = TimeoutSeconds * 1000
            End If

            resp = req.GetResponse()
            instream = resp.GetResponseStream
            DownloadedFile = New IO.FileStream( _
                m_DownloadPath + "CALRENEXupdate.tmp", _
                IO.FileMode.Create, IO.FileAccess.Write)

            ' Copies the response in chunks of up to 1024 bytes until Read returns 0. Running is
            ' checked before each write, so Cancel stops the transfer mid-stream.
            bytesTransferred = instream.Read(buffer, 0, 1024)
            Do While bytesTransferred > 0
                If Not m_Controller Is Nothing Then
                    If Not m_Controller.Running Then
                        Success = False
                        Exit Do
                    End If
                End If
                DownloadedFile.Write(buffer, 0, bytesTransferred)
                bytesTransferred = instream.Read(buffer, 0, 1024)
            Loop
            DownloadedFile.Flush()
            DownloadedFile.Close()
            If Not resp Is Nothing Then
                resp.Close()
            End If

        Catch
            ' Closing the file here releases it so that Start can delete the .tmp afterwards.
            Success = False
            If Not DownloadedFile Is Nothing Then
                DownloadedFile.Close()
            End If
            If Not resp Is Nothing Then
                resp.Close()
            End If
        End Try

        Return Success
    End Function
End Class
