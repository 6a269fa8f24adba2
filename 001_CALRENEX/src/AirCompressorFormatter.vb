' Converts the program's enum values to display text and back. Format is the ICustomFormatter that
' the table and binding code call with a format string beginning "Enum". Parse maps the same
' display strings back to enum values for a given enum Type. The two Select tables must hold
' identical text, or a value shown by Format will not parse back. Any format string other than
' "Enum" falls through to the argument's own formatting. Both Format and Parse return Nothing for
' a type or value they do not list.
Option Strict On
Option Explicit On

Imports System.Windows.Forms

Public Class AirCompressorFormatter
  Implements IFormatProvider, ICustomFormatter

  ''' <summary>
  ''' String.Format with this provider asks for an ICustomFormatter. Returning Me routes every
  ''' placeholder through Format. Any other request gets Nothing, so the default formatting applies.
  ''' </summary>
  Public Function GetFormat(ByVal formatType As Type) As Object Implements IFormatProvider.GetFormat
    If formatType Is GetType(ICustomFormatter) Then
      Return Me
    Else
      Return Nothing
    End If
  End Function
  Public Function Format(ByVal formatStr As String, ByVal arg As Object, ByVal formatProvider As IFormatProvider) As String Implements ICustomFormatter.Format
    ' The string is trimmed first, so " Enum" counts. StartsWith is case-sensitive, so "enum"
    ' takes the general path. A Nothing format string also takes the general path.
    If formatStr IsNot Nothing AndAlso formatStr.Trim().StartsWith("Enum") Then
      ' TypeOf checks the boxed enum type itself. A plain Integer holding the same number matches
      ' no branch and ends at Return Nothing.
      If TypeOf arg Is AirCompressorSite.MultiControlTypes Then
        Select Case CType(arg, AirCompressorSite.MultiControlTypes)
          Case AirCompressorSite.MultiControlTypes.NO_SEQUENCER : Return "No Sequencer"
          Case AirCompressorSite.MultiControlTypes.SEQUENCER : Return "Sequencer"
        End Select
      ElseIf TypeOf arg Is AirCompressor.AfterCoolingTypes Then
        Select Case CType(arg, AirCompressor.AfterCoolingTypes)
          Case AirCompressor.AfterCoolingTypes.AIR_INTEGRAL : Return "Air (integral fan)"
          Case AirCompressor.AfterCoolingTypes.AIR_SEPARATE : Return "Air (separate fan)"
          Case AirCompressor.AfterCoolingTypes.WATER : Return "Water"
        End Select
      ElseIf TypeOf arg Is AirCompressor.CompressorTypes Then
        Select Case CType(arg, AirCompressor.CompressorTypes)
          ' The display text adds "Single Stage" where the enum name has none. Parse must list
          ' exactly the same wording.
          Case AirCompressor.CompressorTypes.RECIPROCATING : Return "Single Stage Reciprocating"
          Case AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_FREE : Return "Single Stage Rotary screw (lubricant free)"
          Case AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_INJECT : Return "Single Stage Rotary screw (lubricant injected)"
          Case AirCompressor.CompressorTypes.TWOSTAGE_RECIPROCATING : Return "Two Stage Reciprocating"
          Case AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_FREE : Return "Two Stage Rotary screw (lubricant free)"
          Case AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_INJECT : Return "Two Stage Rotary screw (lubricant injected)"
        End Select
      ElseIf TypeOf arg Is AirCompressor.ControlTypes Then
        Select Case CType(arg, AirCompressor.ControlTypes)
          Case AirCompressor.ControlTypes.INLET_MODULATION_NO_UNLOAD : Return "Inlet modulation"
          Case AirCompressor.ControlTypes.INLET_MODULATION_WITH_UNLOAD : Return "Inlet modulation w/unload"
          Case AirCompressor.ControlTypes.VARIABLE_DISPLACEMENT_WITH_UNLOAD : Return "Variable displacement w/unload"
          Case AirCompressor.ControlTypes.LOAD_UNLOAD : Return "Load/unload"
          Case AirCompressor.ControlTypes.VSD : Return "VSD"
          Case AirCompressor.ControlTypes.ON_OFF : Return "On/off"
          Case AirCompressor.ControlTypes.VARIABLE_DISPLACEMENT_NO_UNLOAD : Return "Variable displacement"
          Case AirCompressor.ControlTypes.MULTI_STEP_UNLOAD : Return "Multi-step unload"
        End Select
      ElseIf TypeOf arg Is AirCompressor.OperatingModes Then
        Select Case CType(arg, AirCompressor.OperatingModes)
          Case AirCompressor.OperatingModes.LEAD_BASELOAD : Return "Lead/Baseload"
          Case AirCompressor.OperatingModes.ADDITIONAL_BASELOAD : Return "Additional/Baseload"
          Case AirCompressor.OperatingModes.TRIM_VARIABLE : Return "Trim/Variable"
          ' ACProfileTable appends this same text to a proposed stand-by compressor's name.
          Case AirCompressor.OperatingModes.STAND_BY : Return "Remove/Stand By"
        End Select
      ElseIf TypeOf arg Is AirCompressorMotor.EnclosureTypes Then
        Select Case CType(arg, AirCompressorMotor.EnclosureTypes)
          Case AirCompressorMotor.EnclosureTypes.ODP : Return "ODP"
          Case AirCompressorMotor.EnclosureTypes.TEFC_TXPL : Return "TEFC/TXPL"
        End Select
      ElseIf TypeOf arg Is AirCompressorMeasure.ProfileUnits Then
        Select Case CType(arg, AirCompressorMeasure.ProfileUnits)
          ' ACProfileTable writes these labels into its Units column.
          Case AirCompressorMeasure.ProfileUnits.KW : Return "KW - Package"
          Case AirCompressorMeasure.ProfileUnits.ACFM : Return "ACFM"
          Case AirCompressorMeasure.ProfileUnits.KW_COMPRESSOR : Return "KW - Compressor Only"
        End Select
      ElseIf TypeOf arg Is AirCompressorSequencer.SequencerTypes Then
        Select Case CType(arg, AirCompressorSequencer.SequencerTypes)
          Case AirCompressorSequencer.SequencerTypes.TARGET_PRESSURE : Return "Target Pressure"
          Case AirCompressorSequencer.SequencerTypes.CASCADE_PRESSURE : Return "Cascade Pressure"
        End Select
      End If
    Else
      ' On this path, formattable values such as Double use their own format strings. For example,
      ' 1234.5 with "N1" gives "1,234.5" under an English culture. A provider of Nothing means the
      ' current culture.
      Dim formattable As IFormattable = TryCast(arg, IFormattable)
      If formattable IsNot Nothing Then
        Return formattable.ToString(formatStr, formatProvider)
      Else
        Return arg.ToString()
      End If
    End If
    ' Reached when an "Enum" format meets a type or value not listed above. The caller gets
    ' Nothing, not text.
    Return Nothing
  End Function

  ''' <summary>
  ''' Matching uses the Select Case string comparison, so the text must equal the display string
  ''' exactly, including case and spacing. The result is a boxed enum. Converting Nothing to an enum
  ''' gives its zero value, so callers should check for Nothing before converting.
  ''' </summary>
  Public Shared Function Parse(ByVal enumType As Type, ByVal value As String) As Object
    If enumType Is GetType(AirCompressorSite.MultiControlTypes) Then
      Select Case value
        Case "No Sequencer" : Return AirCompressorSite.MultiControlTypes.NO_SEQUENCER
        Case "Sequencer" : Return AirCompressorSite.MultiControlTypes.SEQUENCER
      End Select
    ElseIf enumType Is GetType(AirCompressor.AfterCoolingTypes) Then
      Select Case value
        Case "Air (integral fan)" : Return AirCompressor.AfterCoolingTypes.AIR_INTEGRAL
        Case "Air (separate fan)" : Return AirCompressor.AfterCoolingTypes.AIR_SEPARATE
        Case "Water" : Return AirCompressor.AfterCoolingTypes.WATER
      End Select
    ElseIf enumType Is GetType(AirCompressor.CompressorTypes) Then
      Select Case value
        Case "Single Stage Reciprocating" : Return AirCompressor.CompressorTypes.RECIPROCATING
        Case "Single Stage Rotary screw (lubricant free)" : Return AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_FREE
        Case "Single Stage Rotary screw (lubricant injected)" : Return AirCompressor.CompressorTypes.ROTARY_SCREW_LUB_INJECT
        Case "Two Stage Reciprocating" : Return AirCompressor.CompressorTypes.TWOSTAGE_RECIPROCATING
        Case "Two Stage Rotary screw (lubricant free)" : Return AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_FREE
        Case "Two Stage Rotary screw (lubricant injected)" : Return AirCompressor.CompressorTypes.TWOSTAGE_ROTARY_SCREW_LUB_INJECT
      End Select
    ElseIf enumType Is GetType(AirCompressor.ControlTypes) Then
      Select Case value
        Case "Inlet modulation" : Return AirCompressor.ControlTypes.INLET_MODULATION_NO_UNLOAD
        Case "Inlet modulation w/unload" : Return AirCompressor.ControlTypes.INLET_MODULATION_WITH_UNLOAD
        Case "Variable displacement w/unload" : Return AirCompressor.ControlTypes.VARIABLE_DISPLACEMENT_WITH_UNLOAD
        Case "Load/unload" : Return AirCompressor.ControlTypes.LOAD_UNLOAD
        Case "VSD" : Return AirCompressor.ControlTypes.VSD
        Case "On/off" : Return AirCompressor.ControlTypes.ON_OFF
        Case "Variable displacement" : Return AirCompressor.ControlTypes.VARIABLE_DISPLACEMENT_NO_UNLOAD
        Case "Multi-step unload" : Return AirCompressor.ControlTypes.MULTI_STEP_UNLOAD
      End Select
    ElseIf enumType Is GetType(AirCompressor.OperatingModes) Then
      Select Case value
        Case "Lead/Baseload" : Return AirCompressor.OperatingModes.LEAD_BASELOAD
        Case "Additional/Baseload" : Return AirCompressor.OperatingModes.ADDITIONAL_BASELOAD
        Case "Trim/Variable" : Return AirCompressor.OperatingModes.TRIM_VARIABLE
        Case "Remove/Stand By" : Return AirCompressor.OperatingModes.STAND_BY
      End Select
    ElseIf enumType Is GetType(AirCompressorMotor.EnclosureTypes) Then
      Select Case value
        Case "ODP" : Return AirCompressorMotor.EnclosureTypes.ODP
        Case "TEFC/TXPL" : Return AirCompressorMotor.EnclosureTypes.TEFC_TXPL
      End Select
    ElseIf enumType Is GetType(AirCompressorMeasure.ProfileUnits) Then
      Select Case value
        Case "KW - Package" : Return AirCompressorMeasure.ProfileUnits.KW
        Case "ACFM" : Return AirCompressorMeasure.ProfileUnits.ACFM
        Case "KW - Compressor Only" : Return AirCompressorMeasure.ProfileUnits.KW_COMPRESSOR
      End Select
    ElseIf enumType Is GetType(AirCompressorSequencer.SequencerTypes) Then
      Select Case value
        Case "Target Pressure" : Return AirCompressorSequencer.SequencerTypes.TARGET_PRESSURE
        Case "Cascade Pressure" : Return AirCompressorSequencer.SequencerTypes.CASCADE_PRESSURE
      End Select
    End If
    ' Reached for an unlisted enum type or an unknown display string.
    Return Nothing
  End Function
End Class
