' Client proxies for a SOAP update-check service. Two classes with the same name sit in separate
' namespaces, each taking its endpoint from its own application setting, and the second adds an
' extended check that also sends a program year. A synchronous call goes through Invoke and
' returns the reply string directly. An asynchronous call goes through InvokeAsync, whose
' completion callback wraps the outcome in an event-args object and raises a completion event.
' Each proxy also tracks whether a caller chose default credentials, so that moving from a local
' endpoint to a remote one can drop credentials that were switched on only because the endpoint
' was local.
Imports System.ComponentModel
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization

Namespace localhost
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Web.Services.WebServiceBindingAttribute(Name:="SPCUpdSvcSoap", [Namespace]:="http://tempuri.org/")>  _
  Public Class SPCUpdSvc
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Built on the first asynchronous call and reused for every later one.
    ''' </summary>
    Private UpdateCheckOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' True once a caller, or the constructor for a non-local endpoint, has settled the
    ''' credentials. While it is false, the Url setter may turn default credentials off.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
      MyBase.New
      Me.Url = My.MySettings.Default.SPC2012_localhost_SPCUpdSvc
      If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
        ' Going through the shadowed property marks the choice as explicit, so the next line
        ' clears that mark. The credentials then count as automatic, and the Url setter may drop
        ' them later.
        Me.UseDefaultCredentials = true
        Me.useDefaultCredentialsSetExplicitly = false
      Else
        ' A non-local starting endpoint counts as an explicit choice, so later URL changes never
        ' alter the credentials.
        Me.useDefaultCredentialsSetExplicitly = true
      End If
    End Sub
    
    Public Shadows Property Url() As String
      Get
        Return MyBase.Url
      End Get
      Set
        ' Credentials are cleared only when all three conditions hold: the current URL is local,
        ' nobody set credentials explicitly, and the new URL is not local. Moving between two
        ' local URLs keeps them.
        If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                    AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                    AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
          MyBase.UseDefaultCredentials = false
        End If
        MyBase.Url = value
      End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
      Get
        Return MyBase.UseDefaultCredentials
      End Get
      Set
        MyBase.UseDefaultCredentials = value
        ' Any assignment, even of false, counts as explicit and stops the Url setter from changing
        ' credentials afterwards.
        Me.useDefaultCredentialsSetExplicitly = true
      End Set
    End Property
    
    Public Event UpdateCheckCompleted As UpdateCheckCompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateCheck", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateCheck(ByVal InstanceId As String, ByVal Version As String, ByVal OS As String, ByVal ScreenX As Short, ByVal ScreenY As Short, ByVal GuiX As Short, ByVal GuiY As Short) As String
      ' Blocks until the reply arrives. The seven arguments are sent in this order, and element 0
      ' of the returned array is the reply, cast to String.
      Dim results() As Object = Me.Invoke("UpdateCheck", New Object() {InstanceId, Version, OS, ScreenX, ScreenY, GuiX, GuiY})
      Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateCheckAsync(ByVal InstanceId As String, ByVal Version As String, ByVal OS As String, ByVal ScreenX As Short, ByVal ScreenY As Short, ByVal GuiX As Short, ByVal GuiY As Short)
      ' Passes Nothing as user state, so the UserState seen in the completion event is Nothing.
      Me.UpdateCheckAsync(InstanceId, Version, OS, ScreenX, ScreenY, GuiX, GuiY, Nothing)
    End Sub
    
    Public Overloads Sub UpdateCheckAsync(ByVal InstanceId As String, ByVal Version As String, ByVal OS As String, ByVal ScreenX As Short, ByVal ScreenY As Short, ByVal GuiX As Short, ByVal GuiY As Short, ByVal userState As Object)
      If (Me.UpdateCheckOperationCompleted Is Nothing) Then
        Me.UpdateCheckOperationCompleted = AddressOf Me.OnUpdateCheckOperationCompleted
      End If
      ' Returns at once. The callback runs when the call ends, and userState is handed back in the
      ' completion event args.
      Me.InvokeAsync("UpdateCheck", New Object() {InstanceId, Version, OS, ScreenX, ScreenY, GuiX, GuiY}, Me.UpdateCheckOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateCheckOperationCompleted(ByVal arg As Object)
      ' The event's hidden backing field is Nothing when no handler is attached. In that case the
      ' outcome, including any error, is dropped.
      If (Not (Me.UpdateCheckCompletedEvent) Is Nothing) Then
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
        RaiseEvent UpdateCheckCompleted(Me, New UpdateCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
      End If
    End Sub
    
    ''' <summary>
    ''' Forwards to the base class, which cancels the pending call that was started with the same
    ''' userState.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
      MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Counts a URL as local only when its host is localhost (compared ignoring case) and its port
    ''' is 1024 or higher. Port 8080 on localhost qualifies; localhost on the default HTTP port 80
    ''' does not.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
      If ((url Is Nothing)  _
                  OrElse (url Is String.Empty)) Then
        Return false
      End If
      ' A string that is not an absolute URI makes this constructor throw UriFormatException,
      ' which then surfaces from the Url setter or from the proxy's constructor.
      Dim wsUri As System.Uri = New System.Uri(url)
      If ((wsUri.Port >= 1024)  _
                  AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
        Return true
      End If
      Return false
    End Function
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Public Class UpdateCheckCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Raw reply array from the call; only element 0 is ever read.
    ''' </summary>
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
      Get
        ' Throws instead of returning when the call failed or was cancelled. Check Error and
        ' Cancelled first to avoid the exception.
        Me.RaiseExceptionIfNecessary
        Return CType(Me.results(0),String)
      End Get
    End Property
  End Class
End Namespace

Namespace spc_beldera
  
  ''' <summary>
  ''' Same proxy as the one above, but bound to a different setting and carrying an extra
  ''' UpdateCheckExt operation with its own callback and completion event.
  ''' </summary>
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code"),  _
   System.Web.Services.WebServiceBindingAttribute(Name:="SPCUpdSvcSoap", [Namespace]:="http://tempuri.org/")>  _
  Public Class SPCUpdSvc
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    Private UpdateCheckOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' A separate callback, so that UpdateCheckExt completions raise UpdateCheckExtCompleted rather
    ''' than UpdateCheckCompleted.
    ''' </summary>
    Private UpdateCheckExtOperationCompleted As System.Threading.SendOrPostCallback
    
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    Public Sub New()
      MyBase.New
      ' Credential handling after this line matches the first proxy: only a local endpoint gets
      ' automatic default credentials.
      Me.Url = My.MySettings.Default.SPC2012_com_spc_beldera_www_SPCUpdSvc
      If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
        Me.UseDefaultCredentials = true
        Me.useDefaultCredentialsSetExplicitly = false
      Else
        Me.useDefaultCredentialsSetExplicitly = true
      End If
    End Sub
    
    Public Shadows Property Url() As String
      Get
        Return MyBase.Url
      End Get
      Set
        ' The same three-way test as the first proxy's setter: drop automatic credentials only
        ' when leaving a local URL for a non-local one.
        If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                    AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                    AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
          MyBase.UseDefaultCredentials = false
        End If
        MyBase.Url = value
      End Set
    End Property
    
    Public Shadows Property UseDefaultCredentials() As Boolean
      Get
        Return MyBase.UseDefaultCredentials
      End Get
      Set
        MyBase.UseDefaultCredentials = value
        Me.useDefaultCredentialsSetExplicitly = true
      End Set
    End Property
    
    Public Event UpdateCheckCompleted As UpdateCheckCompletedEventHandler
    
    Public Event UpdateCheckExtCompleted As UpdateCheckExtCompletedEventHandler
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateCheck", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateCheck(ByVal InstanceId As String, ByVal Version As String, ByVal OS As String, ByVal ScreenX As Short, ByVal ScreenY As Short, ByVal GuiX As Short, ByVal GuiY As Short) As String
      Dim results() As Object = Me.Invoke("UpdateCheck", New Object() {InstanceId, Version, OS, ScreenX, ScreenY, GuiX, GuiY})
      Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateCheckAsync(ByVal InstanceId As String, ByVal Version As String, ByVal OS As String, ByVal ScreenX As Short, ByVal ScreenY As Short, ByVal GuiX As Short, ByVal GuiY As Short)
      Me.UpdateCheckAsync(InstanceId, Version, OS, ScreenX, ScreenY, GuiX, GuiY, Nothing)
    End Sub
    
    Public Overloads Sub UpdateCheckAsync(ByVal InstanceId As String, ByVal Version As String, ByVal OS As String, ByVal ScreenX As Short, ByVal ScreenY As Short, ByVal GuiX As Short, ByVal GuiY As Short, ByVal userState As Object)
      If (Me.UpdateCheckOperationCompleted Is Nothing) Then
        Me.UpdateCheckOperationCompleted = AddressOf Me.OnUpdateCheckOperationCompleted
      End If
      Me.InvokeAsync("UpdateCheck", New Object() {InstanceId, Version, OS, ScreenX, ScreenY, GuiX, GuiY}, Me.UpdateCheckOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateCheckOperationCompleted(ByVal arg As Object)
      If (Not (Me.UpdateCheckCompletedEvent) Is Nothing) Then
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
        RaiseEvent UpdateCheckCompleted(Me, New UpdateCheckCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
      End If
    End Sub
    
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://tempuri.org/UpdateCheckExt", RequestNamespace:="http://tempuri.org/", ResponseNamespace:="http://tempuri.org/", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateCheckExt(ByVal ProgramYear As Integer, ByVal InstanceId As String, ByVal Version As String, ByVal OS As String, ByVal ScreenX As Short, ByVal ScreenY As Short, ByVal GuiX As Short, ByVal GuiY As Short) As String
      ' ProgramYear goes first in the argument array, ahead of the seven values UpdateCheck sends.
      ' The reply is again element 0, cast to String.
      Dim results() As Object = Me.Invoke("UpdateCheckExt", New Object() {ProgramYear, InstanceId, Version, OS, ScreenX, ScreenY, GuiX, GuiY})
      Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateCheckExtAsync(ByVal ProgramYear As Integer, ByVal InstanceId As String, ByVal Version As String, ByVal OS As String, ByVal ScreenX As Short, ByVal ScreenY As Short, ByVal GuiX As Short, ByVal GuiY As Short)
      ' Passes Nothing as user state, like the shorter UpdateCheckAsync overload.
      Me.UpdateCheckExtAsync(ProgramYear, InstanceId, Version, OS, ScreenX, ScreenY, GuiX, GuiY, Nothing)
    End Sub
    
    Public Overloads Sub UpdateCheckExtAsync(ByVal ProgramYear As Integer, ByVal InstanceId As String, ByVal Version As String, ByVal OS As String, ByVal ScreenX As Short, ByVal ScreenY As Short, ByVal GuiX As Short, ByVal GuiY As Short, ByVal userState As Object)
      If (Me.UpdateCheckExtOperationCompleted Is Nothing) Then
        Me.UpdateCheckExtOperationCompleted = AddressOf Me.OnUpdateCheckExtOperationCompleted
      End If
      ' Reuses the UpdateCheckExt callback created on the first call and returns without waiting.
      Me.InvokeAsync("UpdateCheckExt", New Object() {ProgramYear, InstanceId, Version, OS, ScreenX, ScreenY, GuiX, GuiY}, Me.UpdateCheckExtOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateCheckExtOperationCompleted(ByVal arg As Object)
      ' As with UpdateCheck, nothing is raised when no handler is attached.
      If (Not (Me.UpdateCheckExtCompletedEvent) Is Nothing) Then
        Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
        RaiseEvent UpdateCheckExtCompleted(Me, New UpdateCheckExtCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
      End If
    End Sub
    
    Public Shadows Sub CancelAsync(ByVal userState As Object)
      MyBase.CancelAsync(userState)
    End Sub
    
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
      If ((url Is Nothing)  _
                  OrElse (url Is String.Empty)) Then
        Return false
      End If
      ' Throws UriFormatException for a string that is not an absolute URI, exactly as in the
      ' first proxy.
      Dim wsUri As System.Uri = New System.Uri(url)
      If ((wsUri.Port >= 1024)  _
                  AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
        Return true
      End If
      Return false
    End Function
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Public Class UpdateCheckCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
      Get
        Me.RaiseExceptionIfNecessary
        ' Reading Result after a failed or cancelled call throws rather than returning Nothing.
        Return CType(Me.results(0),String)
      End Get
    End Property
  End Class
  
  <System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.0.30319.1"),  _
   System.Diagnostics.DebuggerStepThroughAttribute(),  _
   System.ComponentModel.DesignerCategoryAttribute("code")>  _
  Public Class UpdateCheckExtCompletedEventArgs
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    Private results() As Object
    
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
      MyBase.New(exception, cancelled, userState)
      Me.results = results
    End Sub
    
    Public ReadOnly Property Result() As String
      Get
        Me.RaiseExceptionIfNecessary
        ' Casts element 0 of the UpdateCheckExt reply to String, after the same error and
        ' cancellation check.
        Return CType(Me.results(0),String)
      End Get
    End Property
  End Class
End Namespace
