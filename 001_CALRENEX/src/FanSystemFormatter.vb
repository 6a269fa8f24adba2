''' <summary>
''' Turns the fan-system enum values into display labels and turns labels back into values. As an
''' ICustomFormatter, Format maps a value of one of nine enum types to a fixed label when the format
''' string starts with "Enum". For any other format string it uses the argument's own IFormattable
''' or ToString output. GetFormat returns this same instance only when asked for ICustomFormatter,
''' which is how String.Format and similar calls reach Format. Parse is the reverse lookup: given
''' the enum type and a label exactly as Format writes it, it returns the matching member, so each
''' label Format gives for a listed member parses back to that member.
''' </summary>
Public Class FanSystemFormatter
    Implements IFormatProvider, ICustomFormatter
    'This code is based function alling LogisticsFormatter for Logistics Template
    'within Engage_API
    Public Sub New()
    End Sub
    ''' <summary>
    ''' Any other request, such as for NumberFormatInfo, gets Nothing, so numbers and dates
    ''' formatted through this provider fall back to the current culture's conventions.
    ''' </summary>
    Public Function GetFormat(ByVal formatType As Type) As Object Implements IFormatProvider.GetFormat
        If formatType Is GetType(ICustomFormatter) Then
            Return Me
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' formatStr is the text after the colon in a placeholder. For example, String.Format(New
    ''' FanSystemFormatter(), "{0:Enum}", FanSystemMeasure.FanSystemTypes.AXIAL) gives "Axial". A
    ''' bare "{0}" passes Nothing, which skips the label lookup.
    ''' </summary>
    Public Function Format(ByVal formatStr As String, ByVal arg As Object, ByVal formatProvider As System.IFormatProvider) As String Implements ICustomFormatter.Format
        ' Leading spaces are trimmed and anything after "Enum" is ignored, so "Enum" and
        ' "EnumLabel" behave alike. An argument of an unlisted type, or a member missing from its
        ' Select Case, falls out of these branches to the empty-string return at the end.
        If formatStr IsNot Nothing AndAlso formatStr.Trim.StartsWith("Enum") Then
            ' The type test picks which set of labels applies. CInt then compares the underlying
            ' number only against that type's members, since different enums may reuse the same
            ' numbers.
            If TypeOf arg Is FanSystemMeasure.FanSystemTypes Then
                Select Case CInt(arg)
                    Case FanSystemMeasure.FanSystemTypes.CENTRIFUGAL
                        Return "Centrifugal"
                    Case FanSystemMeasure.FanSystemTypes.AXIAL
                        Return "Axial"
                    ' A value with no label here returns an empty string, not its member name.
                    Case Else
                End Select
            ElseIf TypeOf arg Is FanSystemMeasure.HourInputTypes Then
                Select Case CInt(arg)
                    Case FanSystemMeasure.HourInputTypes.YEARLY
                        Return "Yearly Total"
                    Case FanSystemMeasure.HourInputTypes.DAILY
                        Return "Daily/Monthly Totals"
                    Case Else
                End Select
            ElseIf TypeOf arg Is FanSystemMeasure.DataTypes Then
                Select Case CInt(arg)
                    Case FanSystemMeasure.DataTypes.FLOW
                        Return "Flow (CFM)"
                    Case FanSystemMeasure.DataTypes.POWER
                        Return "Power (kW)"
                    Case Else
                End Select
            ElseIf TypeOf arg Is FanSystemMeasure.ReplacementTypes Then
                'FanReplacementType & MotorReplacementType get defined
                'in the Modal Frame.vb or Mode Definition.vb of the fans
                Select Case CInt(arg)
                    Case FanSystemMeasure.ReplacementTypes.NO_CHANGE
                        Return "No Change"
                    Case FanSystemMeasure.ReplacementTypes.FAN_ONLY
                        Return "Fan Only"
                    Case FanSystemMeasure.ReplacementTypes.MOTOR_ONLY
                        Return "Motor Only"
                    ' This label uses a capital "A" in "And", which is the text Parse matches for
                    ' ReplacementTypes. FanReplacementTypes uses "Fan and Motor".
                    Case FanSystemMeasure.ReplacementTypes.FAN_AND_MOTOR_ONLY
                        Return "Fan And Motor"
                    Case Else
                End Select
            ElseIf TypeOf arg Is FanProperties.ControlTypes Then
                Select Case CInt(arg)
                    Case FanProperties.ControlTypes.CENTRIFUGAL_ON_OFF
                        Return "On/Off (no control) (Centrifugal)"    'center modal frame.vb
                    Case FanProperties.ControlTypes.CENTRIFUGAL_OUTLET_DAMPERS
                        Return "Outlet Dampers (Centrifugal)"
                    Case FanProperties.ControlTypes.CENTRIFUGAL_INLET_VANES
                        Return "Inlet Vanes"
                    Case FanProperties.ControlTypes.CENTRIFUGAL_VARIABLE_SPEED_DRIVE
                        Return "Variable Speed Drive (Centrifugal)"
                    Case FanProperties.ControlTypes.AXIAL_ON_OFF
                        Return "On/Off (no control) (Axial)"
                    Case FanProperties.ControlTypes.AXIAL_OUTLET_DAMPERS
                        Return "Outlet Dampers (Axial)"
                    Case FanProperties.ControlTypes.AXIAL_VARIABLE_SPEED_DRIVE
                        Return "Variable Speed Drive (Axial)"
                    Case Else
                End Select
            ElseIf TypeOf arg Is FanProperties.DriveTypes Then
                Select Case CInt(arg)
                    Case FanProperties.DriveTypes.DIRECT
                        Return "Direct"
                    Case FanProperties.DriveTypes.STD_V_BELT_DRIVE
                        Return "Std. V-Belt Drive"
                    Case FanProperties.DriveTypes.RUBBER_CHAIN
                        Return "Rubber Chain Drive"
                    Case Else
                End Select
            ElseIf TypeOf arg Is DriveMotor.EnclosureTypes Then
                Select Case CInt(arg)
                    Case DriveMotor.EnclosureTypes.ODP
                        Return "ODP"
                    Case DriveMotor.EnclosureTypes.TEFC_TXPL
                        Return "TEFC / TXPL"
                    Case Else
                End Select
            ElseIf TypeOf arg Is FanProperties.FanReplacementTypes Then
                Select Case CInt(arg)
                    Case FanProperties.FanReplacementTypes.NO_CHANGE
                        Return "No Change"
                    Case FanProperties.FanReplacementTypes.FAN_ONLY
                        Return "Fan Only"
                    Case FanProperties.FanReplacementTypes.FAN_AND_MOTOR
                        Return "Fan and Motor"
                    Case Else
                End Select
            ElseIf TypeOf arg Is FanProperties.DriveReplacementTypes Then
                Select Case CInt(arg)
                    Case FanProperties.DriveReplacementTypes.NO_CHANGE
                        Return "No Change"
                    Case FanProperties.DriveReplacementTypes.VSD
                        Return "VFD added to existing drive"
                    Case FanProperties.DriveReplacementTypes.RUBBER_CHAIN_DRIVE
                        Return "Rubber Chain Drive (or Equivalent)"
                    Case Else
                End Select
            End If
        Else
            ' This branch handles any format string not starting with "Enum", including Nothing.
            ' Enums are IFormattable too, so an enum formatted with, say, "G" gets its standard
            ' member-name text rather than the labels above.
            If TypeOf arg Is IFormattable Then
                Return CType(arg, IFormattable).ToString(formatStr, formatProvider)
            Else
                ' A Nothing argument falls through to the final return and formats as an empty
                ' string.
                If arg IsNot Nothing Then Return arg.ToString
            End If
        End If
        ' This is also the result for an "Enum" format whose argument has no label above.
        Return ""
    End Function
    ''' <summary>
    ''' Looks value up only among enumType's labels and returns the member boxed as Object, so
    ''' callers cast it back. For example, Parse(GetType(FanSystemMeasure.HourInputTypes),
    ''' "Daily/Monthly Totals") gives HourInputTypes.DAILY.
    ''' </summary>
    Public Shared Function Parse(ByVal enumType As Type, ByVal value As String) As Object
        ' Types are compared by identity, so enumType must be exactly one of the nine enum types.
        ' Any other type reaches the Nothing return at the end.
        If enumType Is GetType(FanSystemMeasure.FanSystemTypes) Then
            Select Case value
                Case "Centrifugal"
                    Return FanSystemMeasure.FanSystemTypes.CENTRIFUGAL
                Case "Axial"
                    Return FanSystemMeasure.FanSystemTypes.AXIAL
                Case Else
            End Select
        ElseIf enumType Is GetType(FanSystemMeasure.HourInputTypes) Then
            Select Case value
                Case "Yearly Total"
                    Return FanSystemMeasure.HourInputTypes.YEARLY
                Case "Daily/Monthly Totals"
                    Return FanSystemMeasure.HourInputTypes.DAILY
                Case Else
            End Select
        ElseIf enumType Is GetType(FanSystemMeasure.DataTypes) Then
            Select Case value
                Case "Flow (CFM)"
                    Return FanSystemMeasure.DataTypes.FLOW
                Case "Power (kW)"
                    Return FanSystemMeasure.DataTypes.POWER
                Case Else
            End Select
        ElseIf enumType Is GetType(FanSystemMeasure.ReplacementTypes) Then
            'FanReplacementType & MotorReplacementType get defined
            'in the Modal Frame.vb or Mode Definition.vb of the fans
            Select Case value
                ' The same "No Change" and "Fan Only" text appears under several types, so
                ' enumType decides which member comes back.
                Case "No Change"
                    Return FanSystemMeasure.ReplacementTypes.NO_CHANGE
                Case "Fan Only"
                    Return FanSystemMeasure.ReplacementTypes.FAN_ONLY
                Case "Motor Only"
                    Return FanSystemMeasure.ReplacementTypes.MOTOR_ONLY
                ' This matches the capital-A label that Format writes for ReplacementTypes.
                Case "Fan And Motor"
                    Return FanSystemMeasure.ReplacementTypes.FAN_AND_MOTOR_ONLY
                Case Else
            End Select
        ElseIf enumType Is GetType(FanProperties.ControlTypes) Then
            Select Case value
                Case "On/Off (no control) (Centrifugal)"    'center modal frame.vb
                    Return FanProperties.ControlTypes.CENTRIFUGAL_ON_OFF
                Case "Outlet Dampers (Centrifugal)"
                    Return FanProperties.ControlTypes.CENTRIFUGAL_OUTLET_DAMPERS
                Case "Inlet Vanes"
                    Return FanProperties.ControlTypes.CENTRIFUGAL_INLET_VANES
                Case "Variable Speed Drive (Centrifugal)"
                    Return FanProperties.ControlTypes.CENTRIFUGAL_VARIABLE_SPEED_DRIVE
                Case "On/Off (no control) (Axial)"
                    Return FanProperties.ControlTypes.AXIAL_ON_OFF
                Case "Outlet Dampers (Axial)"
                    Return FanProperties.ControlTypes.AXIAL_OUTLET_DAMPERS
                Case "Variable Speed Drive (Axial)"
                    Return FanProperties.ControlTypes.AXIAL_VARIABLE_SPEED_DRIVE
                Case Else
            End Select
        ElseIf enumType Is GetType(FanProperties.DriveTypes) Then
            Select Case value
                Case "Direct"
                    Return FanProperties.DriveTypes.DIRECT
                Case "Std. V-Belt Drive"
                    Return FanProperties.DriveTypes.STD_V_BELT_DRIVE
                Case "Rubber Chain Drive"
                    Return FanProperties.DriveTypes.RUBBER_CHAIN
                Case Else
            End Select
        ElseIf enumType Is GetType(DriveMotor.EnclosureTypes) Then
            Select Case value
                Case "ODP"
                    Return DriveMotor.EnclosureTypes.ODP
                Case "TEFC / TXPL"
                    Return DriveMotor.EnclosureTypes.TEFC_TXPL
                Case Else
            End Select
        ElseIf enumType Is GetType(FanProperties.FanReplacementTypes) Then
            Select Case value
                Case "No Change"
                    Return FanProperties.FanReplacementTypes.NO_CHANGE
                Case "Fan Only"
                    Return FanProperties.FanReplacementTypes.FAN_ONLY
                ' This uses a lower-case "and", matching the FanReplacementTypes label that Format
                ' writes.
                Case "Fan and Motor"
                    Return FanProperties.FanReplacementTypes.FAN_AND_MOTOR
                Case Else
            End Select
        ElseIf enumType Is GetType(FanProperties.DriveReplacementTypes) Then
            Select Case value
                Case "No Change"
                    Return FanProperties.DriveReplacementTypes.NO_CHANGE
                Case "VFD added to existing drive"
                    Return FanProperties.DriveReplacementTypes.VSD
                Case "Rubber Chain Drive (or Equivalent)"
                    Return FanProperties.DriveReplacementTypes.RUBBER_CHAIN_DRIVE
                Case Else
            End Select
        End If
        ' A label not listed for enumType, including Nothing, ends here, so callers must check for
        ' Nothing before casting.
        Return Nothing
    End Function
End Class
