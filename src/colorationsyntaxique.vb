''' <summary>
''' Produces syntax-colored RTF for CNC program text by copying a RichTextBox's text and font into
''' an off-screen box, recoloring it there and returning its Rtf. Coloring runs as successive
''' passes, each scanning the whole text for one token and advancing a start index until the search
''' helper returns -1. Later passes overwrite earlier ones on the same characters, so G00 and G0 end
''' up red over the green given to G. Single letters are colored only when followed by a digit or
''' sign, as isNum decides.
''' </summary>
Module ColorationSyntaxique

	''' <summary>
	''' At 1000 or more the coloring passes are skipped, and the returned RTF holds the copied text
	''' uncolored.
	''' </summary>
	Public nbligneSTOP As Integer
	Public Function RTB_Color_Rapide(ByVal rtb As RichTextBox, ByVal cncfileform As CncFile) As String

		Dim MyDoc As New RichTextBox
		MyDoc.Font = rtb.Font
		MyDoc.Text = rtb.Text
		If nbligneSTOP < 1000 Then
			With MyDoc
				.SelectAll()
				' Everything starts black so the passes only need to mark tokens.
				.SelectionColor = Color.Black

				Call ColorLettre(MyDoc, "T", Color.Purple)
				Call ColorLettre(MyDoc, "S", Color.Purple)
				Call ColorLettre(MyDoc, "H", Color.Purple)
				Call ColorLettre(MyDoc, "F", Color.Purple)
				Call ColorLettre(MyDoc, "R", Color.Purple)
				Call ColorLettre(MyDoc, "Q", Color.Purple)
				Call ColorLettre(MyDoc, "D", Color.Purple)
				Call ColorLettre(MyDoc, "N", Color.Orange)
				Call ColorLettre(MyDoc, "A", Color.Blue)
				Call ColorLettre(MyDoc, "B", Color.Blue)
				Call ColorLettre(MyDoc, "C", Color.Blue)
				Call ColorLettre(MyDoc, "X", Color.Blue)
				Call ColorLettre(MyDoc, "Y", Color.Blue)

				Call ColorLettre(MyDoc, "G", Color.Green)
				Call ColorLettre(MyDoc, "M", Color.Green)

				' Z follows the machine-type combo: index 0 gives red, any other index green.
				If (cncfileform.ComboTypeMachine.SelectedIndex = 0) Then
					Call ColorLettre(MyDoc, "Z", Color.Red)
				Else
					Call ColorLettre(MyDoc, "Z", Color.Green)
				End If

				Call ColorFonction(MyDoc, "G00", Color.Red)
				Call ColorFonction(MyDoc, "G0", Color.Red)

				Call Colormot(MyDoc, "BLK FORM", Color.Purple)
				Call Colormot(MyDoc, "TOOL CALL", Color.Purple)
				Call Colormot(MyDoc, "CALL", Color.Purple)
				Call Colormot(MyDoc, "LBL", Color.Purple)
				Call Colormot(MyDoc, "MAX", Color.Purple)
				Call Colormot(MyDoc, "AUTO", Color.Purple)
				Call Colormot(MyDoc, "END PGM", Color.Purple)
				Call Colormot(MyDoc, "BEGIN PGM", Color.Purple)
				Call Colormot(MyDoc, "CYCL DEF", Color.Purple)

			End With
		End If

		Dim rtf As String = MyDoc.Rtf
		MyDoc.Dispose()
		Return rtf
	End Function

	Sub Colormot(ByVal rtb As RichTextBox, ByVal mot As String, ByVal Lcolor As Color)
		Dim depart As Integer = 0
		While depart <> -1
			depart = changebackcouleur(rtb, mot, Lcolor, depart)
		End While
		' The second pass matches the word followed by a line feed, so the underline covers that
		' character too; it stops after 201 calls even if matches remain.
		depart = 0
		Dim nb As Integer = 0
		While depart <> -1
			If nb > 200 Then
				Exit Sub
			End If
			nb += 1
			depart = changebackcouleur(rtb, mot & Chr(10), Lcolor, depart)
		End While
	End Sub
	Sub ColorFonction(ByVal rtb As RichTextBox, ByVal mot As String, ByVal Lcolor As Color)
		Dim depart As Integer = 0
		While depart <> -1
			depart = changeCouleurFct(rtb, mot, Lcolor, depart)
		End While
	End Sub


	Sub Colorlettre(ByVal rtb As RichTextBox, ByVal mot As String, ByVal Lcolor As Color)
		Dim depart As Integer = 0
		While depart <> -1
			depart = changecouleur(rtb, mot, Lcolor, depart)
		End While
	End Sub

	Function changecouleur(ByVal rtb As RichTextBox, ByVal chaineatrouver As String, ByVal Lcolor As Color, ByVal dep As Integer) As Integer
		Dim found As Integer
		Dim lg As Integer
		Dim pos As Integer
		Dim apres As String

		found = -1
		Try
			lg = Len(chaineatrouver)
			pos = rtb.Text.IndexOf(chaineatrouver, dep)
			' Mid$ is 1-based, so pos + 2 reads the character right after the match at 0-based
			' pos.
			apres = Mid$(rtb.Text, pos + 2, 1)
			' A single letter is skipped unless the next character is a digit or sign: in "X10"
			' the X is colored, while in "TOOL" the T is passed over and the scan resumes one
			' character later.
			If lg = 1 Then
				If Not isNum(apres) Then
					If pos = -1 Then
						Return -1
					Else
						Return pos + lg
					End If
				End If
			End If
			If pos <> -1 Then
				With rtb
					.Focus()
					.Select(pos, lg)
					.SelectionColor = Lcolor

					.SelectionFont = New Font(rtb.Font.FontFamily, rtb.Font.Size, FontStyle.Bold, rtb.Font.Unit)
					.DeselectAll()
					.SelectionStart = rtb.Text.Length
				End With
				' Any exception before this point leaves found at -1, which ends the caller's
				' loop.
				found = pos + lg
			Else
				found = -1
			End If
		Catch ex As Exception
		End Try

		Return found
	End Function
	Function changebackcouleur(ByVal rtb As RichTextBox, ByVal chaineatrouver As String, ByVal Lcolor As Color, ByVal dep As Integer) As Integer
		Dim found As Integer
		Dim lg As Integer
		Dim pos As Integer
		Dim apres As String
		found = -1
		Try
			lg = Len(chaineatrouver)
			pos = rtb.Text.IndexOf(chaineatrouver, dep)

			apres = Mid$(rtb.Text, pos + 2, 1)
			If lg = 1 Then
				If Not isNum(apres) Then
					If pos = -1 Then
						Return -1
					Else
						Return pos + lg
					End If
				End If
			End If
			If pos <> -1 Then
				With rtb
					.Focus()
					.Select(pos, lg)

					.SelectionColor = Lcolor

					.SelectionFont = New Font(rtb.Font.FontFamily, rtb.Font.Size, FontStyle.Underline, rtb.Font.Unit)
					.DeselectAll()
					.SelectionStart = rtb.Text.Length
				End With
				found = pos + lg
			Else
				found = -1
			End If
		Catch ex As Exception
		End Try
		Return found
	End Function

	Function changeCouleurFct(ByVal rtb As RichTextBox, ByVal chaineatrouver As String, ByVal Lcolor As Color, ByVal dep As Integer) As Integer
		Dim found As Integer
		Dim lg As Integer
		Dim pos As Integer
		Dim apres As String
		Dim after As String


		found = -1
		Try
			lg = Len(chaineatrouver)
			pos = rtb.Text.IndexOf(chaineatrouver, dep)

			apres = Mid$(rtb.Text, pos + 2, 1)
			If pos <> -1 Then
				With rtb
					.Focus()
					.Select(pos, lg)
					after = Mid$(rtb.Text, pos + lg + 1, 1)
					' The code is colored only when followed by a line break, space or semicolon,
					' so G0 inside G01 or G00 is left alone; a colored match resumes one character
					' further on, past the terminator.
					If after = vbCr Or after = vbLf Or after = " " Or after = ";" Then
						.SelectionColor = Lcolor
						.SelectionFont = New Font(rtb.Font.FontFamily, rtb.Font.Size, FontStyle.Bold, rtb.Font.Unit)
						.DeselectAll()
						.SelectionStart = rtb.Text.Length
						found = pos + lg + 1
					Else
						found = pos + lg
					End If
				End With
			Else
				found = -1
			End If
		Catch ex As Exception
		End Try
		Return found
	End Function

	Function isNum(ByVal s As String) As Boolean

		' Accepts exactly one digit, plus or minus; an empty string or longer text returns False.
		If s = "0" Or s = "1" Or s = "2" Or s = "3" Or s = "4" Or s = "5" Then
			Return True
		End If
		If s = "6" Or s = "7" Or s = "8" Or s = "9" Or s = "+" Or s = "-" Then
			Return True
		Else
			Return False
		End If
	End Function

End Module
