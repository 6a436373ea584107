Partial Public Class SurComment

	Private Function GetVisibleLines() As Integer()
		Return GetVisibleLines(mParent)
	End Function

	''' <summary>
	''' The 1-based numbers of the lines shown now in the text box, only lines that exist.
	''' </summary>
	Friend Shared Function GetVisibleLines(ByVal rtb As RichTextBox) As Integer()
		Dim lignes As New List(Of Integer)
		If rtb Is Nothing OrElse rtb.TextLength = 0 Then Return lignes.ToArray()
		Dim premiere As Integer = rtb.GetLineFromCharIndex(rtb.GetCharIndexFromPosition(New Point(0, 0)))
		Dim derniere As Integer = rtb.GetLineFromCharIndex(rtb.GetCharIndexFromPosition(New Point(0, rtb.ClientSize.Height - 1)))
		For i As Integer = premiere To Math.Min(derniere, rtb.GetLineFromCharIndex(rtb.TextLength))
			lignes.Add(i + 1)
		Next
		Return lignes.ToArray()
	End Function

End Class
