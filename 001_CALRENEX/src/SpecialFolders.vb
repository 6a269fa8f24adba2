''' <summary>
''' Resolves Windows special-folder paths from numeric folder IDs through the shell32
''' SHGetFolderPath call. GetFolderPath checks the requested value against the enum, lets the
''' private interop declaration fill a 260-character buffer, then demands path-discovery permission
''' on the result before returning it.
''' </summary>
Public Class SpecialFolders
    ' http://support.microsoft.com/kb/310516

    '#####################################################################################
    ' Define special constant values which uniquely identify Windows common folders
    '#####################################################################################
    Public Enum SpecialFolderEx
        ApplicationData = &H1A
        CommonApplicationData = &H23
        CommonDocuments = &H2E
        CommonProgramFiles = &H2B
        Cookies = &H21
        Desktop = &H0
        DesktopDirectory = &H10
        Favorites = &H6
        History = &H22
        InternetCache = &H20
        LocalApplicationData = &H1C
        MyComputer = &H11
        MyDocuments = &H5
        MyMusic = &HD
        MyPictures = &H27
        ''' <summary>
        ''' Shares value &amp;H5 with MyDocuments, so both names resolve to the same folder.
        ''' </summary>
        Personal = &H5
        ProgramFiles = &H26
        Programs = &H2
        Recent = &H8
        SendTo = &H9
        StartMenu = &HB
        Startup = &H7
        System = &H25
        Templates = &H15
        Windows = &H24
    End Enum

    '#####################################################################################
    ' Retreive a folder path using a specialfolderEx constant.
    '#####################################################################################
    Public Shared Function GetFolderPath(ByVal folder As SpecialFolderEx) As String
        ' The check rejects any integer cast to SpecialFolderEx that has no named member, before
        ' the native call is made.
        If Not System.Enum.IsDefined(GetType(SpecialFolderEx), CType(folder, SpecialFolderEx)) Then
            Throw New ArgumentException("Unknown folder: " & folder.ToString)
        End If
        ' The initial capacity of 260 gives the native call a buffer of MAX_PATH characters to
        ' write into.
        Dim dirPath As New System.Text.StringBuilder(260) ' and MAX_PATH characters
        ' Zero for the owner window and the token means the current user's folder, with no flags.
        SHGetFolderPath(IntPtr.Zero, folder, IntPtr.Zero, 0, dirPath)
        Dim dir As String = dirPath.ToString
        Dim p As New System.Security.Permissions.FileIOPermission(System.Security.Permissions.FileIOPermissionAccess.PathDiscovery, dir)
        ' Throws a SecurityException if the caller lacks path-discovery rights for the resolved
        ' path, so the path is returned only after this check passes.
        p.Demand()
        Return dir
    End Function

    '#####################################################################################
    ' Declare the function in the Win32 API
    '#####################################################################################
    <System.Runtime.InteropServices.DllImportAttribute("shell32.dll", _
       EntryPoint:="SHGetFolderPath")> _
    Private Shared Function SHGetFolderPath(ByVal hwndOwner As IntPtr, _
                                            ByVal nFolder As Integer, _
                                            ByVal hToken As IntPtr, _
                                            ByVal dwFlags As Integer, _
                                            ByVal pszPath As System.Text.StringBuilder) As Integer
    End Function

End Class
