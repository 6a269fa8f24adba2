' Holds the descriptive, performance, temperature and oxidizer-fan inputs for a thermal oxidizer
' heat exchanger, and saves them to or loads them from one ThermalOxidizerHXDetail row keyed by ID
' with LineItem 0. Each public property setter stores its value and then raises a matching Changed
' event, so listeners can react to edits. Loading writes the private fields directly instead, so
' no events fire during a load. ThermalOxFormatter converts oxidizer type and measure enums to
' display text and back through an "Enum" format string.
Imports ADODB

<Serializable()> Public Class ThermalOxidizerHX

#Region "General Information"
	Private m_ManufacturerE As String = ""
	Private m_ModelNumE As String = ""
	Private m_SerialNumE As String = ""

	Public Event ManufacturerEChanged As EventHandler
	Public Property ManufacturerE() As String
		Get
			Return m_ManufacturerE
		End Get
		Set(ByVal value As String)
			m_ManufacturerE = value
			' The event is raised on every assignment, even when the new value equals the old one.
			RaiseEvent ManufacturerEChanged(Me, New EventArgs())
		End Set
	End Property

	Public Event ModelNumEChanged As EventHandler
	Public Property ModelNumE() As String
		Get
			Return m_ModelNumE
		End Get
		Set(ByVal value As String)
			m_ModelNumE = value
			RaiseEvent ModelNumEChanged(Me, New EventArgs())
		End Set
	End Property

	Public Event SerialNumEChanged As EventHandler
	Public Property SerialNumE() As String
		Get
			Return m_SerialNumE
		End Get
		Set(ByVal value As String)
			m_SerialNumE = value
			RaiseEvent SerialNumEChanged(Me, New EventArgs())
		End Set
	End Property
#End Region

#Region "Performance Information"
	Private m_ManufacturerP As String = ""
	Private m_ModelNumP As String = ""
	Private m_Effectiveness As Double = 0

	Public Event ManufacturerPChanged As EventHandler
	Public Property ManufacturerP() As String
		Get
			Return m_ManufacturerP
		End Get
		Set(ByVal value As String)
			m_ManufacturerP = value
			RaiseEvent ManufacturerPChanged(Me, New EventArgs())
		End Set
	End Property

	Public Event ModelNumPChanged As EventHandler
	Public Property ModelNumP() As String
		Get
			Return m_ModelNumP
		End Get
		Set(ByVal value As String)
			m_ModelNumP = value
			RaiseEvent ModelNumPChanged(Me, New EventArgs())
		End Set
	End Property

    Public Event EffectivenessChanged As EventHandler
    Public Property Effectiveness() As Double
        Get
            Return m_Effectiveness
        End Get
        Set(ByVal value As Double)
            m_Effectiveness = value
            RaiseEvent EffectivenessChanged(Me, New EventArgs())
        End Set
    End Property

    Private m_ExistingPressureDrop As Double = 0
    Public Event ExistingPressureDropChanged As EventHandler
    Public Property ExistingPressureDrop() As Double
        Get
            Return m_ExistingPressureDrop
        End Get
        Set(ByVal value As Double)
            m_ExistingPressureDrop = value
            RaiseEvent ExistingPressureDropChanged(Me, New EventArgs())
        End Set
    End Property

    Private m_NewPressureDrop As Double = 0
    Public Event NewPressureDropChanged As EventHandler
    Public Property NewPressureDrop() As Double
        Get
            Return m_NewPressureDrop
        End Get
        Set(ByVal value As Double)
            m_NewPressureDrop = value
            RaiseEvent NewPressureDropChanged(Me, New EventArgs())
        End Set
    End Property
#End Region

#Region "Temperatures (F)"
	Private m_CombustionChamberTemp As Double = 0
	Public Event CombustionChamberTempChanged As EventHandler
	Public Property CombustionChamberTemp() As Double
		Get
			Return m_CombustionChamberTemp
		End Get
		Set(ByVal value As Double)
			m_CombustionChamberTemp = value
			RaiseEvent CombustionChamberTempChanged(Me, New EventArgs())
		End Set
	End Property

	Private m_OxidizerExhaustTemp As Double = 0
	Public Event OxidizerExhaustTempChanged As EventHandler
	Public Property OxidizerExhaustTemp() As Double
		Get
			Return m_OxidizerExhaustTemp
		End Get
		Set(ByVal value As Double)
			m_OxidizerExhaustTemp = value
			RaiseEvent OxidizerExhaustTempChanged(Me, New EventArgs())
		End Set
	End Property
