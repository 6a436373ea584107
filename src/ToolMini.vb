''' <summary>
''' A small control that shows a tool label (LabelT), an image and a description. Right-clicking the
''' control, its image or its description opens MenuTool, with the item caption rebuilt each time
''' from the caption saved at Load plus the tool label. Choosing the item writes a tool call into
''' the owning CncFile form, then asks that form to recolor, so cncFileForm must be set before the
''' menu is used.
''' </summary>
Public Class ToolMini
    Public cncFileForm As CncFile
    Public labelMenu As String
    Public CommentText As String = ""

    Private Sub WriteCallToolToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WriteCallToolToolStripMenuItem.Click


        ' The tool number is the label without its "T", so "T12" is passed as "12", along with
        ' CommentText.
        GlobalWriteToolsCall(cncFileForm, LabelT.Text.Replace("T", "").Trim, CommentText)
     
        cncFileForm.PrepareColor(True)
    End Sub

    Private Sub ImageMini_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles ImageMini.MouseDown
        If MouseButtons.Right = e.Button Then
            WriteCallToolToolStripMenuItem.Text = labelMenu & " " & LabelT.Text
            MenuTool.Show(ImageMini, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub LabelDescription_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles LabelDescription.MouseDown
        If MouseButtons.Right = e.Button Then
            WriteCallToolToolStripMenuItem.Text = labelMenu & " " & LabelT.Text
            MenuTool.Show(LabelDescription, New Point(e.X, e.Y))
        End If
    End Sub

    Private Sub ToolMini_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' The caption from the designer is kept here so each right-click builds "caption T12"
        ' afresh instead of appending to the text shown last time.
        labelMenu = WriteCallToolToolStripMenuItem.Text 
    End Sub

    Private Sub ToolMini_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles MyBase.MouseDown
        If MouseButtons.Right = e.Button Then
            WriteCallToolToolStripMenuItem.Text = labelMenu & " " & LabelT.Text
            MenuTool.Show(Me, New Point(e.X, e.Y))
        End If
    End Sub
End Class
