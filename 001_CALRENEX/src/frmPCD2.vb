Option Strict Off
Option Explicit On

Imports AESC_LayoutEngine
Imports ADODB
Imports TalmeZo
Imports System.Windows.Forms

Friend Class frmPCD2
	Inherits System.Windows.Forms.Form

   '
   ' This form is for the Pulse Cooling data entry
   '

   Private Shared m_vb6FormDefInstance As frmPCD2
   Private Shared m_InitializingDefInstance As Boolean

   Private iCurProjID As Short
   Private iCurSponID As Short
   Private iCurSiteID As Short
   Private iCurMeasureID As Short

   Private m_PCDMeasure As PCDMeasure
   Private m_PCDData As PCDData

   Public Sub New()
      MyBase.New()
      If m_vb6FormDefInstance Is Nothing Then
         If m_InitializingDefInstance Then
            m_vb6FormDefInstance = Me
         Else
            Try
               ' For the start-up form, the first instance created is the default instance
               If System.Reflection.Assembly.GetExecutingAssembly().EntryPoint.DeclaringType Is Me.GetType() Then
                  m_vb6FormDefInstance = Me
               End If
            Catch
            End Try
         End If
      End If
      InitializeComponent()
   End Sub

   Public Shared Property DefInstance() As frmPCD2
      Get
         ' A disposed default instance is replaced, so a closed sheet can be opened again.
         If m_vb6FormDefInstance Is Nothing OrElse m_vb6FormDefInstance.IsDisposed Then
            m_InitializingDefInstance = True
            m_vb6FormDefInstance = New frmPCD2()
            m_InitializingDefInstance = False
         End If
         DefInstance = m_vb6FormDefInstance
      End Get
      Set(ByVal Value As frmPCD2)
         m_vb6FormDefInstance = Value
      End Set
   End Property

   ' Properties
   Public Property PCDMeas() As PCDMeasure
      Get
         PCDMeas = m_PCDMeasure
      End Get
      Set(ByVal Value As PCDMeasure)
         m_PCDMeasure = Value
         RebindControls()
      End Set
   End Property

   Public m_PrevForm As Form

   '**************************************************
   ' Form Entry and Initialization functions
   '**************************************************
   Public Sub DoFormDisplay(ByRef iProjID As Short, ByRef iSponID As Short, ByRef iSiteID As Short, ByRef iMeasID As Short)

      ' First, make sure the finish button is disabled
      SpcNavBar1.FinishEnabled = False

      ' The flag stays True for the whole header and data load, so the values filled in here are
      ' written while it is set.
      bModifiedInit = True

      iCurProjID = iProjID
      iCurSponID = iSponID
      iCurSiteID = iSiteID
      iCurMeasureID = iMeasID

      ' Set Form Header
      SetFormHeader(Me, "Pulse Cooling for Injection Molders", "Sheet 2 of 3")

      ' Load Data From Database
      LoadData()

      bModifiedInit = False

      ' And finally, show it
      Me.Visible = True

      ' Finally, process step by step entry, if enabled
      If iEntryMode = DataEntryMode.MODE_STEP Then
         ' In step-by-step mode, OK moves straight on to the next sheet.
         If ProcessStepByStep(Me) = DialogResult.OK Then
            cmdNextPage_Click(Me, New System.EventArgs())
         End If
      End If


   End Sub

   Private Sub LoadData()

      ' Get Site name
      lblSiteName.Text = LookupStringField("Name", "Site", "ID=" & CStr(iCurSiteID), "", WorkingDatabase)
      ' Get Measure Name
      lblMeasureName.Text = LookupStringField("Name", "Measure", "ID=" & CStr(iCurMeasureID), "", WorkingDatabase)

      ' Unbind the controls
      UnbindControls()

      ' Read Existing data, if it exists
      If iCurMeasureID > 0 Then
         ' This call needs m_PCDMeasure to be set already, normally through PCDMeas by the
         ' previous sheet.
         m_PCDMeasure.LoadFromDatabase(iCurMeasureID, WorkingDatabase)
      Else
         ' Need to create a new measure object
         m_PCDMeasure = New PCDMeasure
      End If

      ' The text boxes bind to this Site object, not to the measure itself.
      m_PCDData = m_PCDMeasure.Site

      ' Set data bindings
      RebindControls()

   End Sub

   Private Sub SaveData()

      ' check 'required' fields
      If GetMissingFields(Me) <> "" Then
         ' The missing-data flag is recorded on every save, so Back and Home store incomplete
         ' sheets too.
         SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, True)
      Else
         SetMissingData(Me.Name, iCurMeasureID, GlobalVars.FormType.FORM_MEASURE, False)
      End If

      ' Unbind the controls
      UnbindControls()

      ' write data to database
      m_PCDMeasure.SaveToDatabase(iCurMeasureID, WorkingDatabase)

      ' And finally, rebind the controls
      RebindControls()

   End Sub

   Private Sub cmdCancel_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.BackClicked

      ' Save the data
      SaveData()

      ' save current window position
      SavePosition(Me, False)

      ' update the display of the previous sheet
      Call frmPCD1.DefInstance.UpdateFormDisplay()

      ' Unbind the controls
      UnbindControls()

      GotoPrevPage(Me)

   End Sub

   Private Sub cmdHelp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HelpClicked
      HandleHelpButton(Me, "")
   End Sub

   Private Sub cmdMainPage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.HomeClicked

      ' Save the data
      SaveData()

      ' save current window position
      SavePosition(Me, False)

      ' and now close the form and go to main page
      GotoMainPage(Me)

   End Sub

   Private Sub cmdOK_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.FinishClicked

   End Sub

   ''' <summary>
   ''' After the copy to the master database, the data is reloaded so the controls bind to fresh
   ''' values.
   ''' </summary>
   Private Sub cmdSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SpcNavBar1.SaveClicked

      ' Save the data
      SaveData()

      ' Finally, copy the data from the working database to the master
      ' database
      CopyFromWorkingDB(Nothing)

      ' Reload the data
      LoadData()

   End Sub

   Private Sub Form_Activated(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Activated

      ' Position the form
      PositionForm(Me, False)

   End Sub

   Private Sub Form_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Deactivate
      Call SavePosition(Me, False)
   End Sub

   Private Sub Form_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load

      ' Set our color scheme
      SetFormColors(Me)

      ' Position the form
      PositionForm(Me, False)

      ' Set the tooltips on the form
      SetToolTips(Me)

      ' DoFormDisplay loads again after this; LoadData unbinds first, so repeated loads do not
      ' stack bindings.
      LoadData()

   End Sub

   ' Handle Form closing event
   Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
      ' The close box and system-menu Close arrive as WM_SYSCOMMAND with SC_CLOSE; when
      ' HandleQueryUnload returns False the message is dropped and the form stays open.
      If m.Msg = WM_SYSCOMMAND AndAlso (m.WParam.ToInt32() And &HFFF0) = SC_CLOSE AndAlso Not HandleQueryUnload(Me) Then
         Exit Sub
      End If
      MyBase.WndProc(m)
   End Sub

   '*********************************
   ' Grid and Data related functions
   '*********************************

   Private Sub UnbindControls()
      Dim Control As Control

      For Each Control In Me.Controls
         ' Bindings must be cleared before RebindControls adds them again, because WinForms
         ' refuses a second binding on the same Text property. Only top-level controls are
         ' cleared, which covers the three text boxes.
         Control.DataBindings.Clear()
      Next
   End Sub

   Private Sub RebindControls()

      ' With no data object the text boxes stay unbound and keep whatever text they had.
      If Not m_PCDData Is Nothing Then
         txtPCDManufacturer.DataBindings().Add("Text", m_PCDData, "PCDManufacturer")
         txtPCDModel.DataBindings().Add("Text", m_PCDData, "PCDModel")
         txtPCDSerial.DataBindings().Add("Text", m_PCDData, "PCDSerial")
      End If

   End Sub

   Private Sub cmdNextPage_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SpcNavBar1.NextClicked

      ' Only Next is blocked by missing required fields.
      If Not CheckRequired(Me) Then Exit Sub

      ' Save the data
      SaveData()

      ' save current window position
      SavePosition(Me, False)

      ' Now load the next page
      frmPCD3.DefInstance.PCDMeas = m_PCDMeasure

      frmPCD3.DefInstance.Show()

      ' Save our previous form information
      PushForm(Me)

      ' Save a reference to the form that came before this one
      frmPCD3.DefInstance.m_PrevForm = Me

      ' Finally, hide ourselves so that the next form appears
      ' to take our place
      Me.Visible = False

      ' The next sheet receives the same IDs, so all three sheets work on one measure.
      frmPCD3.DefInstance.DoFormDisplay(iCurProjID, iCurSponID, iCurSiteID, iCurMeasureID)

   End Sub
End Class