#End Region

#Region "Oxidizer Fan Motor"

	''' <summary>
	''' Starts at 3 and keeps that value until it is set or a saved row is loaded.
	''' </summary>
	Private m_TurndownRatio As Double = 3
	Public Event TurndownRatioChanged As EventHandler
	Public Property TurndownRatio() As Double
		Get
			Return m_TurndownRatio
		End Get
		Set(ByVal value As Double)
			m_TurndownRatio = value
			RaiseEvent TurndownRatioChanged(Me, New EventArgs())
		End Set
	End Property

    Private m_OxidationFanMotorEff As Double = 0
    Public Event OxidationFanMotorEffChanged As EventHandler
    Public Property OxidationFanMotorEff() As Double
        Get
            Return m_OxidationFanMotorEff
        End Get
        Set(ByVal value As Double)
            m_OxidationFanMotorEff = value
            RaiseEvent OxidationFanMotorEffChanged(Me, New EventArgs())
        End Set
    End Property

    Private m_OxidationFanMotorLetterCode As String = "N/A"
	Public Event OxidationFanMotorLetterCodeChanged As EventHandler
    Public Property OxidationFanMotorLetterCode() As String
        Get
            Return m_OxidationFanMotorLetterCode
        End Get
        Set(ByVal value As String)
            m_OxidationFanMotorLetterCode = value
            ' Assigning through the property rather than the field raises
            ' OxidationFanMotorEffChanged before OxidationFanMotorLetterCodeChanged, so a handler
            ' for the letter code already sees the derived efficiency. It also replaces any
            ' efficiency that was set directly before.
            OxidationFanMotorEff = LetterCodeToEff(value)
            RaiseEvent OxidationFanMotorLetterCodeChanged(Me, New EventArgs())
        End Set
    End Property

    ''' <summary>
    ''' Starts at 75 and keeps that value until it is set or a saved row is loaded.
    ''' </summary>
    Private m_OxidationFanEff As Double = 75
    Public Event OxidationFanEffChanged As EventHandler
    Public Property OxidationFanEff() As Double
        Get
            Return m_OxidationFanEff
        End Get
        Set(ByVal value As Double)
            m_OxidationFanEff = value
            RaiseEvent OxidationFanEffChanged(Me, New EventArgs())
        End Set
    End Property

#End Region

