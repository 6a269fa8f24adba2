''' <summary>
''' Display the startup form.
''' </summary>
Public Class StartScreenMenu

    ' many of these variables are used for both input and output
    ' some are only used for input, and to keep track during running
    ' of the selected value from the Combo boxes of Utility/ProgramType/IncentiveProgram
    Private m_Utility As Integer
    Private m_ProgramType As Integer
    Private m_IncentiveProgram As Integer

    ' same settings as from Global Vars in Startup.vb - but these are
    ' the working copy that will be modified here and then set in
    ' global vars if the user presses OK
    Private m_GV_bRestarting As Boolean
    Private m_GV_bDoNotAskStartupQuestions As Boolean
    Private m_GV_iDefaultUtility As GlobalVars.Utility
    Private m_GV_iDefaultProgramType As GlobalVars.ProgramType
    Private m_GV_iDefaultIncentiveProgram As GlobalVars.IncentiveProgram

    Public Sub New(ByVal bRestart As Boolean)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        InitSettingsFromGlobalVars()
        ' This must follow InitSettingsFromGlobalVars, which would otherwise overwrite the
        ' caller's restart flag with the global one.
        m_GV_bRestarting = bRestart

        cbNeverAskAgain.Checked = m_GV_bDoNotAskStartupQuestions

        If cbNeverAskAgain.Checked Then
            m_Utility = m_GV_iDefaultUtility
            m_ProgramType = m_GV_iDefaultProgramType
            m_IncentiveProgram = m_GV_iDefaultIncentiveProgram
        Else
            m_Utility = 0
            m_ProgramType = 0
            m_IncentiveProgram = 0
        End If

    End Sub

    Public Sub New()
        Me.New(False)
    End Sub

    Private Sub StartScreenMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        fillUtilityMenu()
        fillProgramTypeMenu()
        FillIncentiveProgramMenu()

        ' Handlers are attached only after the three lists are filled. Otherwise the selections
        ' made while filling would run SelectedIndexChanged and reset the loaded defaults.
        AddHandler cbUtility.SelectedIndexChanged, AddressOf SelectedIndexChanged
        AddHandler cbProgramType.SelectedIndexChanged, AddressOf SelectedIndexChanged
        AddHandler cbIncentiveProgram.SelectedIndexChanged, AddressOf SelectedIndexChanged
        Refresh() 'set the color scheme
    End Sub

    ''' <summary>
    ''' handles the combo box change event for 
    ''' utility, program type, and incentive program
    ''' </summary>
    Private Sub SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs)

        Dim combo As ComboBox = CType(sender, ComboBox)
        Dim item As ComboItem = CType(combo.SelectedItem, ComboItem)
        Dim newValue As Integer = item.iValue

        If sender Is cbUtility Then
            If m_Utility <> newValue Then ' the selected value is changed
                m_Utility = newValue
                ' update global default util, and reset downstream parameters
                m_GV_iDefaultUtility = newValue
                ' UNKNOWN makes the refills below choose the first row of each new list as the
                ' default.
                m_GV_iDefaultProgramType = GlobalVars.ProgramType.UNKNOWN
                m_GV_iDefaultIncentiveProgram = GlobalVars.IncentiveProgram.UNKNOWN

                ' fill program type and incentive prog combo boxes to match
                ' the new utility.
                fillProgramTypeMenu()
                FillIncentiveProgramMenu()
            End If

        ElseIf sender Is cbProgramType Then
            If m_ProgramType <> newValue Then
                m_ProgramType = newValue
                ' update global default progType, and reset downstream parameters
                m_GV_iDefaultProgramType = newValue
                m_GV_iDefaultIncentiveProgram = GlobalVars.IncentiveProgram.UNKNOWN

                ' fill incentive program combo box to match the new prog type
                FillIncentiveProgramMenu()
            End If

        ElseIf sender Is cbIncentiveProgram Then
            If m_IncentiveProgram <> newValue Then
                m_IncentiveProgram = newValue
                ' update global default incentive prog
                m_GV_iDefaultIncentiveProgram = newValue
            End If
        End If

        Refresh() ' set the color scheme
    End Sub

    ''' <summary>
    ''' set the save for later flag based on the current state
    ''' of the checkbox.
    ''' </summary>
    Private Sub cbNeverAskAgain_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cbNeverAskAgain.CheckedChanged
        ' This writes only to the working copy; GlobalVars changes on OK.
        m_GV_bDoNotAskStartupQuestions = cbNeverAskAgain.Checked
    End Sub

    ''' <summary>
    ''' save the global vars, persisting the settings to user
    ''' setting file as necessary.
    ''' </summary>
    Private Sub ButtonOK_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonOK.Click

        ' Commit must come before SaveGlobalVars, or the old values are saved. Only OK commits, so
        ' Cancel discards every change made in this dialog.
        CommitSettingsToGlobalVars()
        GlobalVars.SaveGlobalVars()

        ' if we are in "Restart mode" then close now but tell the
        ' application to restart after we unload all modules, etc.
        If m_GV_bRestarting Then
            ' Application.Restart closes the application and starts a new instance, so nothing
            ' after this call is meant to run in this one.
            Close()
            Application.Restart()
        End If

    End Sub

    ''' <summary>
    ''' save the current global state inside local variables for use by this
    ''' instance of the start screen.
    ''' </summary>
    Private Sub InitSettingsFromGlobalVars()
        m_GV_bRestarting = GlobalVars.bRestarting
        m_GV_bDoNotAskStartupQuestions = GlobalVars.bDoNotAskStartupQuestions
        m_GV_iDefaultUtility = GlobalVars.iDefaultUtility
        m_GV_iDefaultProgramType = GlobalVars.iDefaultProgramType
        m_GV_iDefaultIncentiveProgram = GlobalVars.iDefaultIncentiveProgram
    End Sub

    ''' <summary>
    ''' copy the current local kosher settings into the global state.
    ''' </summary>
    Private Sub CommitSettingsToGlobalVars()
        GlobalVars.bRestarting = m_GV_bRestarting
        GlobalVars.bDoNotAskStartupQuestions = m_GV_bDoNotAskStartupQuestions
        GlobalVars.iDefaultUtility = m_GV_iDefaultUtility
        GlobalVars.iDefaultProgramType = m_GV_iDefaultProgramType
        GlobalVars.iDefaultIncentiveProgram = m_GV_iDefaultIncentiveProgram
    End Sub

    ''' <summary>
    ''' The colours depend on the working default utility, so this runs again after every selection
    ''' change.
    ''' </summary>
    Public Overrides Sub Refresh()
        RichTextBox1.BackColor = GlobalVars.LabelBackColor(m_GV_iDefaultUtility)
        RichTextBox1.ForeColor = GlobalVars.LabelForeColor(m_GV_iDefaultUtility)
        Panel1.BackColor = GlobalVars.FormBackColor(m_GV_iDefaultUtility)
        Panel1.ForeColor = GlobalVars.LabelForeColor(m_GV_iDefaultUtility)
        Panel2.BackColor = GlobalVars.HeaderFooterBackColor(m_GV_iDefaultUtility)


        MyBase.Refresh()
    End Sub


    ''' <summary>
    ''' set the contents of the uility combo box, using the
    ''' current global default utility to set the selected item.
    ''' </summary>
    Private Sub fillUtilityMenu()

        Dim coll As ComboBox.ObjectCollection = cbUtility.Items
        coll.Clear()
        ' BELRAVEL is never offered as a utility.
        Dim rs As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute("SELECT u.ID, u.FullName FROM Utility u WHERE Name <> 'BELRAVEL' ORDER BY u.FullName")
        While Not rs.EOF
            coll.Add(New ComboItem(rs.Fields("ID").Value, rs.Fields("FullName").Value))
            rs.MoveNext()
        End While
        rs.Close()

        ' set the default value for utility to the typical choice if it isn't set
        If (m_GV_iDefaultUtility = GlobalVars.Utility.UNKNOWN) Then
            m_GV_iDefaultUtility = GlobalVars.Utility.SDGE
        End If

        ' now set the default menu state to what the user chose as default last time
        For Each comboItem As ComboItem In coll
            If (comboItem.iValue = m_GV_iDefaultUtility) Then
                cbUtility.SelectedItem = comboItem
                Exit For
            End If
        Next

        m_Utility = m_GV_iDefaultUtility
    End Sub ' fillUtilityMenu

    ''' <summary>
    ''' set the contents of the prog type combo box, using the
    ''' current global default progtype to set the selected item
    ''' </summary>
    Private Sub fillProgramTypeMenu()

        ' set the default value for utility to the typical choice if it isn't set
        If (m_GV_iDefaultUtility = GlobalVars.Utility.UNKNOWN) Then
            m_GV_iDefaultUtility = GlobalVars.Utility.SDGE
        End If
        m_Utility = m_GV_iDefaultUtility

        Dim coll As ComboBox.ObjectCollection = cbProgramType.Items
        coll.Clear()
        ' m_Utility is an Integer, so only digits are added to the SQL text.
        Dim rs As ADODB.Recordset = GlobalVars.WorkingDatabase.Execute("SELECT pt.ID, pt.FullName FROM ProgramType pt WHERE pt.UtilityID = " + m_Utility.ToString() + " ORDER BY pt.ID")
        While Not rs.EOF
            ' set default progType if it has not been chosen by user yet
            If (m_GV_iDefaultProgramType = GlobalVars.ProgramType.UNKNOWN) Then
                m_GV_iDefaultProgramType = CInt(rs.Fields("ID").Value)
            End If

            coll.Add(New ComboItem(rs.Fields("ID").Value, rs.Fields("FullName").Value))
            rs.MoveNext()
        End While
        rs.Close()

        For Each comboItem As ComboItem In coll
            If (comboItem.iValue = m_GV_iDefaultProgramType) Then
                cbProgramType.SelectedItem = comboItem
                Exit For
            End If
        Next ' for loop to select

        ' turn off combo box if single value is present
        If coll.Count = 1 Then
            cbProgramType.Enabled = False
        Else
            cbProgramType.Enabled = True
        End If
        m_ProgramType = m_GV_iDefaultProgramType

    End Sub

    ''' <summary>
    ''' set the combo box entries for the utility program, based on the newly selected
    ''' program type.  Handle the selection of the global default incentive program
    ''' for the chosen program type.
    ''' </summary>
    Private Sub FillIncentiveProgramMenu()

        Dim rs As ADODB.Recordset
        ' SortedList orders entries by key, the display text. Add throws ArgumentException on a
        ' duplicate key, so display texts must be unique within one program type.
        Dim tempSortedCollection As New SortedList


        rs = GlobalVars.WorkingDatabase.Execute("SELECT ip.ID, ip.Category, ip.Name FROM IncentiveProgram ip WHERE ip.ProgramTypeID = " + m_ProgramType.ToString() + " ORDER BY ip.Name")
        While Not rs.EOF
            Dim ID As Integer = CInt(rs.Fields("ID").Value)
            Dim Name As String = CStr(rs.Fields("Name").Value)
            Dim Category As String = CStr(rs.Fields("Category").Value)
            ' For program type 5 only, a name that differs from its category (ignoring case) is
            ' shown as "Category - Name", for example "Lighting - LED". A name equal to its
            ' category stays as it is.
            If ((m_ProgramType = GlobalVars.ProgramType.BELRAVEL_COMMUNITY) AndAlso _
                    (String.Compare(Name, Category, True) <> 0)) Then   ' meaning they are not equal
                ' need to use the longer unique key to dis-ambiguate names
                ' except for the items that doesn't match their category
                Dim sUniqueStringForName As String = Category & " - " & Name
                tempSortedCollection.Add(sUniqueStringForName, ID)
            Else
                tempSortedCollection.Add(Name, ID)
            End If
            rs.MoveNext()
        End While 'while loop
        rs.Close()

        ' actually loop over and add all the name/ID pairs to the combo box
        Dim coll As ComboBox.ObjectCollection = cbIncentiveProgram.Items
        coll.Clear()
        Dim enumerator As System.Collections.IDictionaryEnumerator = tempSortedCollection.GetEnumerator()
        While enumerator.MoveNext()
            Dim de As DictionaryEntry = enumerator.Current


            ' set default IncentiveProgram it if hasn't been selected by the user yet
            If m_GV_iDefaultIncentiveProgram = CALRENEX.GlobalVars.IncentiveProgram.UNKNOWN Then
                m_GV_iDefaultIncentiveProgram = CInt(de.Value)
            End If

            coll.Add(New ComboItem(de.Value, de.Key))

        End While ' adding to combo box


        ' select the combobox entry for currently selected incentive program
        For Each comboItem As ComboItem In coll
            If (comboItem.iValue = m_GV_iDefaultIncentiveProgram) Then
                cbIncentiveProgram.SelectedItem = comboItem
                Exit For
            End If
        Next ' for loop to select

        ' turn off combo box if single value is present
        If coll.Count = 1 Then
            cbIncentiveProgram.Enabled = False
        Else
            cbIncentiveProgram.Enabled = True
        End If
        ' This keeps m_IncentiveProgram equal to the shown default, so the change check in
        ' SelectedIndexChanged compares against what is displayed.
        m_IncentiveProgram = m_GV_iDefaultIncentiveProgram

    End Sub

End Class

''' <summary>
''' This is a support class for the StartScreenMenu form, i.e. used to
''' fill the drop down menus
''' </summary>
Public Class ComboItem

    Private m_iValue As Integer
    Private m_sValue As String

    Public ReadOnly Property iValue() As Integer
        Get
            Return m_iValue
        End Get
    End Property

    Public ReadOnly Property sValue() As String
        Get
            Return m_sValue
        End Get
    End Property


    Public Sub New(ByVal iValue As Object, ByVal sValue As Object)
        MyBase.New()
        ' Field values arrive as Object; a DBNull in either column makes these conversions throw.
        m_iValue = CType(iValue, Integer)
        m_sValue = CType(sValue, String)
    End Sub

    Public Sub New()
        Me.New(0, String.Empty)
    End Sub

    ''' <summary>
    ''' ComboBox shows this text for each item.
    ''' </summary>
    Public Overrides Function ToString() As String
        Return m_sValue
    End Function

End Class
