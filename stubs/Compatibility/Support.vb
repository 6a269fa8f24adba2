' Stand-in for the VB6 compatibility library's Support functions (VB6.Format, CopyArray, GetItemString,
' GetPath, ShowForm, PixelsToTwipsX, FontChangeName, FontChangeSize) as CALRENEX calls them.
Imports System.Text

Namespace VB6

    Public Enum FormShowConstants
        Modeless = 0
        Modal = 1
    End Enum

    Public Module Support

        ' VB6 Format: numbers (also numeric text and Booleans) take the numeric format, dates the VB6 date
        ' tokens (m = month, n = minute, AM/PM); Null gives "".
        Public Function Format(ByVal Expression As Object, Optional ByVal Style As String = "", Optional ByVal DayOfWeek As FirstDayOfWeek = FirstDayOfWeek.Sunday, Optional ByVal WeekOfYear As FirstWeekOfYear = FirstWeekOfYear.Jan1) As String
            ' DayOfWeek and WeekOfYear are never read in this stub. In the compatibility library
            ' they set the first day and week for the w and ww date tokens, which DateStyle here
            ' turns into literal text.
            If Expression Is Nothing OrElse IsDBNull(Expression) Then Return ""
            If Style Is Nothing Then Style = ""
            If Style.Length > 0 Then
                If TypeOf Expression Is Boolean OrElse (TypeOf Expression Is String AndAlso IsNumeric(Expression)) Then
                    Expression = CDbl(Expression)
                ElseIf TypeOf Expression Is Date AndAlso Not IsNamedDateFormat(Style) Then
                    Return CDate(Expression).ToString(DateStyle(Style))
                End If
            End If
            Return Strings.Format(Expression, Style)
        End Function

        Private Function IsNamedDateFormat(ByVal Style As String) As Boolean
            Select Case Style.ToLowerInvariant()
                Case "general date", "long date", "medium date", "short date", "long time", "medium time", "short time"
                    Return True
            End Select
            Return False
        End Function

        ' Turns a VB6 date format into a .NET custom date format.
        Private Function DateStyle(ByVal Style As String) As String
            Dim dtf As Globalization.DateTimeFormatInfo = Globalization.CultureInfo.CurrentCulture.DateTimeFormat
            Dim sb As New StringBuilder
            Dim ampm As Boolean = Style.ToUpperInvariant().Contains("AM/PM") OrElse Style.ToUpperInvariant().Contains("A/P") OrElse Style.ToUpperInvariant().Contains("AMPM")
            Dim lastWasHour As Boolean = False
            Dim i As Integer = 0
            While i < Style.Length
                Dim c As Char = Style(i)
                Dim lc As Char = Char.ToLowerInvariant(c)
                Dim n As Integer = 1
                While i + n < Style.Length AndAlso Char.ToLowerInvariant(Style(i + n)) = lc AndAlso "dmyhnsw".IndexOf(lc) >= 0
                    n += 1
                End While
                Dim rest As String = Style.Substring(i).ToUpperInvariant()
                If rest.StartsWith("AM/PM") OrElse rest.StartsWith("AMPM") Then
                    sb.Append("tt") : i += If(rest.StartsWith("AMPM"), 4, 5) : Continue While
                ElseIf rest.StartsWith("A/P") Then
                    sb.Append("t") : i += 3 : Continue While
                End If
                Select Case lc
                    Case "d"c
                        sb.Append(If(n = 5, dtf.ShortDatePattern, If(n >= 6, dtf.LongDatePattern, New String("d"c, n))))
                    Case "m"c
                        Dim minute As Boolean = n <= 2 AndAlso (lastWasHour OrElse Style.Substring(i + n).TrimStart(" "c, ":"c).ToLowerInvariant().StartsWith("s"))
                        sb.Append(New String(If(minute, "m"c, "M"c), Math.Min(n, 4)))
                    Case "n"c
                        sb.Append(New String("m"c, Math.Min(n, 2)))
                    Case "y"c
                        sb.Append(If(n >= 3, "yyyy", "yy"))
                    Case "h"c
                        sb.Append(New String(If(ampm, "h"c, "H"c), Math.Min(n, 2)))
                    Case "s"c
                        sb.Append(New String("s"c, Math.Min(n, 2)))
                    Case "/"c, ":"c, " "c, ","c, "-"c, "."c
                        sb.Append(c)
                    Case """"c
                        Dim j As Integer = Style.IndexOf(""""c, i + 1)
                        If j < 0 Then j = Style.Length
                        sb.Append("'").Append(Style.Substring(i + 1, j - i - 1)).Append("'")
                        n = j - i + 1
                    Case "\"c
                        If i + 1 < Style.Length Then sb.Append("\").Append(Style(i + 1))
                        n = 2
                    Case Else
                        sb.Append("\").Append(c)
                End Select
                If lc <> " "c AndAlso lc <> ":"c Then lastWasHour = (lc = "h"c)
                i += n
            End While
            If sb.Length = 1 Then sb.Insert(0, "%")
            Return sb.ToString()
        End Function

        Public Function CopyArray(ByVal Src As Array) As Array
            If Src Is Nothing Then Return Nothing
            Return CType(Src.Clone(), Array)
        End Function

        Public Function GetItemString(ByVal LB As ListBox, ByVal Index As Integer) As String
            Return LB.GetItemText(LB.Items(Index))
        End Function

        Public Function GetItemString(ByVal CB As ComboBox, ByVal Index As Integer) As String
            Return CB.GetItemText(CB.Items(Index))
        End Function

        ' The folder the program runs from, as VB6's App.Path.
        Public Function GetPath() As String
            Return Application.StartupPath
        End Function

        ' Shows a form modal or modeless, with the given owner form.
        Public Sub ShowForm(ByVal Form As Form, Optional ByVal Modal As Integer = FormShowConstants.Modeless, Optional ByVal OwnerForm As Form = Nothing)
            If Modal = FormShowConstants.Modal Then
                Form.ShowDialog(OwnerForm)
            Else
                If OwnerForm IsNot Nothing AndAlso OwnerForm IsNot Form Then Form.Owner = OwnerForm
                Form.Show()
            End If
        End Sub

        ' 1440 twips to the inch at the screen's 96 pixels to the inch.
        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            ' This stub always uses 15 twips per pixel, in both directions. The compatibility
            ' library works from the screen's actual resolution, so the results differ at any
            ' setting other than 96 pixels to the inch.
            Return X * 15
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / 15
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / 15
        End Function

        Public Function FontChangeName(ByVal CurrentFont As Font, ByVal Name As String) As Font
            Return New Font(Name, CurrentFont.Size, CurrentFont.Style, CurrentFont.Unit, CurrentFont.GdiCharSet)
        End Function

        Public Function FontChangeSize(ByVal CurrentFont As Font, ByVal Size As Single) As Font
            Return New Font(CurrentFont.FontFamily, Size, CurrentFont.Style, GraphicsUnit.Point, CurrentFont.GdiCharSet)
        End Function

    End Module

End Namespace