#Region "Save/Load to/from database"
	Public Sub SaveToDatabase(ByVal ID As Integer, ByVal Conn As ADODB.Connection)
		Dim RS As New ADODB.Recordset
		' A dynamic cursor with pessimistic locking makes the recordset updatable, so the same
		' recordset can either edit the matching row or add one. ID is an Integer, so the
		' concatenated SQL only ever contains digits.
		RS.Open("SELECT * FROM ThermalOxidizerHXDetail WHERE ID=" & ID & " AND LineItem=0", Conn, CursorTypeEnum.adOpenDynamic, LockTypeEnum.adLockPessimistic)
		' No matching row means this object has never been saved for this ID, so a new row is
		' created with its key columns filled. For example, saving ID 12 for the first time adds
		' the row (12, 0), and later saves rewrite that same row.
		If RS.EOF Then
			RS.AddNew()
			RS.Fields("ID").Value = ID
			RS.Fields("LineItem").Value = 0
		End If

		RS.Fields("ManufacturerE").Value = m_ManufacturerE
		RS.Fields("ModelNumE").Value = m_ModelNumE
		RS.Fields("SerialNumE").Value = m_SerialNumE

		RS.Fields("ManufacturerP").Value = m_ManufacturerP
		RS.Fields("ModelNumP").Value = m_ModelNumP
        RS.Fields("Effectiveness").Value = m_Effectiveness
        RS.Fields("ExistingPressureDrop").Value = m_ExistingPressureDrop
        RS.Fields("NewPressureDrop").Value = m_NewPressureDrop

		RS.Fields("CombustionChamberTemp").Value = m_CombustionChamberTemp
		RS.Fields("OxidizerExhaustTemp").Value = m_OxidizerExhaustTemp

        RS.Fields("OxidationFanMotorEff").Value = m_OxidationFanMotorEff
        RS.Fields("OxidationFanMotorLetterCode").Value = m_OxidationFanMotorLetterCode
        RS.Fields("OxidationFanEff").Value = m_OxidationFanEff

        RS.Fields("TurndownRatio").Value = m_TurndownRatio

		' Update commits either the added row or the edits to the existing one. Every column is
		' written each time, so the row always mirrors the whole object.
		RS.Update()

		RS.Close()
	End Sub

	Public Sub LoadFromDatabase(ByVal ID As Integer, ByVal Conn As ADODB.Connection)
		Dim RS As ADODB.Recordset
		' Conn.Execute returns a read-only recordset, which is enough because this method only
		' reads.
		RS = Conn.Execute("SELECT * FROM ThermalOxidizerHXDetail WHERE ID=" & ID & " AND LineItem=0")
		' When no row exists for the ID, every field keeps its current value, so a new object
		' keeps its defaults.
		If Not RS.EOF Then
			' The fields are assigned directly, so no Changed events are raised. The stored letter
			' code does not recompute the motor efficiency, and the saved efficiency is used as it
			' is. Each column must hold a non-null value, because DBNull cannot be converted to
			' String or Double.
			m_ManufacturerE = RS.Fields("ManufacturerE").Value
			m_ModelNumE = RS.Fields("ModelNumE").Value
			m_SerialNumE = RS.Fields("SerialNumE").Value

			m_ManufacturerP = RS.Fields("ManufacturerP").Value
			m_ModelNumP = RS.Fields("ModelNumP").Value
            m_Effectiveness = RS.Fields("Effectiveness").Value
            m_ExistingPressureDrop = RS.Fields("ExistingPressureDrop").Value
            m_NewPressureDrop = RS.Fields("NewPressureDrop").Value

			m_CombustionChamberTemp = RS.Fields("CombustionChamberTemp").Value
			m_OxidizerExhaustTemp = RS.Fields("OxidizerExhaustTemp").Value

            m_OxidationFanMotorEff = RS.Fields("OxidationFanMotorEff").Value
            m_OxidationFanMotorLetterCode = RS.Fields("OxidationFanMotorLetterCode").Value
            m_OxidationFanEff = RS.Fields("OxidationFanEff").Value

            m_TurndownRatio = RS.Fields("TurndownRatio").Value

        End If
		RS.Close()

	End Sub
#End Region

End Class


