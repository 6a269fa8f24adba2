' Turns the values of five enums (pump types, control types, operating units, replacement types
' and pumping system types) into display labels and back again. Format is the ICustomFormatter
' entry point that String.Format reaches when it is given an instance as its provider, because
' GetFormat hands back the instance itself. Format maps an enum to a label only when the format
' string starts with "Enum" after trimming, and passes every other request on to IFormattable or
' ToString. The shared Parse method goes the other way: it takes an enum type and a label and
' returns the boxed enum value. The class has no fields, so the same instance can be passed to any
' number of calls.
Option Strict On

Public Class PumpSystemFormatter
    Implements IFormatProvider, ICustomFormatter


    Public Function GetFormat(ByVal formatType As System.Type) As Object Implements System.IFormatProvider.GetFormat
        ' The instance is returned only when the caller asks for an ICustomFormatter. Any other
        ' request gets Nothing, and the framework then uses its own default for that request.
        If (formatType Is GetType(ICustomFormatter)) Then
            Return Me
        Else
            Return Nothing
        End If
    End Function

    Public Function Format(ByVal formatStr As String, ByVal arg As Object, ByVal formatProvider As System.IFormatProvider) As String Implements System.ICustomFormatter.Format

        ' A placeholder with no format part passes a null formatStr, so "{0}" always takes this
        ' branch. Only a format such as "{0:Enum}" reaches the label tables below.
        If formatStr Is Nothing OrElse _
           Not formatStr.Trim().StartsWith("Enum") Then
            ' Use any other specifiers with some other specialized formatter
            ' that we happen to use in our application

            If TypeOf arg Is IFormattable Then
                'if you use any other formatting specialized formatters that
                'you use .. or use use standard
                Return CType(arg, IFormattable).ToString(formatStr, formatProvider)
            ElseIf arg Is Nothing Then
                ' A Nothing argument prints as an empty string rather than raising an error.
                Return String.Empty
            Else
                Return arg.ToString
            End If

        End If

        'Here we will use enum specifier to handle the formats with the custom
        'formatter in our application;

        If (TypeOf arg Is PumpSystem.PumpTypes) Then
            ' For example, String.Format(New PumpSystemFormatter, "{0:Enum}",
            ' PumpSystem.ControlTypes.RECIRC) gives "Recirc. - Constant Pressure". Each label here
            ' must match the one Parse expects, or a formatted value will not parse back.
            Select Case CType(arg, PumpSystem.PumpTypes)
                ' The same "Positive Displacement" label is also used for
                ' PumpSystemSite.PumpingSystemTypes, so the text alone cannot identify the enum;
                ' Parse also needs the enum type.
                Case PumpSystem.PumpTypes.POSITIVE_DISPLACEMENT : Return "Positive Displacement"
                Case PumpSystem.PumpTypes.CENTRIF_END_SUCTION_SLURRY : Return "End Suction Slurry"
                Case PumpSystem.PumpTypes.CENTRIF_END_SUCTION_SEWAGE : Return "End Suction Sewage"
                Case PumpSystem.PumpTypes.CENTRIF_END_SUCTION_STOCK : Return "End Suction Stock"
                Case PumpSystem.PumpTypes.CENTRIF_API_DOUBLE_SUCTION : Return "API Double Suction"
                Case PumpSystem.PumpTypes.CENTRIF_MULTISTAGE_BOILER_FEED : Return "Multistage Boiler Feed"
                Case PumpSystem.PumpTypes.CENTRIF_END_SUCTION_ANSI_API : Return "End Suction ANSI/API"
                Case PumpSystem.PumpTypes.CENTRIF_AXIAL_FLOW : Return "Axial Flow"
                Case PumpSystem.PumpTypes.CENTRIF_DOUBLE_SUCTION : Return "Double Suction"
                Case PumpSystem.PumpTypes.CENTRIF_VERTICAL_TURBINE : Return "Vertical Turbine"
                Case PumpSystem.PumpTypes.CENTRIF_LARGE_END_SUCTION : Return "Large End Suction"

            End Select
        ElseIf (TypeOf arg Is PumpSystem.ControlTypes) Then
            Select Case CType(arg, PumpSystem.ControlTypes)
                Case PumpSystem.ControlTypes.ON_OFF : Return "On/Off"
                Case PumpSystem.ControlTypes.RECIRC : Return "Recirc. - Constant Pressure"
                Case PumpSystem.ControlTypes.NO_CONTROL : Return "No Control"
                Case PumpSystem.ControlTypes.THROTTLING : Return "Throttling"
                Case PumpSystem.ControlTypes.VSD : Return "VSD"

            End Select
        ElseIf (TypeOf arg Is PumpSystemMeasure.OperatingUnits) Then
            Select Case CType(arg, PumpSystemMeasure.OperatingUnits)
                Case PumpSystemMeasure.OperatingUnits.DAILY : Return "Daily"
                Case PumpSystemMeasure.OperatingUnits.YEARLY : Return "Yearly"

            End Select
        ElseIf (TypeOf arg Is PumpSystemReplacement.ReplacementTypes) Then
            Select Case CType(arg, PumpSystemReplacement.ReplacementTypes)
                Case PumpSystemReplacement.ReplacementTypes.PUMP : Return "Pump Only"
                Case PumpSystemReplacement.ReplacementTypes.MOTOR : Return "Motor Only"
                Case PumpSystemReplacement.ReplacementTypes.PUMP_AND_MOTOR : Return "Pump And Motor"

            End Select

        ElseIf (TypeOf arg Is PumpSystemSite.PumpingSystemTypes) Then
            Select Case CType(arg, PumpSystemSite.PumpingSystemTypes)
                Case PumpSystemSite.PumpingSystemTypes.POSITIVE_DISPLACEMENT : Return "Positive Displacement"
                Case PumpSystemSite.PumpingSystemTypes.CENTRIFUGAL : Return "Centrifugal"

            End Select
        End If

        ' This line is reached when arg is none of the five enums, or when it is one of them but
        ' holds a number with no named member, such as a cast integer. In both cases the result is
        ' Nothing, not text.
        Return Nothing
    End Function

    ''' <summary>
    ''' Parse is the inverse of the "Enum" branch of Format. The type is compared with Is, so only
    ''' the exact enum type selects a table. An unknown type, or a label outside that type's table,
    ''' returns Nothing; for example, Parse(GetType(PumpSystem.ControlTypes), "Daily") returns
    ''' Nothing. A CType of that Nothing to an enum gives the enum's zero member, so callers who
    ''' need to detect a failed lookup must test for Nothing before converting.
    ''' </summary>
    Shared Function Parse(ByVal enumType As Type, ByVal value As String) As Object
        If enumType Is GetType(PumpSystem.PumpTypes) Then
            Select Case value
                Case "Positive Displacement" : Return PumpSystem.PumpTypes.POSITIVE_DISPLACEMENT
                Case "End Suction Slurry" : Return PumpSystem.PumpTypes.CENTRIF_END_SUCTION_SLURRY
                Case "End Suction Sewage" : Return PumpSystem.PumpTypes.CENTRIF_END_SUCTION_SEWAGE
                Case "End Suction Stock" : Return PumpSystem.PumpTypes.CENTRIF_END_SUCTION_STOCK
                Case "API Double Suction" : Return PumpSystem.PumpTypes.CENTRIF_API_DOUBLE_SUCTION
                Case "Multistage Boiler Feed" : Return PumpSystem.PumpTypes.CENTRIF_MULTISTAGE_BOILER_FEED
                Case "End Suction ANSI/API" : Return PumpSystem.PumpTypes.CENTRIF_END_SUCTION_ANSI_API
                Case "Axial Flow" : Return PumpSystem.PumpTypes.CENTRIF_AXIAL_FLOW
                Case "Double Suction" : Return PumpSystem.PumpTypes.CENTRIF_DOUBLE_SUCTION
                Case "Vertical Turbine" : Return PumpSystem.PumpTypes.CENTRIF_VERTICAL_TURBINE
                Case "Large End Suction" : Return PumpSystem.PumpTypes.CENTRIF_LARGE_END_SUCTION

            End Select
        ElseIf enumType Is GetType(PumpSystem.ControlTypes) Then
            Select Case value
                Case "On/Off" : Return PumpSystem.ControlTypes.ON_OFF
                Case "Recirc. - Constant Pressure" : Return PumpSystem.ControlTypes.RECIRC
                Case "No Control" : Return PumpSystem.ControlTypes.NO_CONTROL
                Case "Throttling" : Return PumpSystem.ControlTypes.THROTTLING
                Case "VSD" : Return PumpSystem.ControlTypes.VSD

            End Select
        ElseIf enumType Is GetType(PumpSystemMeasure.OperatingUnits) Then
            Select Case value
                Case "Daily" : Return PumpSystemMeasure.OperatingUnits.DAILY
                Case "Yearly" : Return PumpSystemMeasure.OperatingUnits.YEARLY

            End Select
        ElseIf enumType Is GetType(PumpSystemReplacement.ReplacementTypes) Then
            Select Case value
                Case "Pump Only" : Return PumpSystemReplacement.ReplacementTypes.PUMP
                Case "Motor Only" : Return PumpSystemReplacement.ReplacementTypes.MOTOR
                Case "Pump And Motor" : Return PumpSystemReplacement.ReplacementTypes.PUMP_AND_MOTOR

            End Select
        ElseIf enumType Is GetType(PumpSystemSite.PumpingSystemTypes) Then
            Select Case value
                ' This is the same label as the PumpTypes case above; which value comes back
                ' depends only on enumType.
                Case "Positive Displacement" : Return PumpSystemSite.PumpingSystemTypes.POSITIVE_DISPLACEMENT
                Case "Centrifugal" : Return PumpSystemSite.PumpingSystemTypes.CENTRIFUGAL

            End Select
        End If

        Return Nothing
    End Function
End Class
