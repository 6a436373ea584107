' Draws an annotation strip over the right edge of a RichTextBox. Once ParentRichTextBox is set,
' the control moves into the box's container, takes the box's height, and reacts to the box's
' events by repositioning or repainting. Painting walks the visible lines and places each
' annotation at the vertical position of that line's first character. It shades lines that contain
' "G0 " or "G00" and writes a CALL TOOL label when TrouveM6 returns a non-empty value. Refresh is
' the path that re-syncs geometry.
Imports System.ComponentModel

''' <summary>
''' SurComment control class
''' </summary>
''' <remarks>
''' Tackled with capital letters is a "SC" 
''' </remarks>
Partial Public Class SurComment
	Inherits Control

	''' <summary>
	''' WithEvents lets the Handles clauses below follow whichever box is assigned, and reassigning
	''' the field detaches the handlers from the previous box.
	''' </summary>
	Private WithEvents mParent As RichTextBox

	Protected Overrides Sub OnHandleCreated(ByVal e As EventArgs)
		MyBase.OnHandleCreated(e)
		' Autosizing stays off so the fixed Width and Height set in UpdateSizeAndPosition hold.
		Me.AutoSize = False
	End Sub

	' definit if the control in the comment area will autosize immediately
	<Browsable(False)> _
	Public Overrides Property AutoSize() As Boolean
		Get
			Return MyBase.AutoSize
		End Get
		Set(ByVal value As Boolean)
			MyBase.AutoSize = value
			Invalidate()
		End Set
	End Property

	' Definit what Rich TextBox the control is attached to
	Public Property ParentRichTextBox() As RichTextBox
		Get
			Return mParent
		End Get
		Set(ByVal value As RichTextBox)
			mParent = value
			If Not mParent Is Nothing Then
				' Taking the box's own container as parent makes both controls siblings, so the
				' box's Left and Top serve directly as this control's coordinates.
				Parent = mParent.Parent
				mParent.Refresh()
			End If
			'Initialise Text
			Me.Text = ""
			Refresh()
			Invalidate()
		End Set
	End Property


	' Specifie the font that will be used to display the comments
	Public Overrides Property Font() As Font
		Get
			Return MyBase.Font
		End Get
		Set(ByVal value As Font)
			MyBase.Font = value
			Refresh()
			Invalidate()
		End Set
	End Property

	'Empeche de modifier le texte avec la fenetre de propriete
	<DefaultValue(""), AmbientValue(""), Browsable(False)> _
	Public Overrides Property Text() As String
		Get
			Return MyBase.Text
		End Get
		Set(ByVal value As String)
			' Any assigned value is discarded and the base text reset to empty, so Text always
			' reads as empty.
			MyBase.Text = ""
			Invalidate()
		End Set
	End Property

	Public Property positexte() As Integer
		Get
			Return mpositexte
		End Get
		Set(ByVal value As Integer)
			mpositexte = value
		End Set
	End Property
	Private mpositexte As Integer

#Region "Calculatiing & Updating"

	Protected Overrides Sub OnSizeChanged(ByVal e As System.EventArgs)
		If Me.DesignMode Then Me.Refresh()
		MyBase.OnSizeChanged(e)
		Invalidate()
	End Sub

	Protected Overrides Sub OnLocationChanged(ByVal e As EventArgs)
		If Me.DesignMode Then Me.Refresh()
		MyBase.OnLocationChanged(e)
		Invalidate()
	End Sub

	Public Overrides Sub Refresh()
		MyBase.Refresh()
		UpdateSizeAndPosition()
	End Sub

	'Surcharge appelé apres chaque modification de la zone de texte
	Private Sub UpdateSizeAndPosition()
		If mParent Is Nothing Then Exit Sub
		Width = 100
		Height = mParent.Height
		' The strip overlaps the box's right side: for a box at Left 10 with Width 500, the strip
		' spans 390 to 490, leaving 20 pixels of the box to its right.
		Left = mParent.Left + mParent.Width - 120
		Top = mParent.Top
	End Sub


	Private Sub stockText()
		For Each textligne As String In mParent.Lines
		Next
	End Sub
#End Region

	'affichage du surcomment
	Protected Overrides Sub OnPaint(ByVal e As System.Windows.Forms.PaintEventArgs)
		MyBase.OnPaint(e)
		With e.Graphics
			.DrawLine(Pens.Blue, New Point(Width - 0.5, 0), New Point(Width - 0.5, Height - 1))
		End With
		' Don't allow any drawing if there is no parent RichTextbox
		If mParent Is Nothing Then Return

		Dim pt As Point = mParent.PointToScreen(mParent.ClientRectangle.Location)
		Dim dep As Point = Me.PointToScreen(New Point(0, 0))
		' Vertical gap on screen between the box's client area and this control's top, plus one;
		' adding it to a line's client Y gives a Y in this control's coordinates.
		Dim decal As Integer = pt.Y - dep.Y + 1


		Dim visLines As Integer() = GetVisibleLines()
		Dim sf As New StringFormat

		Dim textBrush As SolidBrush = New SolidBrush(Me.ForeColor)
		Dim origin As System.Drawing.Point
		Dim comment As String
		Dim toolnumber As String
		Dim nbC As Integer = 0
		For Each linenum As Integer In visLines
			If nbC < 9000 Then
				' Line numbers are treated as 1-based, so one is subtracted before asking the box
				' where the line's first character sits.
				Dim p As Point = mParent.GetPositionFromCharIndex(mParent.GetFirstCharIndexFromLine(linenum - 1))
				origin = New Point(2, (p.Y + decal) + Padding.Top)
				comment = FindText(linenum)


				If comment.IndexOf("G0 ") <> -1 Or comment.IndexOf("G00") <> -1 Then
					e.Graphics.FillRectangle(Brushes.LightCoral, origin.X, origin.Y + 2, 70, 12)
				End If
				'affichage du surcom
				toolnumber = TrouveM6(comment)
				If toolnumber <> "" Then
					e.Graphics.DrawString("CALL TOOL " & toolnumber, Me.Font, textBrush, origin, sf)

				End If

				e.Graphics.ResetClip()

			End If
			nbC += 1

		Next
		If Not textBrush Is Nothing Then textBrush.Dispose()
		sf.Dispose()
	End Sub

	Private Function FindText(ByVal ob As Object) As String
		Dim texte As String = ""
		Try
			texte = mParent.Lines(CInt(ob) - 1)
		Catch ex As Exception
			texte = ""
		End Try

		Return texte
	End Function


#Region "Parent event handlers"

	Private Sub mParent_Changed(ByVal sender As Object, ByVal e As EventArgs) Handles _
		mParent.LocationChanged, mParent.DockChanged, mParent.Resize, mParent.Move, mParent.MultilineChanged
		Refresh()
		Invalidate()
	End Sub

	Private Sub mParent_Scroll(ByVal sender As Object, ByVal e As EventArgs) Handles mParent.VScroll
		Invalidate()
	End Sub

	Private Sub mParent_ContentsResized(ByVal sender As Object, ByVal e As ContentsResizedEventArgs) Handles mParent.ContentsResized
		Refresh()
		Invalidate()
	End Sub

	Private Sub mParent_Disposed(ByVal sender As Object, ByVal e As EventArgs) Handles mParent.Disposed
		' Clearing the reference detaches the handlers, and UpdateSizeAndPosition then returns
		' early, leaving the strip where it was.
		Me.ParentRichTextBox = Nothing
		Me.Refresh()
		Me.Invalidate()
	End Sub

#End Region

End Class