''' <summary>
''' Custom formatter for String.Format and similar calls. The format "Enum" turns oxidizer type and
''' measure enum values into display names, and all other formats fall through to normal formatting.
''' </summary>
Public Class ThermalOxFormatter
	Implements IFormatProvider, ICustomFormatter

	''' <summary>
	''' Returning Me only for ICustomFormatter is what makes String.Format route each argument
	''' through Format below. Any other request gets Nothing, so default formatting info is used.
	''' </summary>
	Public Function GetFormat(ByVal formatType As System.Type) As Object Implements System.IFormatProvider.GetFormat
		If formatType Is GetType(ICustomFormatter) Then
			Return Me
		Else
			Return Nothing
		End If
	End Function

	Public Function Format(ByVal formatStr As String, ByVal arg As Object, ByVal formatProvider As System.IFormatProvider) As String Implements System.ICustomFormatter.Format

		' The check is made on the trimmed string with StartsWith, so " Enum" and "EnumName" both
		' select the enum branch. For example, "{0:N2}" with 3.5 takes the normal path and gives
		' the usual two-decimal text.
		If formatStr Is Nothing OrElse Not formatStr.Trim.StartsWith("Enum") Then

			If TypeOf (arg) Is IFormattable Then


				' The same provider is passed on, but its GetFormat returns Nothing for number or
				' date format info, so the value is formatted as it would be without this
				' provider.
				Return DirectCast(arg, IFormattable).ToString(formatStr, formatProvider)
			Else
				Return arg.ToString
			End If
		Else
			' For example, String.Format(New ThermalOxFormatter(), "{0:Enum}",
			' ThermalOxidizer.OxidizerTypes.CATALYTIC) gives "Catalytic Oxidizer". An enum value
			' with no Case, or an argument of another type, leaves the function without a Return,
			' so Format gives back Nothing.
			If TypeOf (arg) Is ThermalOxidizer.OxidizerTypes Then
				Dim OxType As ThermalOxidizer.OxidizerTypes = arg
				Select Case OxType
					Case ThermalOxidizer.OxidizerTypes.THERMAL
						Return "Thermal Oxidizer"
                    Case ThermalOxidizer.OxidizerTypes.CATALYTIC
                        Return "Catalytic Oxidizer"
                    Case ThermalOxidizer.OxidizerTypes.RECUPERATIVE
                        Return "Recuperative Thermal Oxidizer"
                    Case ThermalOxidizer.OxidizerTypes.RECUPERATIVE_CATALYTIC
                        Return "Recuperative Catalytic Oxidizer"
                    Case ThermalOxidizer.OxidizerTypes.REGENERATIVE
                        Return "Regenerative Thermal Oxidizer"
                    Case ThermalOxidizer.OxidizerTypes.REGENERATIVE_CATALYTIC
                        Return "Regenerative Catalytic Oxidizer"
                End Select
            ElseIf TypeOf (arg) Is ThermalOxidizerMeasure.OxidizerMeasureTypes Then
                ' The measure types have their own display names, and a value with no Case again
                ' gives back Nothing.
                Dim OxType As ThermalOxidizerMeasure.OxidizerMeasureTypes = arg
                Select Case OxType
                    Case ThermalOxidizerMeasure.OxidizerMeasureTypes.OXIDIZER_REPLACEMENT
                        Return "Oxidizer Replacement"
                    Case ThermalOxidizerMeasure.OxidizerMeasureTypes.HEAT_EXCHANGER_ADDITION
                        Return "Auxiliary Heat Exchanger Installation"
                End Select
            End If
		End If
	End Function

	''' <summary>
	''' Reverses Format by mapping display text back to the enum value. The literals here must stay
	''' identical to the ones in Format, or a formatted value will no longer parse. Unmatched text,
	''' or any enum type other than these two, returns Nothing.
	''' </summary>
	Public Shared Function Parse(ByVal enumType As System.Type, ByVal value As String) As Object
		If enumType Is GetType(ThermalOxidizer.OxidizerTypes) Then
			Select Case value
				Case "Thermal Oxidizer"
					Return ThermalOxidizer.OxidizerTypes.THERMAL
                Case "Catalytic Oxidizer"
                    Return ThermalOxidizer.OxidizerTypes.CATALYTIC
                Case "Recuperative Thermal Oxidizer"
                    Return ThermalOxidizer.OxidizerTypes.RECUPERATIVE
                Case "Recuperative Catalytic Oxidizer"
                    Return ThermalOxidizer.OxidizerTypes.RECUPERATIVE_CATALYTIC
                Case "Regenerative Thermal Oxidizer"
                    Return ThermalOxidizer.OxidizerTypes.REGENERATIVE
                Case "Regenerative Catalytic Oxidizer"
                    Return ThermalOxidizer.OxidizerTypes.REGENERATIVE_CATALYTIC
            End Select
        ElseIf enumType Is GetType(ThermalOxidizerMeasure.OxidizerMeasureTypes) Then
            Select Case value
                Case "Oxidizer Replacement"
                    Return ThermalOxidizerMeasure.OxidizerMeasureTypes.OXIDIZER_REPLACEMENT
                Case "Auxiliary Heat Exchanger Installation"
                    Return ThermalOxidizerMeasure.OxidizerMeasureTypes.HEAT_EXCHANGER_ADDITION
            End Select
        End If
    End Function

End Class
