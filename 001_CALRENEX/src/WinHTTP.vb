' Wraps the native WinHTTP proxy functions to find which proxy serves a given URL. GetProxyForUrl
' opens a WinHTTP session and fills the auto-proxy options, either for DHCP and DNS auto-detection
' or for an explicit PAC script URL. It then asks WinHTTP for the proxy, closes the session, and
' returns the proxy string or throws with a named error. GetPacFile reads the current user's
' configured PAC URL, trying WinHTTP first and the registry second, and its result can be passed
' in as PacUri. The constants and structures mirror the native WinHTTP definitions that these
' calls use.
Imports System.Runtime.InteropServices
Imports Microsoft.Win32

''' <summary>
''' Every member is a constant, a structure or a Shared function, so callers use the class without
''' creating an instance.
''' </summary>
Class WinHTTP

    ' WinHTTP constants - subset of available constants
    Public Const WINHTTP_ACCESS_TYPE_DEFAULT_PROXY As Integer = 0
    Public Const WINHTTP_ACCESS_TYPE_NO_PROXY As Integer = 1
    Public Const WINHTTP_ACCESS_TYPE_NAMED_PROXY As Integer = 3

    ''' <summary>
    ''' Bit flags combined with Or into WINHTTP_AUTOPROXY_OPTIONS.dwFlags.
    ''' </summary>
    Public Const WINHTTP_AUTOPROXY_AUTO_DETECT As Integer = &H1
    Public Const WINHTTP_AUTOPROXY_CONFIG_URL As Integer = &H2
    Public Const WINHTTP_AUTOPROXY_RUN_INPROCESS As Integer = &H10000
    Public Const WINHTTP_AUTOPROXY_RUN_OUTPROCESS_ONLY As Integer = &H20000

    ''' <summary>
    ''' Also bit flags: DHCP Or DNS_A gives 3, which asks WinHTTP to try both discovery methods.
    ''' </summary>
    Public Const WINHTTP_AUTO_DETECT_TYPE_DHCP As Integer = &H1
    Public Const WINHTTP_AUTO_DETECT_TYPE_DNS_A As Integer = &H2

    ''' <summary>
    ''' Each error code is the base plus a fixed offset. For example, autodetection failed is 12000
    ''' + 180 = 12180, the number Marshal.GetLastWin32Error returns and GetProxyForUrl matches.
    ''' </summary>
    Public Const WINHTTP_ERROR_BASE As Integer = 12000
    Public Const ERROR_WINHTTP_OUT_OF_HANDLES As Integer = WINHTTP_ERROR_BASE + 1
    Public Const ERROR_WINHTTP_TIMEOUT As Integer = WINHTTP_ERROR_BASE + 2
    Public Const ERROR_WINHTTP_INTERNAL_ERROR As Integer = WINHTTP_ERROR_BASE + 4
    Public Const ERROR_WINHTTP_INVALID_URL As Integer = WINHTTP_ERROR_BASE + 5
    Public Const ERROR_WINHTTP_UNRECOGNIZED_SCHEME As Integer = WINHTTP_ERROR_BASE + 6
    Public Const ERROR_WINHTTP_NAME_NOT_RESOLVED As Integer = WINHTTP_ERROR_BASE + 7
    Public Const ERROR_WINHTTP_INVALID_OPTION As Integer = WINHTTP_ERROR_BASE + 9
    Public Const ERROR_WINHTTP_OPTION_NOT_SETTABLE As Integer = WINHTTP_ERROR_BASE + 11
    Public Const ERROR_WINHTTP_SHUTDOWN As Integer = WINHTTP_ERROR_BASE + 12
    Public Const ERROR_WINHTTP_LOGIN_FAILURE As Integer = WINHTTP_ERROR_BASE + 15
    Public Const ERROR_WINHTTP_OPERATION_CANCELLED As Integer = WINHTTP_ERROR_BASE + 17
    Public Const ERROR_WINHTTP_INCORRECT_HANDLE_TYPE As Integer = WINHTTP_ERROR_BASE + 18
    Public Const ERROR_WINHTTP_INCORRECT_HANDLE_STATE As Integer = WINHTTP_ERROR_BASE + 19
    Public Const ERROR_WINHTTP_CANNOT_CONNECT As Integer = WINHTTP_ERROR_BASE + 29
    Public Const ERROR_WINHTTP_CONNECTION_ERROR As Integer = WINHTTP_ERROR_BASE + 30
    Public Const ERROR_WINHTTP_RESEND_REQUEST As Integer = WINHTTP_ERROR_BASE + 32
    Public Const ERROR_WINHTTP_CLIENT_AUTH_CERT_NEEDED As Integer = WINHTTP_ERROR_BASE + 44

    Public Const ERROR_WINHTTP_CANNOT_CALL_BEFORE_OPEN As Integer = WINHTTP_ERROR_BASE + 100
    Public Const ERROR_WINHTTP_CANNOT_CALL_BEFORE_SEND As Integer = WINHTTP_ERROR_BASE + 101
    Public Const ERROR_WINHTTP_CANNOT_CALL_AFTER_SEND As Integer = WINHTTP_ERROR_BASE + 102
    Public Const ERROR_WINHTTP_CANNOT_CALL_AFTER_OPEN As Integer = WINHTTP_ERROR_BASE + 103

    Public Const ERROR_WINHTTP_HEADER_NOT_FOUND As Integer = WINHTTP_ERROR_BASE + 150
    Public Const ERROR_WINHTTP_INVALID_SERVER_RESPONSE As Integer = WINHTTP_ERROR_BASE + 152
    Public Const ERROR_WINHTTP_INVALID_QUERY_REQUEST As Integer = WINHTTP_ERROR_BASE + 154
    Public Const ERROR_WINHTTP_HEADER_ALREADY_EXISTS As Integer = WINHTTP_ERROR_BASE + 155
    Public Const ERROR_WINHTTP_REDIRECT_FAILED As Integer = WINHTTP_ERROR_BASE + 156
    Public Const ERROR_WINHTTP_AUTO_PROXY_SERVICE_ERROR As Integer = WINHTTP_ERROR_BASE + 178
    Public Const ERROR_WINHTTP_BAD_AUTO_PROXY_SCRIPT As Integer = WINHTTP_ERROR_BASE + 166
    Public Const ERROR_WINHTTP_UNABLE_TO_DOWNLOAD_SCRIPT As Integer = WINHTTP_ERROR_BASE + 167
    Public Const ERROR_WINHTTP_NOT_INITIALIZED As Integer = WINHTTP_ERROR_BASE + 172
    Public Const ERROR_WINHTTP_SECURE_FAILURE As Integer = WINHTTP_ERROR_BASE + 175

    ' HTTPS certificate failures
    Public Const ERROR_WINHTTP_SECURE_CERT_DATE_INVALID As Integer = WINHTTP_ERROR_BASE + 37            ' ** client or server
    Public Const ERROR_WINHTTP_SECURE_CERT_CN_INVALID As Integer = WINHTTP_ERROR_BASE + 38              ' ** client or server
    Public Const ERROR_WINHTTP_SECURE_INVALID_CA As Integer = WINHTTP_ERROR_BASE + 45               ' ** client only
    Public Const ERROR_WINHTTP_SECURE_CERT_REV_FAILED As Integer = WINHTTP_ERROR_BASE + 57          ' ** client only
    Public Const ERROR_WINHTTP_SECURE_CHANNEL_ERROR As Integer = WINHTTP_ERROR_BASE + 157
    Public Const ERROR_WINHTTP_SECURE_INVALID_CERT As Integer = WINHTTP_ERROR_BASE + 169                ' ** client only
    Public Const ERROR_WINHTTP_SECURE_CERT_REVOKED As Integer = WINHTTP_ERROR_BASE + 170        ' ** client only
    Public Const ERROR_WINHTTP_SECURE_CERT_WRONG_USAGE As Integer = WINHTTP_ERROR_BASE + 179            ' ** client or server

    Public Const ERROR_WINHTTP_AUTODETECTION_FAILED As Integer = WINHTTP_ERROR_BASE + 180
    Public Const ERROR_WINHTTP_HEADER_COUNT_EXCEEDED As Integer = WINHTTP_ERROR_BASE + 181
    Public Const ERROR_WINHTTP_HEADER_SIZE_OVERFLOW As Integer = WINHTTP_ERROR_BASE + 182
    Public Const ERROR_WINHTTP_CHUNKED_ENCODING_HEADER_SIZE_OVERFLOW As Integer = WINHTTP_ERROR_BASE + 183
    Public Const ERROR_WINHTTP_RESPONSE_DRAIN_OVERFLOW As Integer = WINHTTP_ERROR_BASE + 184

    ''' <summary>
    ''' Equals the base plus 184, the highest offset defined above.
    ''' </summary>
    Public Const WINHTTP_ERROR_LAST As Integer = 12184

    ' WinHTTP structs - subset of available fields
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
    Public Structure WINHTTP_AUTOPROXY_OPTIONS

        ' supported values:
        ' WINHTTP_AUTOPROXY_AUTO_DETECT
        ' WINHTTP_AUTOPROXY_CONFIG_URL
        ' WINHTTP_AUTOPROXY_RUN_INPROCESS
        ' WINHTTP_AUTOPROXY_RUN_OUTPROCESS_ONLY
        <MarshalAs(UnmanagedType.U4)> _
        Public dwFlags As Integer

        ''' <summary>
        ''' The U4 attributes make these fields unsigned 32-bit on the native side while they stay
        ''' Integer here.
        ''' </summary>
        <MarshalAs(UnmanagedType.U4)> _
        Public dwAutoDetectFlags As Integer

        ' WPAD discovery URL
        Public lpszAutoConfigUrl As String

        ' Reserved for future use
        Public lpvReserved As IntPtr

        ' Reserved for future use, set to zero
        <MarshalAs(UnmanagedType.U4)> _
        Public dwReserved As Integer

        ' allow the API to automatically retry the request with credentials supplied by the user (from the current default client logon user context).
        Public fAutoLoginIfChallenged As Boolean
    End Structure

    ''' <summary>
    ''' Receives the current user's proxy settings. The Unicode CharSet makes the String fields
    ''' marshal as wide-character pointers, which the marshaler turns into managed strings.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
    Public Structure WINHTTP_CURRENT_USER_IE_PROXY_CONFIG
        ''' <summary>
        ''' Boolean marshals by default as a 4-byte Win32 BOOL, which matches the native field.
        ''' </summary>
        Public AutoDetect As Boolean
        Public AutoConfigUrl As String
        Public Proxy As String
        Public ProxyBypass As String
    End Structure

    ''' <summary>
    ''' Receives the proxy that WinHttpGetProxyForUrl chooses; GetProxyForUrl returns only lpszProxy
    ''' and ignores the bypass list.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential, CharSet:=CharSet.Unicode)> _
    Public Structure WINHTTP_PROXY_INFO
        <MarshalAs(UnmanagedType.U4)> _
        Public dwAccessType As Integer

        Public lpszProxy As String
        Public lpszProxyBypass As String
    End Structure

    ''' <summary>
    ''' SetLastError:=True makes the runtime save the native error, so Marshal.GetLastWin32Error can
    ''' read it after a failure.
    ''' </summary>
    <DllImport("winhttp.dll", CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Public Shared Function WinHttpGetProxyForUrl(ByVal hSession As IntPtr, ByVal lpcwszUrl As String, ByRef pAutoProxyOptions As WINHTTP_AUTOPROXY_OPTIONS, ByRef pProxyInfo As WINHTTP_PROXY_INFO) As Boolean
    End Function

    ''' <summary>
    ''' Returns a session handle, or IntPtr.Zero on failure. The proxy name and bypass are typed
    ''' IntPtr so that IntPtr.Zero sends null pointers.
    ''' </summary>
    <DllImport("winhttp.dll", CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Public Shared Function WinHttpOpen(ByVal pwszUserAgent As String, ByVal dwAccessType As Integer, ByVal pwszProxyName As IntPtr, ByVal pwszProxyBypass As IntPtr, ByVal dwFlags As Integer) As IntPtr
    End Function

    <DllImport("winhttp.dll", CharSet:=CharSet.Unicode, SetLastError:=True)> _
    Public Shared Function WinHttpCloseHandle(ByVal hInternet As IntPtr) As Boolean
    End Function

    ''' <summary>
    ''' Private, so GetPacFile is the only route to it.
    ''' </summary>
    <DllImport("winhttp.dll", SetLastError:=True)> _
    Private Shared Function WinHttpGetIEProxyConfigForCurrentUser(ByRef pProxyConfig As WINHTTP_CURRENT_USER_IE_PROXY_CONFIG) As Boolean
    End Function


    ''' <summary>
    ''' GetProxyForUrl reads its errors through Marshal.GetLastWin32Error rather than through this
    ''' function.
    ''' </summary>
    <DllImport("kernel32.dll")> _
    Public Shared Function GetLastError() As Integer
    End Function

    ''' <summary>
    ''' Passing Nothing for PacUri selects auto-detection in the overload below.
    ''' </summary>
    Public Shared Function GetProxyForUrl(ByVal DestinationUrl As String) As String
        Return GetProxyForUrl(DestinationUrl, Nothing)
    End Function

    ''' <summary>
    ''' Returns the proxy WinHTTP picks for DestinationUrl, using PacUri as the script location when
    ''' one is given. Throws an Exception carrying the error name or number when the lookup fails.
    ''' </summary>
    Public Shared Function GetProxyForUrl(ByVal DestinationUrl As String, ByVal PacUri As String) As String

        Dim bStatus As Boolean

        ' Stays 0 unless the lookup fails.
        Dim dwLastError As Integer = 0

        ' Create a session handle for this call
        Dim hWinHTTP As IntPtr = WinHttpOpen("WinHTTP Client", _
                                             WINHTTP_ACCESS_TYPE_DEFAULT_PROXY, _
                                             IntPtr.Zero, _
                                             IntPtr.Zero, _
                                             0)

        ' New structures start zeroed, so the reserved fields stay zero and lpszAutoConfigUrl
        ' stays Nothing on the auto-detect path.
        Dim autoProxyOptions As New WINHTTP_AUTOPROXY_OPTIONS

        Dim proxyInfo As New WINHTTP_PROXY_INFO

        If (PacUri Is Nothing) Then
            autoProxyOptions.dwFlags = WINHTTP_AUTOPROXY_AUTO_DETECT
            autoProxyOptions.dwAutoDetectFlags = WINHTTP_AUTO_DETECT_TYPE_DHCP Or WINHTTP_AUTO_DETECT_TYPE_DNS_A
        Else
            autoProxyOptions.dwFlags = WINHTTP_AUTOPROXY_CONFIG_URL
            autoProxyOptions.dwAutoDetectFlags = WINHTTP_AUTO_DETECT_TYPE_DHCP Or WINHTTP_AUTO_DETECT_TYPE_DNS_A
            autoProxyOptions.lpszAutoConfigUrl = PacUri
        End If

        ' The calling application is logged on and has been successfully authenticated by a proxy server. 
        autoProxyOptions.fAutoLoginIfChallenged = True

        ' Both structures are passed ByRef: WinHTTP reads the options and writes the chosen proxy
        ' into proxyInfo. This call may fetch and run the PAC script.
        bStatus = WinHttpGetProxyForUrl(hWinHTTP, _
                            DestinationUrl, _
                            autoProxyOptions, _
                            proxyInfo)

        ' The error is captured straight after the failed call, before WinHttpCloseHandle can
        ' replace the saved value.
        If Not bStatus Then
            dwLastError = Marshal.GetLastWin32Error()
        End If

        ' Closed on both the success and failure paths, before returning or throwing, so the
        ' session handle is released once.
        WinHttpCloseHandle(hWinHTTP)

        If bStatus Then
            ' lpszProxy may be Nothing when WinHTTP chooses a direct connection, so callers should
            ' expect that.
            Return proxyInfo.lpszProxy
        Else
            Dim ErrText = ""

            ' Known codes map to their constant names, and any other code gives a numbered
            ' message; for example, 12002 becomes "WinHttpGetProxyForUrl failed.  Error 12002".
            Select Case dwLastError
                Case ERROR_WINHTTP_AUTODETECTION_FAILED
                    ErrText = "ERROR_WINHTTP_AUTODETECTION_FAILED"
                Case ERROR_WINHTTP_BAD_AUTO_PROXY_SCRIPT
                    ErrText = "ERROR_WINHTTP_BAD_AUTO_PROXY_SCRIPT"
                Case ERROR_WINHTTP_INCORRECT_HANDLE_TYPE
                    ErrText = "ERROR_WINHTTP_INCORRECT_HANDLE_TYPE"
                Case ERROR_WINHTTP_INVALID_URL
                    ErrText = "ERROR_WINHTTP_INVALID_URL"
                Case ERROR_WINHTTP_LOGIN_FAILURE
                    ErrText = "ERROR_WINHTTP_LOGIN_FAILURE"
                Case ERROR_WINHTTP_UNABLE_TO_DOWNLOAD_SCRIPT
                    ErrText = "ERROR_WINHTTP_UNABLE_TO_DOWNLOAD_SCRIPT"
                Case ERROR_WINHTTP_UNRECOGNIZED_SCHEME
                    ErrText = "ERROR_WINHTTP_UNRECOGNIZED_SCHEME"
                Case Else
                    ErrText = String.Format("WinHttpGetProxyForUrl failed.  Error {0}", dwLastError)
            End Select

            ' A plain Exception is thrown, so callers can tell failures apart only by the message
            ' text.
            Throw New Exception(ErrText)

        End If

    End Function

    ' Use this to get PacFile from ProxyPacUrl key
    Public Shared Function GetPacFile() As String

        Dim pacLocation As String
        Dim proxyConfig As New WINHTTP_CURRENT_USER_IE_PROXY_CONFIG()
        ' Tries WinHTTP's copy of the current user's settings first; the AutoConfigURL registry
        ' value is read only if that call fails.
        If WinHttpGetIEProxyConfigForCurrentUser(proxyConfig) Then
            ' May be Nothing even on success, when no PAC URL is configured; the registry is not
            ' consulted in that case.
            pacLocation = proxyConfig.AutoConfigUrl
        Else
            ' Registry.GetValue gives Nothing here when either the key or the value is absent.
            pacLocation = CStr(Registry.GetValue("HKEY_CURRENT_USER\\Software\\Microsoft\\Windows\\CurrentVersion\\Internet Settings", "AutoConfigURL", Nothing))
        End If
        ' A Nothing result passed on to GetProxyForUrl selects auto-detection.
        Return pacLocation

    End Function

End Class
