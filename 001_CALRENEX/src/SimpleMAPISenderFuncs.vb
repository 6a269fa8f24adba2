Imports System.Runtime.InteropServices

''' <summary>
''' Declare statements without a character-set modifier marshal strings as ANSI, which is why the
''' getters below read results with PtrToStringAnsi.
''' </summary>
Friend Module SimpleMAPISenderFuncs

    'System API Calls

    'The smsInit function creates and initializes a new instance of the Simple MAPI Sender.
    Public Declare Function smsInit Lib "SimpleMAPISender.dll" Alias "smsInit" () As IntPtr

    'Frees objects instance. All instances of the smsObject that are created must be destroyed with the smsDeinit() function. This must be done even if the instance is never initialized or used, because the memory of the structure is allocated when the smsInit() function is called.
    Public Declare Sub smsDeinit Lib "SimpleMAPISender.dll" Alias "smsDeinit" (ByVal obj As IntPtr)

    'The smsLogon() function logs on to the mail system so a messagecan be sent. The first parameter, sProfile, can be left blank for automatic detection of the profile, or an 8bit string can be placed here to stipulate the profile that will be used. If the password is not set correctly an error will occur. Calling smsLogon when already logged on will not cause an error, it will simply return with success.
    Public Declare Function smsLogon Lib "SimpleMAPISender.dll" Alias "smsLogon" (ByVal obj As IntPtr, ByVal sProfile As String, ByVal sPassword As String) As Integer

    'When the application finishes sending the message or messages, it must be logged off first so the instance can be destroyed. If the instance has not been logged in, this function will simply return with success.
    Public Declare Function smsLogoff Lib "SimpleMAPISender.dll" Alias "smsLogoff" (ByVal obj As IntPtr) As Integer

    'After the application logs on to the mailsystem, you must set the recipients email address.This can be done with the smsSetTo() function.
    Public Declare Function smsSetTo Lib "SimpleMAPISender.dll" Alias "smsSetTo" (ByVal obj As IntPtr, ByVal sTo As String) As Integer

    'The smsGetTo function returns the recipients email address. If no address is set, 0 is returned.
    Private Declare Function smsGetToInt Lib "SimpleMAPISender.dll" Alias "smsGetTo" (ByVal obj As IntPtr) As IntPtr

    'Sets the subject for the new email message to a specified string. The subject cannot be set to a blank string.
    Public Declare Function smsSetSubject Lib "SimpleMAPISender.dll" Alias "smsSetSubject" (ByVal obj As IntPtr, ByVal sSubject As String) As Integer

    'The smsGetSubject function returns the set subject for the new email message. If no subject is set, 0 is returned.
    Private Declare Function smsGetSubjectInt Lib "SimpleMAPISender.dll" Alias "smsGetSubject" (ByVal obj As IntPtr) As IntPtr

    'Sets the body text for the new email message.
    Public Declare Function smsSetBody Lib "SimpleMAPISender.dll" Alias "smsSetBody" (ByVal obj As IntPtr, ByVal sBody As String) As Integer

    'The smsGetBody function returns the current set body string for the new email message.If no body is set, 0 is returned.
    Private Declare Function smsGetBodyInt Lib "SimpleMAPISender.dll" Alias "smsGetBody" (ByVal obj As IntPtr) As IntPtr

    'The smsAttachFile() function is used to attach a file to the e-mail message. A path to the file that needs to be attached is passed to the function.
    Public Declare Function smsAttachFile Lib "SimpleMAPISender.dll" Alias "smsAttachFile" (ByVal obj As IntPtr, _
     ByVal sFileName As String) As Byte

    'The smsClearAttachments() function clears all previously set attachments.
    Public Declare Function smsClearAttachments Lib "SimpleMAPISender.dll" Alias "smsClearAttachments" (ByVal obj As IntPtr) As Byte

    'The smsSendMessage() function sends the new message to the recipient from the specified sender with all attachments.
    Public Declare Function smsSendMessage Lib "SimpleMAPISender.dll" Alias "smsSendMessage" (ByVal obj As IntPtr) As Integer

    'The smsLastError() function returns the last occured Simple MAPI Sender error. If no error occured, 0 is returned.
    Private Declare Function smsLastErrorInt Lib "SimpleMAPISender.dll" Alias "smsLastError" (ByVal obj As IntPtr) As IntPtr

    'Wrapper Functions

    Public Function smsGetTo(ByVal obj As IntPtr) As String
        Dim buf As IntPtr = smsGetToInt(obj)
        If buf.Equals(IntPtr.Zero) Then
            Return ""
        Else
            ' A zero pointer means no value is set and becomes ""; otherwise the native ANSI
            ' string is copied into a managed String.
            Return Marshal.PtrToStringAnsi(buf)
        End If
    End Function

    Public Function smsGetSubject(ByVal obj As IntPtr) As String
        Dim buf As IntPtr = smsGetSubjectInt(obj)
        If buf.Equals(IntPtr.Zero) Then
            Return ""
        Else
            Return Marshal.PtrToStringAnsi(buf)
        End If
    End Function

    Public Function smsGetBody(ByVal obj As IntPtr) As String
        Dim buf As IntPtr = smsGetBodyInt(obj)
        If buf.Equals(IntPtr.Zero) Then
            Return ""
        Else
            Return Marshal.PtrToStringAnsi(buf)
        End If
    End Function

    ''' <summary>
    ''' Returns "" when no error has occurred, so exception messages built from it can be empty.
    ''' </summary>
    Public Function smsLastError(ByVal obj As IntPtr) As String
        Dim buf As IntPtr = smsLastErrorInt(obj)
        If buf.Equals(IntPtr.Zero) Then
            Return ""
        Else
            Return Marshal.PtrToStringAnsi(buf)
        End If
    End Function

    ' The class is not inherited from anything and is designed for .NET (not COM).
    Public Class smsObject

        ''' <summary>
        ''' Native instance handle from smsInit; every call in this class passes it to the library,
        ''' so all settings and the last error belong to this one object.
        ''' </summary>
        Private o As IntPtr

        Public Sub New()
            ' Each smsObject gets its own native instance, so recipient, subject, body and
            ' attachments are never shared between objects.
            o = smsInit()
        End Sub

        Protected Overrides Sub Finalize()
            Try
                ' The instance is logged off before it is destroyed, as the library requires;
                ' logging off an instance that never logged on returns success.
                If Not o.Equals(IntPtr.Zero) Then
                    smsLogoff(o)
                    smsDeinit(o)
                    o = IntPtr.Zero
                End If
            Finally
                MyBase.Finalize()
            End Try
        End Sub

        Public Sub Logon(ByVal sProfile As String, ByVal sPassword As String)
            Dim res As Integer = smsLogon(o, sProfile, sPassword)
            If (res <> 0) Then
                ' The message is read from the same instance straight after the failed call,
                ' before any other call can change the last error; it may be "" if the library
                ' recorded none.
                Throw New Exception(smsLastError(o))
            End If
        End Sub

        Public Sub Logoff()
            ' Logoff is expected before the instance is destroyed; calling it without a logon
            ' returns success.
            Dim res As Integer = smsLogoff(o)
            If (res <> 0) Then
                Throw New Exception(smsLastError(o))
            End If
        End Sub

        Public Property Recipient() As String
            Get
                ' The getters never throw: an unset value comes back as "".
                Return smsGetTo(o)
            End Get
            Set(ByVal value As String)
                Dim res As Integer = smsSetTo(o, value)
                If (res <> 0) Then
                    Throw New Exception(smsLastError(o))
                End If
            End Set
        End Property

        Public Property Subject() As String
            Get
                Return smsGetSubject(o)
            End Get
            Set(ByVal value As String)
                Dim res As Integer = smsSetSubject(o, value)
                If (res <> 0) Then
                    Throw New Exception(smsLastError(o))
                End If
            End Set
        End Property

        Public Property Body() As String
            Get
                Return smsGetBody(o)
            End Get
            Set(ByVal value As String)
                Dim res As Integer = smsSetBody(o, value)
                If (res <> 0) Then
                    Throw New Exception(smsLastError(o))
                End If
            End Set
        End Property

        Public Sub AttachFile(ByVal sFileName As String)
            Dim res As Byte = smsAttachFile(o, sFileName)
            ' Unlike the Integer calls, which return 0 on success, smsAttachFile returns a Byte
            ' where 1 means success, so any other value is treated as a failure.
            If (res <> 1) Then
                Throw New Exception(smsLastError(o))
            End If
        End Sub

        Public Sub ClearAttachments()
            Dim res As Byte = smsClearAttachments(o)
            ' smsClearAttachments also reports success as 1, not 0.
            If (res <> 1) Then
                Throw New Exception(smsLastError(o))
            End If
        End Sub

        Public Sub SendMessage()
            ' Sends whatever recipient, subject, body and attachments are currently set on this
            ' instance, so Logon and the setters must come first and Logoff after.
            Dim res As Integer = smsSendMessage(o)
            If (res <> 0) Then
                Throw New Exception(smsLastError(o))
            End If
        End Sub

    End Class

End Module
