''' <summary>
''' The gutter that numbers the editor's lines, left of its RichTextBox.
''' </summary>
Public Class LinesCounter
	Inherits Control

	Private WithEvents mParent As RichTextBox

	' Definit what Rich TextBox the control is attached to
	Public Property ParentRichTextBox() As RichTextBox
		Get
			Return mParent
		End Get
		Set(ByVal value As RichTextBox)
			mParent = value
			If Not mParent Is Nothing Then
				Parent = mParent.Parent
			End If
			Refresh()
		End Set
	End Property

	Public Property positexte() As Integer

	Public Overrides Sub Refresh()
		MyBase.Refresh()
		If mParent Is Nothing Then Exit Sub
		' The gutter takes the 45 px left of the text box
		Width = 45
		Height = mParent.Height
		Left = mParent.Left - Width - 3
		Top = mParent.Top
	End Sub

	'affichage des numeros de ligne
	Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
		MyBase.OnPaint(e)
		If mParent Is Nothing Then Return
		Dim decal As Integer = mParent.PointToScreen(mParent.ClientRectangle.Location).Y - Me.PointToScreen(New Point(0, 0)).Y
		Dim sf As New StringFormat
		sf.Alignment = StringAlignment.Far
		Using textBrush As New SolidBrush(Me.ForeColor)
			For Each linenum As Integer In SurComment.GetVisibleLines(mParent)
				Dim p As Point = mParent.GetPositionFromCharIndex(mParent.GetFirstCharIndexFromLine(linenum - 1))
				e.Graphics.DrawString(CStr(linenum), Me.Font, textBrush, New RectangleF(0, p.Y + decal + Padding.Top, Width - Padding.Right, Font.Height), sf)
			Next
		End Using
	End Sub

	Private Sub mParent_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _
		mParent.LocationChanged, mParent.Resize, mParent.ContentsResized, mParent.TextChanged
		Refresh()
	End Sub

	Private Sub mParent_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles mParent.VScroll
		Invalidate()
	End Sub

	Private Sub mParent_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles mParent.Disposed
		Me.ParentRichTextBox = Nothing
	End Sub

End Class
