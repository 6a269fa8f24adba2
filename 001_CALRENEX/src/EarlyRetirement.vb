''' <summary>
''' Runs the early-retirement questionnaire for a measure, stores the answers, and decides which
''' savings calculation methods the measure may use. ShowQuestionnaire picks a question sequence by
''' measure type and prompts through the shared input dialogs. From the equipment's age it works out
''' the remaining useful life, then sets three flags: early retirement, allow prescribed and force
''' prescribed. getCalcMethodsToStrArr turns those flags into the list of calculation methods to
''' offer. LoadFromDatabase and SaveToDatabase keep the same state in one Measure row, packing the
''' booleans into two bit-flag columns. The caller should set Type and ProjectYear before showing
''' the questionnaire, because the branch taken and the life arithmetic depend on them.
''' </summary>
Module EarlyRetirement

	' The following class handles collection of responses to questions
	' necessary to determine Early Retirement applicability.

	Public Class EarlyRetirementQuestionnaire

		' Retirement Parameters. All Values are in Years

		Private m_Type As MeasureType
		''' <summary>
		''' Year the remaining-life arithmetic measures equipment age against; ShowQuestionnaire
		''' never sets it, so it must be assigned beforehand.
		''' </summary>
		Private m_ProjectYear As Integer
		''' <summary>
		''' Read only by AllowPrescribed, where PROJECT_SMALL overrides the stored allow flag.
		''' </summary>
		Private m_CustomerType As ProjectType
		''' <summary>
		''' Expected life in years for the chosen equipment category; zero for branches that do no
		''' life calculation.
		''' </summary>
		Private m_UsefulLife As Integer
		''' <summary>
		''' Zero means unknown; the value is also offered back as the default answer the next time
		''' the questionnaire runs.
		''' </summary>
		Private m_YearBuilt As Integer
		''' <summary>
		''' Zero means never rebuilt, which IsRebuilt and the remaining-life formula both rely on.
		''' </summary>
		Private m_YearRebuilt As Integer
		''' <summary>
		''' Always clamped to zero or more by ShowQuestionnaire; five or more is what turns on early
		''' retirement.
		''' </summary>
		Private m_RemainingLife As Integer
		''' <summary>
		''' Shared answer slots whose meaning depends on m_Type. Question1 holds motor HP for motor
		''' and VSD, the category index for HVAC, or the chosen text for lighting control, process
		''' chiller and boiler. Question2 holds the cool system ID for HVAC or the BTU/hr rating for
		''' boiler. Question3 is only loaded, saved and restored.
		''' </summary>
		Private m_Question1, m_Question2, m_Question3 As Object
		''' <summary>
		''' Bit 1 of the EarlyRetirement column when persisted.
		''' </summary>
		Private m_HasEarlyRetirement As Boolean

		' Has Upstream Savings is to track if savings created elsewhere, not just prescriptive measures
		' i.e. lighting hours decrease, new scrubber, ventilation decrease
		Private m_HasUpstream As Boolean
		''' <summary>
		''' Bit 1 of PrescribedFlags; stored as given, but read through AllowPrescribed so that
		''' small projects see False.
		''' </summary>
		Private m_AllowPrescribed As Boolean
		''' <summary>
		''' Bit 2 of PrescribedFlags; when True the calculation-method list is limited to
		''' prescribed, or is empty if prescribed is not allowed.
		''' </summary>
		Private m_ForcePrescribed As Boolean

		Public Property Type() As MeasureType
			Get
				Type = m_Type
			End Get
			Set(ByVal Value As MeasureType)
				m_Type = Value
			End Set
		End Property

		''' <summary>
		''' True for exactly the twelve types that have their own branch in ShowQuestionnaire; every
		''' other type falls to its Case Else.
		''' </summary>
		Public ReadOnly Property HasQuestionnaire() As Boolean
			Get
				If (m_Type = MeasureType.TYPE_HVAC) Or _
					 (m_Type = MeasureType.TYPE_VSD) Or _
					 (m_Type = MeasureType.TYPE_MOTOR) Or _
					 (m_Type = MeasureType.TYPE_BOILER) Or _
					 (m_Type = MeasureType.TYPE_LIGHTING) Or _
					 (m_Type = MeasureType.TYPE_LIGHTING_CONTROL) Or _
					 (m_Type = MeasureType.TYPE_AGRICULTURE) Or _
					 (m_Type = MeasureType.TYPE_FOOD_SVC) Or _
					 (m_Type = MeasureType.TYPE_REFRIGERATION) Or _
					 (m_Type = MeasureType.TYPE_GENERAL) Or _
					 (m_Type = MeasureType.TYPE_WET_CLEANING) Or _
					 (m_Type = MeasureType.TYPE_PROCESS_CHILLER) Then
					HasQuestionnaire = True
				Else
					HasQuestionnaire = False
				End If
			End Get
		End Property

		Public Property ProjectYear() As Integer
			Get
				ProjectYear = m_ProjectYear
			End Get
			Set(ByVal Value As Integer)
				m_ProjectYear = Value
			End Set
		End Property

		Public Property CustomerType() As ProjectType
			Get
				CustomerType = m_CustomerType
			End Get
			Set(ByVal Value As ProjectType)
				m_CustomerType = Value
			End Set
		End Property

		Public ReadOnly Property UsefulLife() As Integer
			Get
				UsefulLife = m_UsefulLife
			End Get
		End Property

		Public ReadOnly Property YearBuilt() As Integer
			Get
				YearBuilt = m_YearBuilt
			End Get
		End Property

		Public ReadOnly Property IsRebuilt() As Boolean
			Get
				' Any positive year counts as rebuilt, so the Yes/No prompts default to Yes after
				' a rebuild year has been recorded.
				IsRebuilt = IIf(m_YearRebuilt > 0, True, False)
			End Get
		End Property

		Public ReadOnly Property YearRebuilt() As Integer
			Get
				YearRebuilt = m_YearRebuilt
			End Get
		End Property

		Public ReadOnly Property RemainingLife() As Integer
			Get
				RemainingLife = m_RemainingLife
			End Get
		End Property

		''' <summary>
		''' The getter returns zero unless the type is MOTOR or VSD, because Question1 holds other
		''' answers for other types; the setter writes Question1 regardless of type.
		''' </summary>
		Public Property MotorSize() As Double
			Get
				If m_Type = MeasureType.TYPE_MOTOR Or m_Type = MeasureType.TYPE_VSD Then
					MotorSize = SafeCDbl(m_Question1)
				Else
					MotorSize = 0
				End If
			End Get
			Set(ByVal Value As Double)
				m_Question1 = Value
			End Set
		End Property

		''' <summary>
		''' Returns the CoolSystemType ID stored in Question2, not an early-retirement category;
		''' ShowQuestionnaire looks the category up from this ID.
		''' </summary>
		Public ReadOnly Property CoolType() As Integer
			Get
				If m_Type = MeasureType.TYPE_HVAC Then
					CoolType = SafeCInt(m_Question2)
				Else
					CoolType = 0
				End If
			End Get
		End Property

		Public ReadOnly Property ControlType() As String
			Get
				If m_Type = MeasureType.TYPE_LIGHTING_CONTROL Then
					ControlType = SafeCStr(m_Question1)
				Else
					ControlType = ""
				End If
			End Get
		End Property

		Public ReadOnly Property ProcessCoolingType() As String
			Get
				If m_Type = MeasureType.TYPE_PROCESS_CHILLER Then
					ProcessCoolingType = SafeCStr(m_Question1)
				Else
					ProcessCoolingType = ""
				End If
			End Get
		End Property

		Public ReadOnly Property BoilerApplication() As String
			Get
				If m_Type = MeasureType.TYPE_BOILER Then
					BoilerApplication = SafeCStr(m_Question1)
				Else
					BoilerApplication = ""
				End If
			End Get
		End Property

		Public ReadOnly Property BoilerSize() As Double
			Get
				If m_Type = MeasureType.TYPE_BOILER Then
					BoilerSize = SafeCDbl(m_Question2)
				Else
					BoilerSize = 0
				End If
			End Get
		End Property

		Public ReadOnly Property HasEarlyRetirement() As Boolean
			Get
				HasEarlyRetirement = m_HasEarlyRetirement
			End Get
		End Property

		''' <summary>
		''' Small projects never get the prescribed option, whatever flag was stored or loaded.
		''' </summary>
		Public ReadOnly Property AllowPrescribed() As Boolean
			Get
				If m_CustomerType = ProjectType.PROJECT_SMALL Then
					AllowPrescribed = False
				Else
					AllowPrescribed = m_AllowPrescribed
				End If
			End Get
		End Property

		Public ReadOnly Property ForcePrescribed() As Boolean
			Get
				ForcePrescribed = m_ForcePrescribed
			End Get
		End Property

		''' <summary>
		''' Returns Ok, Yes or No when the sequence finished, or another result when the user backed
		''' out. On a backed-out run, AllowCancel True restores every answer and flag from the
		''' snapshot taken at entry. With AllowCancel False the result becomes Cancel, prescribed is
		''' forced but not allowed, and answers already written earlier in the branch stay as
		''' written.
		''' </summary>
		Public Function ShowQuestionnaire(Optional ByVal AllowCancel As Boolean = False) As MsgBoxResult
			Dim Reply, SQL, Q1 As String
			Dim Q2Array() As String
			Dim CoolType As CoolSystemERCategory
			Dim MsgBoxEx As New HyperlinkMessageBox
			Dim ELRetQuestionnaireDialog As New PrescribedListDialog
			Dim rs As ADODB.Recordset
			Dim MsgResult As MsgBoxResult

			Dim LastAnswers As EarlyRetirementQuestionnaire

			' Shallow snapshot taken before any prompt so a cancelled run can be rolled back. It
			' is enough because the branches replace the Question objects instead of changing them
			' in place.
			LastAnswers = Me.MemberwiseClone()
			' Branches that ask nothing, such as Case Else, leave Ok here, so they never trigger
			' the cancel handling below.
			MsgResult = MsgBoxResult.Ok

			Select Case m_Type
				Case MeasureType.TYPE_LIGHTING

					m_HasEarlyRetirement = False
					m_UsefulLife = 0
					m_RemainingLife = 0
					' Yes means the prescribed path is required, No means the customized path; any
					' other reply leaves the flags untouched for the cancel handling.
					MsgResult = ELRetQuestionnaireDialog.DoQuestion(m_Type)

					If MsgResult = MsgBoxResult.Yes Then
						m_AllowPrescribed = True
						m_ForcePrescribed = True
					ElseIf MsgResult = MsgBoxResult.No Then
						m_AllowPrescribed = False
						m_ForcePrescribed = False
					Else
						Exit Select
					End If

				Case MeasureType.TYPE_LIGHTING_CONTROL

					m_HasEarlyRetirement = False
					m_UsefulLife = 0
					m_RemainingLife = 0

					Q1 = "What type of controls are you installing?"
					Q2Array = New String() {"EMS", "Time Clock", "Occupancy Sensor", "Photocell"}
					MsgResult = GetComboInput(Q1, Me.ControlType, Q2Array, Nothing, "", Reply)

					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If

					m_Question1 = Reply
					' Only EMS controls go the customized route; the other three control types are
					' forced to prescribed.
					If Reply = "EMS" Then
						m_AllowPrescribed = False
						m_ForcePrescribed = False
					Else
						m_AllowPrescribed = True
						m_ForcePrescribed = True
					End If

				Case MeasureType.TYPE_HVAC
					Q2Array = New String() {"Packaged Air Conditioner larger than 2 tons or Chiller", _
																	"Packaged Terminal Air Conditioner", _
																	"Advanced Evaporative Cooler"}

					Q1 = "Please select one of the following categories."
					' The stored category index is clamped into 0..2 before use as the default;
					' for example, a stored 5 selects the third entry and a negative value selects
					' the first.
					MsgResult = GetComboInput(Q1, Q2Array(Math.Max(0, Math.Min(SafeCInt(m_Question1), Q2Array.Length - 1))), Q2Array, Nothing, "", Reply)
					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If

					' Stores the position of the reply in the list, not its text, so the default
					' lookup above can find it again.
					m_Question1 = Array.IndexOf(Q2Array, Reply)

					' Before 2005 the query adds a DEPFlag column that lists IDs 21 to 46 after
					' all others; otherwise rows follow the table's SortOrder.
					If iProjectYear < 2005 Then
						SQL = "SELECT Name, ID, 0 AS DEPFlag FROM CoolSystemType WHERE ((ID<21) OR (ID>46)) UNION SELECT Name, ID, 1 AS DEPFlag FROM CoolSystemType WHERE ((ID>20) AND (ID<47)) ORDER BY DEPFlag, ID"
					Else
						SQL = "SELECT Name, ID FROM CoolSystemType ORDER BY SortOrder"
					End If

					Q1 = "Please select the type of AC unit being replaced"

					' Only the large packaged or chiller category gets the age questions; the
					' other two categories fall to the Else below and are forced to prescribed.
					If m_Type = MeasureType.TYPE_HVAC And Reply = "Packaged Air Conditioner larger than 2 tons or Chiller" Then

						rs = WorkingDatabase.Execute(SQL)
						MsgResult = GetComboInputDB(Q1, Id2Name(m_Question2, "CoolSystemType"), rs, Nothing, "", Reply)
						rs.Close()
						rs = Nothing

						If MsgResult <> MsgBoxResult.Ok Then
							Exit Select
						End If

						m_Question2 = Name2ID(Reply, "CoolSystemType")
						' Me.CoolType reads the ID just stored in Question2, so the category
						' lookup has to follow that assignment; a missing row yields category 0.
						CoolType = LookupIntegerField("EarlyRetirementCategory", "CoolSystemType", "ID=" & Me.CoolType, 0, Nothing)

						MsgResult = GetTextInput("What year was the existing unit manufactured?", CStr(m_YearBuilt), Nothing, "", Reply, 0)
						If MsgResult <> MsgBoxResult.Ok Then
							Exit Select
						End If
						m_YearBuilt = SafeCInt(Reply)

						' Expected life by category before any rebuild. A category outside these
						' seven leaves m_UsefulLife as it was.
						Select Case CoolType

							Case CoolSystemERCategory.CAT_SMALL_PACKAGED
								m_UsefulLife = 15

							Case CoolSystemERCategory.CAT_MEDIUM_PACKAGED
								m_UsefulLife = 15

							Case CoolSystemERCategory.CAT_LARGE_PACKAGED
								m_UsefulLife = 15

							Case CoolSystemERCategory.CAT_RECIPROCATING_CHILLER
								m_UsefulLife = 20

							Case CoolSystemERCategory.CAT_CENTRIFUGAL_CHILLER
								m_UsefulLife = 23

							Case CoolSystemERCategory.CAT_ABSORPTION_CHILLER
								m_UsefulLife = 23

							Case CoolSystemERCategory.CAT_FRICTIONLESS_CHILLER
								m_UsefulLife = 23

						End Select

						MsgResult = GetComboInput("Has the existing unit ever been overhauled or rebuilt?", IIf(IsRebuilt, "Yes", "No"), _
							New String() {"Yes", "No"}, Nothing, _
							"", Reply)
						If MsgResult <> MsgBoxResult.Ok Then
							Exit Select
						End If

						If Reply = "Yes" Then

							' A rebuild shortens the life measured from the rebuild year: packaged
							' units go from 15 to 11, reciprocating chillers from 20 to 15 and the
							' other chillers from 23 to 17.
							Select Case CoolType

								Case CoolSystemERCategory.CAT_SMALL_PACKAGED, CoolSystemERCategory.CAT_MEDIUM_PACKAGED, CoolSystemERCategory.CAT_LARGE_PACKAGED
									m_UsefulLife = 11

								Case CoolSystemERCategory.CAT_RECIPROCATING_CHILLER
									m_UsefulLife = 15

								Case CoolSystemERCategory.CAT_CENTRIFUGAL_CHILLER, CoolSystemERCategory.CAT_ABSORPTION_CHILLER, CoolSystemERCategory.CAT_FRICTIONLESS_CHILLER
									m_UsefulLife = 17

							End Select

							MsgResult = GetTextInput("What year was the existing unit last overhauled or rebuilt?", CStr(m_YearRebuilt), Nothing, "", Reply, 0)
							If MsgResult <> MsgBoxResult.Ok Then
								Exit Select
							End If

							m_YearRebuilt = SafeCInt(Reply)
						Else
							m_YearRebuilt = 0
						End If

						' Age is the smaller of years since manufacture and years since rebuild;
						' with no rebuild the year is 0, so the second term is huge and the first
						' wins. Example: project 2010, built 2000, no rebuild, life 15 gives 15 −
						' 10 = 5. With a rebuild in 2006 and life 11 it gives 11 − min(10, 4) = 7.
						m_RemainingLife = Math.Max(0, m_UsefulLife - Math.Min(m_ProjectYear - m_YearBuilt, m_ProjectYear - m_YearRebuilt))

						' NON-RES - SW2230: Manual Table 18 - Frictionless chillers not eligible for Early Retirement
						If CoolType = CoolSystemERCategory.CAT_FRICTIONLESS_CHILLER Then
							' Tested before remaining life, so a frictionless chiller never
							' qualifies however new it is.
							m_HasEarlyRetirement = False
							m_AllowPrescribed = False
							m_ForcePrescribed = False
						ElseIf m_RemainingLife >= 5 Then
							m_HasEarlyRetirement = True
							m_AllowPrescribed = False
							m_ForcePrescribed = False
						Else
							m_HasEarlyRetirement = False
							' No Incentive for replacements of small packaged and medium packaged AC units
							If CoolType = CoolSystemERCategory.CAT_SMALL_PACKAGED Or CoolType = CoolSystemERCategory.CAT_MEDIUM_PACKAGED Then
								' Small and medium packaged units that do not qualify get a notice
								' and are forced to prescribed without being allowed it, which
								' leaves getCalcMethodsToStrArr with an empty list.
								MsgBoxEx.ShowMessageWithLink("This measure does not qualify for Statewide Customized Offering incentives.  " & _
																						 "For more information, see manual sections 1.4.1 - 1.4.3.", _
																						 "www.utility.example", MsgBoxStyle.OkOnly, "CALRENEX", Nothing)
								m_AllowPrescribed = False
								'This  is a Design-Assistance only
								m_ForcePrescribed = True
							Else
								m_AllowPrescribed = False
								m_ForcePrescribed = False
							End If
						End If

					Else
						' The other two HVAC categories skip the age questions and go straight to
						' prescribed.
						m_HasEarlyRetirement = False
						m_AllowPrescribed = True
						m_ForcePrescribed = True
					End If

				Case MeasureType.TYPE_PROCESS_CHILLER

					Q1 = "Please select the type of Compressor unit being replaced"
					MsgResult = GetComboInput(Q1, ProcessCoolingType, New String() {"Centrifugal", "Reciprocating", "Rotary Screw", "Scroll"}, Nothing, "", Reply)

					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If

					' The compressor text is stored as the answer; the category below only chooses
					' the life values and is not saved.
					m_Question1 = Reply

					Select Case Reply

						Case "Centrifugal"
							CoolType = CoolSystemERCategory.CAT_CENTRIFUGAL_CHILLER

						Case "Reciprocating"
							CoolType = CoolSystemERCategory.CAT_RECIPROCATING_CHILLER

						' Rotary screw and scroll compressors reuse the absorption chiller lives
						' of 23 years, or 17 after a rebuild.
						Case "Rotary Screw", "Scroll"
							CoolType = CoolSystemERCategory.CAT_ABSORPTION_CHILLER

					End Select

					MsgResult = GetTextInput("What year was the existing unit manufactured?", CStr(m_YearBuilt), Nothing, "", Reply, 0)
					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If
					m_YearBuilt = SafeCInt(Reply)

					Select Case CoolType

						Case CoolSystemERCategory.CAT_RECIPROCATING_CHILLER
							m_UsefulLife = 20

						Case CoolSystemERCategory.CAT_CENTRIFUGAL_CHILLER, _
								 CoolSystemERCategory.CAT_ABSORPTION_CHILLER
							m_UsefulLife = 23

					End Select

					MsgResult = GetComboInput("Has the existing unit ever been overhauled or rebuilt?", IIf(IsRebuilt, "Yes", "No"), _
						New String() {"Yes", "No"}, Nothing, _
						"", Reply)
					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If

					If Reply = "Yes" Then

						Select Case CoolType

							Case CoolSystemERCategory.CAT_RECIPROCATING_CHILLER
								m_UsefulLife = 15

							Case CoolSystemERCategory.CAT_CENTRIFUGAL_CHILLER, _
									CoolSystemERCategory.CAT_ABSORPTION_CHILLER
								m_UsefulLife = 17

						End Select

						MsgResult = GetTextInput("What year was the existing unit last overhauled or rebuilt?", CStr(m_YearRebuilt), Nothing, "", Reply, 0)
						If MsgResult <> MsgBoxResult.Ok Then
							Exit Select
						End If
						m_YearRebuilt = SafeCInt(Reply)

					Else
						m_YearRebuilt = 0
					End If

					m_RemainingLife = Math.Max(0, m_UsefulLife - Math.Min(m_ProjectYear - m_YearBuilt, m_ProjectYear - m_YearRebuilt))

					' Both outcomes turn prescribed off; the only difference is whether the Early
					' Retirement method is offered.
					If m_RemainingLife >= 5 Then
						m_HasEarlyRetirement = True
						m_AllowPrescribed = False
						m_ForcePrescribed = False
					Else
						m_HasEarlyRetirement = False
						m_AllowPrescribed = False
						m_ForcePrescribed = False
					End If

				Case MeasureType.TYPE_VSD

					' The motor sizes offered come from the distinct HP values in EPACTEfficiency,
					' in ascending order.
					rs = WorkingDatabase.Execute("SELECT DISTINCT HP FROM EPACTEfficiency ORDER BY HP")

					MsgResult = GetComboInputDB("What size is the existing motor (HP)?", CStr(MotorSize), rs, Nothing, "", Reply)
					rs.Close()
					rs = Nothing

					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If
					m_Question1 = SafeCDbl(Reply)

					' MotorSize now reads the answer just stored; 100 HP or less is forced to
					' prescribed, and larger drives go customized. Neither case is early
					' retirement.
					If MotorSize <= 100 Then
						m_HasEarlyRetirement = False
						m_UsefulLife = 0
						m_RemainingLife = 0
						m_AllowPrescribed = True
						m_ForcePrescribed = True
					Else
						m_HasEarlyRetirement = False
						m_UsefulLife = 0
						m_RemainingLife = 0
						m_AllowPrescribed = False
						m_ForcePrescribed = False
					End If

				Case MeasureType.TYPE_MOTOR

					rs = WorkingDatabase.Execute("SELECT DISTINCT HP FROM EPACTEfficiency ORDER BY HP")

					MsgResult = GetComboInputDB("What size is the existing motor (HP)?", CStr(MotorSize), rs, Nothing, "", Reply)
					rs.Close()
					rs = Nothing

					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If
					m_Question1 = SafeCDbl(Reply)

					' Base life of an unrewound motor; a rewind cuts it to 13 years, counted from
					' the rewind year.
					m_UsefulLife = 18

					MsgResult = GetTextInput("What year was the existing motor manufactured?", CStr(m_YearBuilt), Nothing, "", Reply, 0)
					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If
					m_YearBuilt = SafeCInt(Reply)

					MsgResult = GetComboInput("Has the existing motor been rewound?", IIf(IsRebuilt, "Yes", "No"), New String() {"Yes", "No"}, Nothing, "", Reply)
					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If

					If Reply = "Yes" Then

						m_UsefulLife = 13

						MsgResult = GetTextInput("What year was the existing motor rewound?", CStr(m_YearRebuilt), Nothing, "", Reply, 0)
						If MsgResult <> MsgBoxResult.Ok Then
							Exit Select
						End If
						m_YearRebuilt = SafeCInt(Reply)

					Else
						m_YearRebuilt = 0
					End If

					' Example: project 2010, built 2000, not rewound gives 18 − 10 = 8, which
					' qualifies. Rewound in 2008 gives 13 − min(10, 2) = 11.
					m_RemainingLife = Math.Max(0, m_UsefulLife - Math.Min(m_ProjectYear - m_YearBuilt, m_ProjectYear - m_YearRebuilt))

					If m_RemainingLife >= 5 Then
						m_HasEarlyRetirement = True
						m_AllowPrescribed = False
						m_ForcePrescribed = False
					Else
						m_HasEarlyRetirement = False
						' A motor that does not qualify and is over 200 HP still goes customized;
						' 200 HP or less gets the notice and is forced to prescribed without being
						' allowed it.
						If MotorSize > 200 Then
							m_AllowPrescribed = False
							m_ForcePrescribed = False
						Else
							MsgBoxEx.ShowMessageWithLink("This measure does not qualify for Statewide Customized Offering incentives.  " & _
																					 "For more information, see manual sections 1.4.1 - 1.4.3.", _
																					 "www.utility.example", MsgBoxStyle.OkOnly, "CALRENEX", Nothing)
							m_AllowPrescribed = False
							' This  is a Design-Assistance only
							m_ForcePrescribed = True
						End If
					End If

				Case MeasureType.TYPE_BOILER
					Q1 = "What type of application is this?"

					MsgResult = GetComboInput(Q1, BoilerApplication, _
						New String() {"Replace Process Boiler(s)", "Add Process Boiler Economizer", "Replace Space Heating Boiler(s)", "Water Heater"}, Nothing, "", Reply)

					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If

					m_Question1 = Reply

					' Uses iProjectYear rather than m_ProjectYear for the 2005 cutoff. Process
					' boiler replacement from 2005 on falls to the size question below, together
					' with space heating.
					If Reply = "Replace Process Boiler(s)" And iProjectYear < 2005 Then
						m_HasEarlyRetirement = False
						m_UsefulLife = 0
						m_RemainingLife = 0
						m_AllowPrescribed = True
						m_ForcePrescribed = True

					ElseIf Reply = "Add Process Boiler Economizer" Then
						m_HasEarlyRetirement = False
						m_UsefulLife = 0
						m_RemainingLife = 0
						m_AllowPrescribed = False
						m_ForcePrescribed = False

					ElseIf Reply = "Water Heater" Then
						m_HasEarlyRetirement = False
						m_UsefulLife = 0
						m_RemainingLife = 0
						m_AllowPrescribed = True
						m_ForcePrescribed = True

					Else

						MsgResult = GetTextInput("What is the input rating (BTU/hr) of the proposed boiler?", CStr(BoilerSize), Nothing, "", Reply, 0)
						If MsgResult <> MsgBoxResult.Ok Then
							Exit Select
						End If

						m_Question2 = SafeCDbl(Reply)

						' Proposed input ratings under 2,500,000 BTU/hr go prescribed; larger ones
						' go customized. Neither is early retirement.
						If BoilerSize < 2500000 Then
							m_HasEarlyRetirement = False
							m_UsefulLife = 0
							m_RemainingLife = 0
							m_AllowPrescribed = True
							m_ForcePrescribed = True
						Else
							m_HasEarlyRetirement = False
							m_UsefulLife = 0
							m_RemainingLife = 0
							m_AllowPrescribed = False
							m_ForcePrescribed = False
						End If

					End If

				Case MeasureType.TYPE_GENERAL, MeasureType.TYPE_FOOD_SVC, _
						 MeasureType.TYPE_REFRIGERATION, MeasureType.TYPE_AGRICULTURE

					m_HasEarlyRetirement = False
					m_UsefulLife = 0
					m_RemainingLife = 0
					' Same Yes/No handling as lighting, shared by these four types.
					MsgResult = ELRetQuestionnaireDialog.DoQuestion(m_Type)
					If MsgResult = MsgBoxResult.Yes Then
						m_AllowPrescribed = True
						m_ForcePrescribed = True
					ElseIf MsgResult = MsgBoxResult.No Then
						m_AllowPrescribed = False
						m_ForcePrescribed = False
					Else
						Exit Select
					End If

				Case MeasureType.TYPE_WET_CLEANING

					' Early retirement is enabled for washers/extractors that are less than 13
					' years old.
					m_UsefulLife = 13

					' No rebuild question is asked, so the rebuild year is set to zero and age is
					' measured only from manufacture. Example: project 2010, built 2003 gives 13 −
					' 7 = 6, which qualifies.
					MsgResult = GetTextInput("What year was the existing equipment manufactured?", CStr(m_YearBuilt), Nothing, "", Reply, 0)
					If MsgResult <> MsgBoxResult.Ok Then
						Exit Select
					End If
					m_YearBuilt = SafeCInt(Reply)

					m_YearRebuilt = 0

					m_RemainingLife = Math.Max(0, m_UsefulLife - Math.Min(m_ProjectYear - m_YearBuilt, m_ProjectYear - m_YearRebuilt))

					If m_RemainingLife >= 5 Then 'Using 5 years based on manual section 6.4 guidance.
						m_HasEarlyRetirement = True
						m_AllowPrescribed = False
						m_ForcePrescribed = False
					Else
						m_HasEarlyRetirement = False
						m_AllowPrescribed = False
						m_ForcePrescribed = False
					End If

				' Types outside the questionnaire get no early retirement and neither prescribed
				' flag.
				Case Else
					' For these technologies, there are no early retirement allowed at this time.
					' Each can be scheduled separately if necessary.
					m_HasEarlyRetirement = False
					m_UsefulLife = 0
					m_RemainingLife = 0
					m_AllowPrescribed = False
					m_ForcePrescribed = False

			End Select

			' Any result other than Ok, Yes or No means a prompt was dismissed partway, and the
			' Exit Select jumps above land here.
			If MsgResult <> MsgBoxResult.Ok And MsgResult <> MsgBoxResult.Yes And MsgResult <> MsgBoxResult.No Then
				If AllowCancel = False Then
					MsgResult = MsgBoxResult.Cancel
					m_AllowPrescribed = False
					m_ForcePrescribed = True
				Else
					m_Question1 = LastAnswers.m_Question1
					m_Question2 = LastAnswers.m_Question2
					m_Question3 = LastAnswers.m_Question3
					m_RemainingLife = LastAnswers.m_RemainingLife
					m_UsefulLife = LastAnswers.m_UsefulLife
					m_YearBuilt = LastAnswers.m_YearBuilt
					m_YearRebuilt = LastAnswers.m_YearRebuilt
					m_HasUpstream = LastAnswers.m_HasUpstream
					m_AllowPrescribed = LastAnswers.m_AllowPrescribed
					m_ForcePrescribed = LastAnswers.m_ForcePrescribed
					m_HasEarlyRetirement = LastAnswers.m_HasEarlyRetirement
				End If
			End If

			ShowQuestionnaire = MsgResult

		End Function

		''' <summary>
		''' A forced but not allowed state returns an empty array. Allowed prescribed comes first,
		''' and forcing stops there. Otherwise early retirement is offered alone, or else measured
		''' savings plus optional engineering calculations. This reads the raw allow flag, not the
		''' property that blocks small projects.
		''' </summary>
		Public Function getCalcMethodsToStrArr(ByVal AllowEngineeringCalcs As Boolean) As String()
			Dim CalcMethodsCol As New ArrayList
			If m_ForcePrescribed = False Or m_AllowPrescribed Then
				If m_AllowPrescribed Then CalcMethodsCol.Add(CalcMethodID2Name(CalcMethod.METHOD_PRESCRIBED))
				If Me.ForcePrescribed = False Then
					If Me.m_HasEarlyRetirement Then
						CalcMethodsCol.Add("Early Retirement")
					Else
						'Measured savings calculations are not allowed for: AG, FS, RF, and GF
						If m_Type = MeasureType.TYPE_AGRICULTURE Or _
							 m_Type = MeasureType.TYPE_FOOD_SVC Or _
							 m_Type = MeasureType.TYPE_REFRIGERATION Or _
							 m_Type = MeasureType.TYPE_GENERAL Then
							'Do Not add Measured savings option to methods list
						Else
							CalcMethodsCol.Add(CalcMethodID2Name(CalcMethod.METHOD_MEASURED_SAVINGS))
						End If
						If AllowEngineeringCalcs Then
							CalcMethodsCol.Add(CalcMethodID2Name(CalcMethod.METHOD_GENERAL))
						End If
					End If
				End If
			End If

			getCalcMethodsToStrArr = CalcMethodsCol.ToArray(GetType(String))
		End Function

		Public Sub LoadFromDatabase(ByRef iID As Short, ByVal CurDB As ADODB.Connection)

			Dim rs As New ADODB.Recordset
			Dim flags As Integer

			' Opens the row with a pessimistic lock; when no row matches, every field keeps its
			' previous value.
			rs.Open("SELECT * FROM Measure WHERE ID=" & iID, CurDB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

			If rs.EOF = False Then

				' A null column resets the answer to an empty string and the numeric fields to
				' zero, so stale values do not carry over from an earlier load.
				If IsDBNull(rs.Fields("Questionnaire1").Value) = False Then
					m_Question1 = rs.Fields("Questionnaire1").Value
				Else
					m_Question1 = ""
				End If

				If IsDBNull(rs.Fields("Questionnaire2").Value) = False Then
					m_Question2 = rs.Fields("Questionnaire2").Value
				Else
					m_Question2 = ""
				End If

				If IsDBNull(rs.Fields("Questionnaire3").Value) = False Then
					m_Question3 = rs.Fields("Questionnaire3").Value
				Else
					m_Question3 = ""
				End If

				If IsDBNull(rs.Fields("YearBuilt").Value) = False Then
					m_YearBuilt = CInt(rs.Fields("YearBuilt").Value)
				Else
					m_YearBuilt = 0
				End If

				If IsDBNull(rs.Fields("YearRebuilt").Value) = False Then
					m_YearRebuilt = CInt(rs.Fields("YearRebuilt").Value)
				Else
					m_YearRebuilt = 0
				End If

				If IsDBNull(rs.Fields("RemainingLife").Value) = False Then
					m_RemainingLife = CInt(rs.Fields("RemainingLife").Value)
				Else
					m_RemainingLife = 0
				End If

				If IsDBNull(rs.Fields("EarlyRetirement").Value) = False Then
					flags = CInt(rs.Fields("EarlyRetirement").Value)
					' EarlyRetirement packs two booleans: bit 1 is early retirement and bit 2 is
					' upstream savings. For example, 3 sets both.
					m_HasEarlyRetirement = IIf(flags And 1, True, False)
					m_HasUpstream = IIf(flags And 2, True, False)
				Else
					m_HasEarlyRetirement = False
					m_HasUpstream = False
				End If

				If IsDBNull(rs.Fields("PrescribedFlags").Value) = False Then
					flags = CInt(rs.Fields("PrescribedFlags").Value)
					' PrescribedFlags uses bit 1 for allow and bit 2 for force, matching how
					' SaveToDatabase adds 1 and 2.
					m_AllowPrescribed = IIf(flags And 1, True, False)
					m_ForcePrescribed = IIf(flags And 2, True, False)
				Else
					m_AllowPrescribed = False
					m_ForcePrescribed = False
				End If

			End If

			rs.Close()


		End Sub

		Public Sub SaveToDatabase(ByRef iID As Short, ByVal CurDB As ADODB.Connection)

			Dim rs As New ADODB.Recordset

			rs.Open("SELECT * FROM Measure WHERE ID=" & iID, CurDB, ADODB.CursorTypeEnum.adOpenDynamic, ADODB.LockTypeEnum.adLockPessimistic)

			If rs.EOF = False Then

				' Answers are saved as strings, so the HVAC index and the numeric sizes come back
				' as text on reload; the property getters convert them when read.
				rs.Fields("Questionnaire1").Value = SafeCStr(m_Question1)
				rs.Fields("Questionnaire2").Value = SafeCStr(m_Question2)
				rs.Fields("Questionnaire3").Value = SafeCStr(m_Question3)

				rs.Fields("YearBuilt").Value = m_YearBuilt
				rs.Fields("YearRebuilt").Value = m_YearRebuilt
				rs.Fields("RemainingLife").Value = m_RemainingLife
				' Adds the two bits, so early retirement with upstream savings is stored as 1 + 2
				' = 3.
				rs.Fields("EarlyRetirement").Value = IIf(m_HasEarlyRetirement, 1, 0) + IIf(m_HasUpstream, 2, 0)
				rs.Fields("PrescribedFlags").Value = IIf(m_AllowPrescribed, 1, 0) + IIf(m_ForcePrescribed, 2, 0)

				rs.Update()

			End If

			rs.Close()

		End Sub

	End Class

End Module
