' A reusable choice dialog that shows up to eleven radio buttons with captions supplied by the
' caller, plus OK, Cancel and an optional Help button. The caller fills the options with
' setCommandOptions and shows the form. After the form hides, the caller reads iResult (1 for OK,
' 2 otherwise) and getResult for the 1-based index of the checked button. The form is shared
' through DefInstance, so captions, sHelpRef and the button count carry over between showings.
' Whenever the form becomes visible or is rescaled, CustomSetSize moves the footer frames just
' below the last visible button and shrinks the window to fit.
Option Strict Off
Option Explicit On 

Imports VB = Microsoft.VisualBasic
Friend Class frmOptionInputPrompt
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to 1 by OK and 2 by Cancel. Activated resets it to 2, so a dialog closed any other way
    ''' reads as cancelled.
    ''' </summary>
    Public iResult As Short
    ''' <summary>
    ''' Help reference in the form "file,page", for example "manual,12". An empty value disables the
    ''' Help button each time the form activates.
    ''' </summary>
    Public sHelpRef As String

    ''' <summary>
    ''' Count of visible buttons. CustomSetSize uses numRadioButtons - 1 to find the lowest button.
    ''' </summary>
    Dim numRadioButtons As Integer

    ''' <summary>
    ''' Slots 0 to 10 map an index to a designer button, so captions and visibility can be set in a
    ''' loop.
    ''' </summary>
    Dim radioButtons(10) As System.Windows.Forms.RadioButton

    Sub New()
        MyBase.New()

        ' Only the instance built inside DefInstance, or the first instance of the startup form
        ' type, becomes the shared default. Other direct constructions leave the shared default
        ' unchanged.
        If m_vb6FormDefInstance Is Nothing Then
            If m_InitializingDefInstance Then
                m_vb6FormDefInstance = Me
            Else
                Try
                    'For the start-up form, the first instance created is the default instance.
                    If System.Reflection.Assembly.GetExecutingAssembly.EntryPoint.DeclaringType Is Me.GetType Then
                        m_vb6FormDefInstance = Me
                    End If
                Catch
                End Try
            End If
        End If

        ' Two choices are assumed until setCommandOptions replaces this count.
        numRadioButtons = 2

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        ' The array is filled after InitializeComponent because the designer fields are Nothing
        ' before it runs.
        radioButtons(0) = optUserInput1
        radioButtons(1) = optUserInput2
        radioButtons(2) = optUserInput3
        radioButtons(3) = optUserInput4
        radioButtons(4) = optUserInput5
        radioButtons(5) = optUserInput6
        radioButtons(6) = optUserInput7
        radioButtons(7) = optUserInput8
        radioButtons(8) = optUserInput9
        radioButtons(9) = optUserInput10
        radioButtons(10) = optUserInput11

    End Sub
#Region "Upgrade Support "
    'UPGRADE_NOTE: DefInstance wurde aus der Vorlage entfernt. Der Code wurde nach dem Formular gestellt, das in DefInstance gestellt wurde. Klicken Sie hier, um weitere Informationen abzurufen. 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="3DF4E78A-8A1B-495A-8071-FA4F5C4D833D"'
    Private Shared m_vb6FormDefInstance As frmOptionInputPrompt
    Private Shared m_InitializingDefInstance As Boolean
    Public Shared Property DefInstance() As frmOptionInputPrompt
        Get
            ' A new form is built when none exists or the previous one was disposed. The flag
            ' tells the constructor to register the new form as the default.
            If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
                m_InitializingDefInstance = True
                m_vb6FormDefInstance = New frmOptionInputPrompt()
                m_InitializingDefInstance = False
            End If
            DefInstance = m_vb6FormDefInstance
        End Get
        Set(ByVal Value As frmOptionInputPrompt)
            m_vb6FormDefInstance = Value
        End Set
    End Property
#End Region

    '-----------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------
    Public Sub setCommandOptions(ByVal OptionsCaptionList() As String, ByRef bOpt1IsSel As Boolean)
        'This sub shows and names only the number of buttons required
        Dim optCtr As Short

        'hide all
        For optCtr = 0 To 10
            ' All eleven buttons are hidden first, so buttons left over from an earlier, longer
            ' list do not stay visible.
            radioButtons(optCtr).Visible = False
        Next optCtr

        'get the number of options
        numRadioButtons = OptionsCaptionList.GetLength(0)

        'only display required number
        Dim optIdx As Integer
        ' Caption i goes to button i. For example, {"Yes","No","Maybe"} shows the first three
        ' buttons and sets numRadioButtons to 3.
        For optIdx = 0 To OptionsCaptionList.GetUpperBound(0)
            radioButtons(optIdx).Text = OptionsCaptionList(optIdx)
            radioButtons(optIdx).Visible = True
        Next

        'initially check optUserInput1 and then set it as required
        '(This is a hack to get around an apparent width bug)
        optUserInput1.Checked = True
        optUserInput1.Checked = bOpt1IsSel

        ' Only the two-choice case checks the other button automatically. With three or more
        ' options and bOpt1IsSel False, the dialog can open with nothing checked.
        If numRadioButtons = 2 Then
            optUserInput2.Checked = Not bOpt1IsSel
        End If

    End Sub
    '-----------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------
    Public Function getResult() As Short
        ' The buttons are tested in order and the first checked one wins. If none is checked, the
        ' function returns its default value of 0.
        If optUserInput1.Checked Then
            getResult = 1
        ElseIf optUserInput2.Checked Then
            getResult = 2
        ElseIf optUserInput3.Checked Then
            getResult = 3
        ElseIf optUserInput4.Checked Then
            getResult = 4
        ElseIf optUserInput5.Checked Then
            getResult = 5
        ElseIf optUserInput6.Checked Then
            getResult = 6
        ElseIf optUserInput7.Checked Then
            getResult = 7
        ElseIf optUserInput8.Checked Then
            getResult = 8
        ElseIf optUserInput9.Checked Then
            getResult = 9
        ElseIf optUserInput10.Checked Then
            getResult = 10
        ElseIf optUserInput11.Checked Then
            getResult = 11
        End If
    End Function
    '-----------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------
    Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdCancel.Click
        ' Hide, rather than Close, keeps the form alive so the caller can still read iResult and
        ' getResult.
        iResult = 2
        Me.Hide()
    End Sub

    Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdHelp.Click

        Dim iHelpPage As Short
        Dim file As String
        Dim stokens() As String

        ' For "manual,12", the code loads sManualDir & "manual" and shows page 12. Without a
        ' comma, the file is loaded without choosing a page.
        If sHelpRef <> "" Then
            stokens = Split(sHelpRef, ",")
            file = stokens(0)
            frmHelpViewer.DefInstance.LoadFile(sManualDir & file)
            If UBound(stokens) > 0 Then
                iHelpPage = SafeCInt(stokens(1))
                frmHelpViewer.DefInstance.ShowPage(iHelpPage)
            End If
            frmHelpViewer.DefInstance.Show()
            SetWindowAbove(Me, frmHelpViewer.DefInstance)
        End If
    End Sub

    Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdOK.Click
        iResult = 1
        Me.Hide()
    End Sub
    '-----------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------
    Private Sub frmOptionInputPrompt_Activated(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated
        'This event is run when the Activated event is triggered
        iResult = 2
        If sHelpRef = "" Then
            cmdHelp.Enabled = False
        Else
            cmdHelp.Enabled = True
        End If

    End Sub

    Private Sub frmOptionInputPrompt_Deactivate(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Deactivate
        ' While visible, the dialog beeps and takes focus back whenever another window takes it,
        ' except while the help viewer is showing.
        If (Me.Visible And Not bHelpViewerVisible) Then
            Beep()
            Me.Activate()
        End If

    End Sub
    '-----------------------------------------------------------------------------------------------
    '-----------------------------------------------------------------------------------------------
    Private Sub frmOptionInputPrompt_Load(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

        SetFormColors(Me)
        Me.Text = "CALRENEX"
        PositionForm(Me, True)
        ' Load sets sHelpRef to empty only when no value was set before the form first loads.
        If sHelpRef Is Nothing Then
            sHelpRef = ""
        End If

    End Sub
    Private Sub frmOptionInputPrompt_Closed(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Closed
        ' This pairs with the PositionForm call in Load, passing the same True flag.
        SavePosition(Me, True)
    End Sub

    Private Sub frmOptionInputPrompt_VisibleChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        ' The window is resized only when it is shown, by which time setCommandOptions has set the
        ' visible count.
        If Me.Visible Then
            CustomSetSize()
        End If
    End Sub

    ''' <summary>
    ''' After the base class rescales the controls, the button positions change, so the footer and
    ''' the height are recomputed from them.
    ''' </summary>
    Protected Overrides Sub ScaleCore(ByVal x As Single, ByVal y As Single)
        MyBase.ScaleCore(x, y)
        CustomSetSize()
    End Sub

    Private Sub CustomSetSize()
        Dim currentHeight As Integer
        ' Example: if the last visible button has Top 60 and Height 20, both footers move to 83.
        ' With a footer height of 40, the client height becomes 123 and the width stays unchanged.
        currentHeight = radioButtons(numRadioButtons - 1).Top + radioButtons(numRadioButtons - 1).Height
        currentHeight = currentHeight + 3
        fraFooter1.Top = currentHeight
        fraFooter3.Top = currentHeight
        currentHeight = currentHeight + fraFooter1.Height
        Me.ClientSize = New System.Drawing.Size(Me.ClientSize.Width, currentHeight)
    End Sub

End Class
