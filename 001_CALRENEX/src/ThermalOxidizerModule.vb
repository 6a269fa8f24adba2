''' <summary>
''' Converts a one-letter code, or "N/A", into a percentage value from a fixed table whose values
''' fall from 95 at "A" to 45.9 at "W".
''' </summary>
Module ThermalOxidizerModule


    'helper function
    Public Function LetterCodeToEff(ByVal code As String) As Double
        ' A code not listed here, such as "I", "O" or Nothing, matches no case, so the function
        ' ends without a Return and yields the Double default 0, the same result as "N/A".
        Select Case code
            Case "N/A"
                Return 0
            Case "A"
                Return 95
            Case "B"
                Return 94.1
            Case "C"
                Return 93
            Case "D"
                Return 91.7
            Case "E"
                Return 90.2
            Case "F"
                Return 88.5
            Case "G"
                Return 86.5
            Case "H"
                Return 84
            Case "K"
                Return 81.5
            Case "L"
                Return 78.5
            Case "M"
                Return 75.5
            Case "N"
                Return 72
            Case "P"
                Return 68
            Case "R"
                Return 64
            Case "S"
                Return 59.5
            Case "T"
                Return 55
            Case "U"
                Return 50.5
            Case "V"
                Return 46
            Case "W"
                Return 45.9
        End Select
    End Function

End Module
