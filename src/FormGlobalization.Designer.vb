<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FormGlobalization
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Me.R_fr_FR = New System.Windows.Forms.RadioButton()
        Me.R_en_US = New System.Windows.Forms.RadioButton()
        Me.R_de_DE = New System.Windows.Forms.RadioButton()
        Me.R_it_IT = New System.Windows.Forms.RadioButton()
        Me.BtnOK = New System.Windows.Forms.Button()
        Me.R_pt_BR = New System.Windows.Forms.RadioButton()
        Me.R_zh_CHS = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'R_fr_FR
        '
        Me.R_fr_FR.AutoSize = True
        Me.R_fr_FR.Location = New System.Drawing.Point(19, 70)
        Me.R_fr_FR.Name = "R_fr_FR"
        Me.R_fr_FR.Size = New System.Drawing.Size(65, 17)
        Me.R_fr_FR.TabIndex = 0
        Me.R_fr_FR.Text = "Francais"
        Me.R_fr_FR.UseVisualStyleBackColor = True
        '
        'R_en_US
        '
        Me.R_en_US.AutoSize = True
        Me.R_en_US.Checked = True
        Me.R_en_US.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.R_en_US.Location = New System.Drawing.Point(19, 16)
        Me.R_en_US.Name = "R_en_US"
        Me.R_en_US.Size = New System.Drawing.Size(59, 17)
        Me.R_en_US.TabIndex = 1
        Me.R_en_US.TabStop = True
        Me.R_en_US.Text = "English"
        Me.R_en_US.UseVisualStyleBackColor = True
        '
        'R_de_DE
        '
        Me.R_de_DE.AutoSize = True
        Me.R_de_DE.Location = New System.Drawing.Point(19, 97)
        Me.R_de_DE.Name = "R_de_DE"
        Me.R_de_DE.Size = New System.Drawing.Size(60, 17)
        Me.R_de_DE.TabIndex = 2
        Me.R_de_DE.Text = "Deutch"
        Me.R_de_DE.UseVisualStyleBackColor = True
        '
        'R_it_IT
        '
        Me.R_it_IT.AutoSize = True
        Me.R_it_IT.Location = New System.Drawing.Point(19, 43)
        Me.R_it_IT.Name = "R_it_IT"
        Me.R_it_IT.Size = New System.Drawing.Size(81, 17)
        Me.R_it_IT.TabIndex = 3
        Me.R_it_IT.Text = "Italian - Italy"
        Me.R_it_IT.UseVisualStyleBackColor = True
        '
        'BtnOK
        '
        Me.BtnOK.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnOK.Location = New System.Drawing.Point(73, 186)
        Me.BtnOK.Name = "BtnOK"
        Me.BtnOK.Size = New System.Drawing.Size(120, 23)
        Me.BtnOK.TabIndex = 6
        Me.BtnOK.Text = "OK and Restart"
        Me.BtnOK.UseVisualStyleBackColor = True
        '
        'R_pt_BR
        '
        Me.R_pt_BR.AutoSize = True
        Me.R_pt_BR.Location = New System.Drawing.Point(19, 124)
        Me.R_pt_BR.Name = "R_pt_BR"
        Me.R_pt_BR.Size = New System.Drawing.Size(118, 17)
        Me.R_pt_BR.TabIndex = 7
        Me.R_pt_BR.Text = "Português Brasileiro"
        Me.R_pt_BR.UseVisualStyleBackColor = True
        '
        'R_zh_CHS
        '
        Me.R_zh_CHS.AutoSize = True
        Me.R_zh_CHS.Location = New System.Drawing.Point(19, 153)
        Me.R_zh_CHS.Name = "R_zh_CHS"
        Me.R_zh_CHS.Size = New System.Drawing.Size(155, 17)
        Me.R_zh_CHS.TabIndex = 8
        Me.R_zh_CHS.Text = "zh-CHS Chinese (Simplified)"
        Me.R_zh_CHS.UseVisualStyleBackColor = True
        '
        'FormGlobalization
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(205, 221)
        Me.Controls.Add(Me.R_zh_CHS)
        Me.Controls.Add(Me.R_pt_BR)
        Me.Controls.Add(Me.BtnOK)
        Me.Controls.Add(Me.R_it_IT)
        Me.Controls.Add(Me.R_de_DE)
        Me.Controls.Add(Me.R_en_US)
        Me.Controls.Add(Me.R_fr_FR)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "FormGlobalization"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Select your language"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents R_fr_FR As System.Windows.Forms.RadioButton
    Friend WithEvents R_en_US As System.Windows.Forms.RadioButton
    Friend WithEvents R_de_DE As System.Windows.Forms.RadioButton
    Friend WithEvents R_it_IT As System.Windows.Forms.RadioButton
    Friend WithEvents BtnOK As System.Windows.Forms.Button
    Friend WithEvents R_pt_BR As System.Windows.Forms.RadioButton
    Friend WithEvents R_zh_CHS As System.Windows.Forms.RadioButton
End Class
