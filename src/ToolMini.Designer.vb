<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ToolMini
    Inherits System.Windows.Forms.UserControl

    'UserControl1 remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ImageMini = New System.Windows.Forms.PictureBox()
        Me.LabelT = New System.Windows.Forms.Label()
        Me.LabelDescription = New System.Windows.Forms.Label()
        Me.MenuTool = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.WriteCallToolToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.ImageMini, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MenuTool.SuspendLayout()
        Me.SuspendLayout()
        '
        'ImageMini
        '
        Me.ImageMini.BackColor = System.Drawing.Color.White
        Me.ImageMini.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ImageMini.Location = New System.Drawing.Point(3, 3)
        Me.ImageMini.Name = "ImageMini"
        Me.ImageMini.Size = New System.Drawing.Size(96, 84)
        Me.ImageMini.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.ImageMini.TabIndex = 0
        Me.ImageMini.TabStop = False
        '
        'LabelT
        '
        Me.LabelT.BackColor = System.Drawing.Color.White
        Me.LabelT.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelT.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelT.Location = New System.Drawing.Point(55, 3)
        Me.LabelT.Name = "LabelT"
        Me.LabelT.Size = New System.Drawing.Size(42, 19)
        Me.LabelT.TabIndex = 8
        Me.LabelT.Text = "- T -"
        Me.LabelT.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'LabelDescription
        '
        Me.LabelDescription.BackColor = System.Drawing.Color.White
        Me.LabelDescription.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelDescription.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelDescription.Location = New System.Drawing.Point(3, 90)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(96, 40)
        Me.LabelDescription.TabIndex = 9
        Me.LabelDescription.Text = "- T -"
        Me.LabelDescription.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'MenuTool
        '
        Me.MenuTool.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.WriteCallToolToolStripMenuItem})
        Me.MenuTool.Name = "MenuTool"
        Me.MenuTool.Size = New System.Drawing.Size(148, 26)
        '
        'WriteCallToolToolStripMenuItem
        '
        Me.WriteCallToolToolStripMenuItem.Name = "WriteCallToolToolStripMenuItem"
        Me.WriteCallToolToolStripMenuItem.Size = New System.Drawing.Size(147, 22)
        Me.WriteCallToolToolStripMenuItem.Text = "Write call tool"
        '
        'ToolMini
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.WhiteSmoke
        Me.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Controls.Add(Me.LabelDescription)
        Me.Controls.Add(Me.LabelT)
        Me.Controls.Add(Me.ImageMini)
        Me.Name = "ToolMini"
        Me.Size = New System.Drawing.Size(103, 133)
        CType(Me.ImageMini, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MenuTool.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ImageMini As System.Windows.Forms.PictureBox
    Friend WithEvents LabelT As System.Windows.Forms.Label
    Friend WithEvents LabelDescription As System.Windows.Forms.Label
    Friend WithEvents MenuTool As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents WriteCallToolToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
