#Region "Imports"

Imports ADODB
Imports ADOX
Imports VB6 = Microsoft.VisualBasic.Compatibility.VB6

#End Region

Partial Module ReportFuncs

#Region "Main Entry Points"

	Public Sub GenericReport(ByRef OutputFileNum As Short, ByRef TemplFile As String, ByRef ID As Short)

		Dim GoodFlag As Boolean = True
		Dim Cond As Stack
		Dim Eval As New Evaluator
		Dim LastLine As String
		Dim sLine As String
		Dim rs As Recordset
		Dim Template As Short
		Dim Test As String
		Dim oException As Exception
		Dim Field As String

		' Initialize the conditional stack
		Cond = New Stack
		Cond.Push(True)

		Template = FreeFile
		FileOpen(Template, sTemplateDir & TemplFile, OpenMode.Input)
		Try

		' Skip until start of template is found
		Do While Not EOF(Template)
			LastLine = LineInput(Template)
			' If no BEGIN marker exists, EOF is reached and nothing is output.
			If InStr(LastLine, "<!-- BEGIN -->") > 0 Then Exit Do
		Loop

		' Now, loop through report template until end of template
		Do While Not EOF(Template)

			' Get next line
			LastLine = LineInput(Template)
			sLine = Trim(LastLine)

			' Exit for End of Template
			If sLine = "<!-- END -->" Then
				Exit Do

				' Output All Fields in Required Object
			ElseIf sLine = "<!-- LOOP -->" AndAlso Cond.Peek Then
				Call DoReportLoop(OutputFileNum, Template, ID, False)

				' Output All Fields in Required Object and force output if no entries
			ElseIf sLine = "<!-- LOOP FORCE 1 -->" AndAlso Cond.Peek Then
				Call DoReportLoop(OutputFileNum, Template, ID, True)

				' Process Report Condition Statement
			ElseIf LastLine.StartsWith("<!-- BEGIN REGION ") Then

				' Evaluate The Condition
				If Cond.Peek Then
					' Drops the 18-character "<!-- BEGIN REGION " prefix and the trailing "-->".
					' For example, "<!-- BEGIN REGION a > 0 -->" yields "a > 0".
					Field = Trim(LastLine.Substring(18, LastLine.Length - 21))

					' Build Query object needed for condition
					LastLine = LineInput(Template)
					LastLine = Replace(LastLine, "<!--", "")
					Test = ""
					Do While InStr(LastLine, "-->") = 0
						Test = Test & Trim(LastLine) & " "
						LastLine = LineInput(Template)
					Loop
					Test = Test & Trim(Replace(LastLine, "-->", ""))

					Test = Replace(Test, "XX", SafeCStr(ID))
					rs = WorkingDatabase.Execute(Test)

					If Not rs.EOF Then
						Try
							Eval.RecSet = rs
							GoodFlag = CBool(Eval.Eval(Field))

						Catch oException
							' An expression that fails to evaluate shows the region rather than
							' hiding it.
							GoodFlag = True
						End Try
					Else
						' A query returning no rows hides the region.
						GoodFlag = False
					End If

					' Tidy Up Query
					rs.Close()
					rs = Nothing

				Else
					' Still pushed so the matching END REGION pop stays balanced. The query
					' comment lines are left unread and fall through as ordinary lines, which are
					' not printed while the top is False.
					GoodFlag = False
				End If

				' Push Condition Result Onto stack
				Call Cond.Push((GoodFlag And Cond.Peek))

				' End Conditional
			ElseIf LastLine = "<!-- END REGION -->" Then
				' Compared against the untrimmed line, so this marker needs no indentation or
				' trailing spaces.
				Call Cond.Pop()

				' Output Line
			ElseIf Cond.Peek Then
				Call PrintLineInt(OutputFileNum, ReplaceRptQrys(ReplaceRptTags(LastLine, "ID=" & SafeCStr(ID)), ID))
			End If

		Loop

		Finally
			FileClose(Template)
		End Try

	End Sub

