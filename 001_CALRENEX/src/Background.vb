''' <summary>
''' Connects a background worker to a Windows Forms client. Controller runs the worker's Start on a
''' new thread and passes each worker callback to the client form's UI thread through BeginInvoke or
''' Invoke. The UI side steers the worker only through two flags, which the worker polls: Cancel
''' clears Running and StartDownload sets DoDownload. SetPercent only stores a value that Percent
''' returns. Completed clears Running before the client hears of it, so the client may start another
''' run from its handler.
''' </summary>
Public Module Background
    Public Interface IClient
        Sub Start(ByVal Controller As CALRENEX.Background.Controller)
        Sub NewVersion(ByVal Ver As String)
        Sub FileDownloaded()
        Sub Display(ByVal Text As String)
        Sub Failed(ByVal e As Exception)
        Sub Completed(ByVal Cancelled As Boolean)
    End Interface

    Public Interface IWorker
        Sub Initialize(ByVal Controller As CALRENEX.Background.IController)
        Sub Start()
    End Interface

    Public Interface IController
        ReadOnly Property Running() As Boolean
        ReadOnly Property DoDownload() As Boolean

        Sub NewVersion(ByVal Ver As String)
        Sub FileDownloaded()
        Sub Display(ByVal Text As String)
        Sub SetPercent(ByVal Percent As Integer)
        Sub Failed(ByVal e As Exception)
        Sub Completed(ByVal Cancelled As Boolean)
    End Interface

    Public Class Controller
        Implements IController

        Private Delegate Sub NewVersionDelegate(ByVal Ver As String)
        Private Delegate Sub FileDownloadedDelegate()
        Private Delegate Sub DisplayDelegate(ByVal Text As String)
        Private Delegate Sub FailedDelegate(ByVal e As Exception)
        Private Delegate Sub CompletedDelegate(ByVal Cancelled As Boolean)

        Private mWorker As IWorker
        ''' <summary>
        ''' Stored as Form, so the IClient given to New must also be a Form. Every call to the
        ''' client goes through this form's Invoke or BeginInvoke.
        ''' </summary>
        Private mClient As Form
        Private mRunning As Boolean
        Private mPercent As Integer
        Private mStartDownload As Boolean

        ' ========================================
        Public Sub New(ByVal Client As IClient)
            mClient = Client
        End Sub


        Public Sub Start(Optional ByVal Worker As IWorker = Nothing)
            ' Only one run at a time is allowed. Running is cleared only by Cancel or Completed.
            If mRunning Then
                Throw New Exception("Background process already running")
            End If
            ' Without an argument, the worker from the previous Start is reused.
            If Worker IsNot Nothing Then mWorker = Worker
            If mWorker Is Nothing Then Throw New ArgumentNullException("Worker")
            mRunning = True
            ' Initialize runs before the thread starts, so the worker already holds the controller
            ' when its Start runs.
            mWorker.Initialize(Me)
            Dim WorkerThread As New Threading.Thread(AddressOf mWorker.Start)
            WorkerThread.Start()

            ' Called on the caller's thread after the worker thread has started, so worker
            ' callbacks may already be queued on the form.
            CType(mClient, IClient).Start(Me)
        End Sub


        Public Sub Cancel()
            mRunning = False
        End Sub


        Public Sub StartDownload()
            mStartDownload = True
        End Sub


        Public ReadOnly Property Percent() As Integer
            Get
                Return mPercent
            End Get
        End Property


        Private Sub NewVersion(ByVal Ver As String) _
        Implements IController.NewVersion
            ' BeginInvoke queues the call on the form's thread and returns at once, so the worker
            ' keeps running.
            mClient.BeginInvoke(New NewVersionDelegate(AddressOf CType(mClient, IClient).NewVersion), New Object() {Ver})
        End Sub


        Private Sub FileDownloaded() _
        Implements IController.FileDownloaded
            mClient.BeginInvoke(New FileDownloadedDelegate(AddressOf CType(mClient, IClient).FileDownloaded))
        End Sub


        Private Sub Display(ByVal Text As String) _
        Implements IController.Display
            mClient.BeginInvoke(New DisplayDelegate(AddressOf CType(mClient, IClient).Display), New Object() {Text})
        End Sub


        Private Sub Failed(ByVal e As Exception) _
        Implements IController.Failed
            ' Invoke blocks the worker thread until the client's Failed handler has returned.
            mClient.Invoke(New FailedDelegate(AddressOf CType(mClient, IClient).Failed), New Object() {e})
        End Sub


        Private Sub SetPercent(ByVal Percent As Integer) _
        Implements IController.SetPercent
            mPercent = Percent
        End Sub


        Private Sub Completed(ByVal Cancelled As Boolean) _
        Implements IController.Completed
            mRunning = False
            ' Invoke makes the worker wait until the client has processed completion.
            mClient.Invoke(New CompletedDelegate(AddressOf CType(mClient, IClient).Completed), New Object() {Cancelled})
        End Sub


        Private ReadOnly Property Running() As Boolean _
        Implements IController.Running
            Get
                Return mRunning
            End Get
        End Property


        Private ReadOnly Property DoDownload() As Boolean _
        Implements IController.DoDownload
            Get
                Return mStartDownload
            End Get
        End Property
    End Class
End Module