#End Region

	Function ReplaceRptQrys(ByRef sLine As String, ByRef iID As Short) As String
		Dim Qry As String
		Dim rs As Recordset
		Dim Test As String
		Dim QryType As String
		Dim TestCtr As Short
		Dim TmpSub() As String
		Dim NewLine As String = ""
		Dim strTest As String

		Dim K1 As Short
		Dim K2 As Short
		Dim K3 As Short

		K1 = InStr(1, sLine, "@@")
		K2 = 1
		Do While K1 > 0
			NewLine = NewLine & Mid(sLine, K2, K1 - K2)
			K2 = InStr(K1 + 2, sLine, "@@")
			If K2 > 0 Then

				' Extact Query Parts
				strTest = Mid(sLine, K1 + 2, K2 - (K1 + 2))
				TmpSub = Split(strTest, "|")
				Qry = TmpSub(0)

				' Run SQL Query and Print Value
				Qry = Replace(Qry, "XX", SafeCStr(iID))
				rs = WorkingDatabase.Execute(Qry)

				' A query with no rows makes the marker print nothing.
				If Not rs.EOF Then

					If UBound(TmpSub) = 0 Then ' No Type Code
						NewLine = NewLine & Trim(EscapeHTML(SafeCStr(rs.Fields(0))))

					ElseIf UBound(TmpSub) = 1 Then ' Normal - One Parameter
						QryType = TmpSub(1)

						If QryType = "Time" Then
							NewLine = NewLine & Float2Time(CDbl(rs.Fields(0).Value))

						ElseIf QryType = "PopTable" Then
							NewLine = NewLine & GenPopSizeTable(rs.Fields(0).Value)

						ElseIf QryType = "Message" Then
							NewLine = NewLine & SafeCStr(rs.Fields(0)).Replace(ControlChars.CrLf, "<br>")

						Else
							' Any other type code is used as a VB6 format string.
							NewLine = NewLine & Trim$(VB6.Format(rs.Fields(0).Value, QryType))
						End If


					Else ' Special - More parameters
						QryType = TmpSub(1)

						If QryType = "UnderlineSize" Then ' Regional Report Specific Code
							Test = EscapeHTML(Trim(SafeCStr(rs.Fields(0))))
							If SafeCInt(TmpSub(2)) > 0 And Test = "" Then
								' Runs from 0 to n, so a size of 5 gives 6 underscores.
								For K3 = Len(Test) To CShort(TmpSub(2))
									Test = "_" & Test
								Next
							Else
								Test = "<u>" & Test & "</u>"
							End If
							NewLine = NewLine & Test

						ElseIf IsNumericType(rs.Fields(0).Type) Then ' Normal Number Field
							' A numeric value n picks part n+1. With "@@q|No|Yes@@", 0 gives "No"
							' and 1 gives "Yes". Out-of-range values print the raw number.
							TestCtr = SafeCInt(rs.Fields(0)) + 1
							If TestCtr >= 1 AndAlso TestCtr <= UBound(TmpSub) Then
								NewLine = NewLine & Trim(TmpSub(TestCtr))
							Else
								NewLine = NewLine & Trim(SafeCStr(rs.Fields(0)))
							End If

						Else ' Standard String
							NewLine = NewLine & EscapeHTML(Trim(SafeCStr(rs.Fields(0))))

						End If

					End If

				End If

				rs.Close()
				rs = Nothing

			Else
				' Unmatched marker: keep the rest of the line as it is
				K2 = K1
				Exit Do
			End If

			' K2 moves past the closing "@@", so copying resumes after the marker.
			K2 = K2 + 2
			K1 = InStr(K2, sLine, "@@")
		Loop

		NewLine = NewLine & Mid(sLine, K2)

		' Return Results
		ReplaceRptQrys = NewLine

	End Function

End Module
