<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class BoltHolePattern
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
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label5 = New System.Windows.Forms.Label
        Me.posX = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.posY = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Diameter = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.HoleNumber = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.AngleFirst = New System.Windows.Forms.NumericUpDown
        Me.TextBody = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.BtnAddGcode = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.LbNbLines = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.posX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.posY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Diameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.HoleNumber, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AngleFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.posX)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.posY)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Diameter)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.HoleNumber)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.AngleFirst)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(260, 170)
        Me.Panel1.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(10, 15)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(160, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "X"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'posX
        '
        Me.posX.DecimalPlaces = 2
        Me.posX.Location = New System.Drawing.Point(176, 15)
        Me.posX.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.posX.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.posX.Name = "posX"
        Me.posX.Size = New System.Drawing.Size(64, 20)
        Me.posX.TabIndex = 13
        '
        'Label6
        '
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(10, 45)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(160, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Y"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'posY
        '
        Me.posY.DecimalPlaces = 2
        Me.posY.Location = New System.Drawing.Point(176, 45)
        Me.posY.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.posY.Minimum = New Decimal(New Integer() {2000, 0, 0, -2147483648})
        Me.posY.Name = "posY"
        Me.posY.Size = New System.Drawing.Size(64, 20)
        Me.posY.TabIndex = 15
        '
        'Label2
        '
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(160, 20)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Diameter "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Diameter
        '
        Me.Diameter.DecimalPlaces = 2
        Me.Diameter.Location = New System.Drawing.Point(176, 75)
        Me.Diameter.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.Diameter.Name = "Diameter"
        Me.Diameter.Size = New System.Drawing.Size(64, 20)
        Me.Diameter.TabIndex = 24
        Me.Diameter.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(10, 105)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(160, 20)
        Me.Label1.TabIndex = 25
        Me.Label1.Text = "Number of holes"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'HoleNumber
        '
        Me.HoleNumber.Location = New System.Drawing.Point(176, 105)
        Me.HoleNumber.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.HoleNumber.Minimum = New Decimal(New Integer() {1, 0, 0, 0})
        Me.HoleNumber.Name = "HoleNumber"
        Me.HoleNumber.Size = New System.Drawing.Size(64, 20)
        Me.HoleNumber.TabIndex = 26
        Me.HoleNumber.Value = New Decimal(New Integer() {4, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(10, 135)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(160, 20)
        Me.Label7.TabIndex = 27
        Me.Label7.Text = "Angle (Deg)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AngleFirst
        '
        Me.AngleFirst.DecimalPlaces = 2
        Me.AngleFirst.Location = New System.Drawing.Point(176, 135)
        Me.AngleFirst.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.AngleFirst.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.AngleFirst.Name = "AngleFirst"
        Me.AngleFirst.Size = New System.Drawing.Size(64, 20)
        Me.AngleFirst.TabIndex = 28
        '
        'TextBody
        '
        Me.TextBody.Location = New System.Drawing.Point(285, 30)
        Me.TextBody.Multiline = True
        Me.TextBody.Name = "TextBody"
        Me.TextBody.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBody.Size = New System.Drawing.Size(231, 200)
        Me.TextBody.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(282, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "List points :"
        '
        'BtnAddGcode
        '
        Me.BtnAddGcode.Location = New System.Drawing.Point(413, 240)
        Me.BtnAddGcode.Name = "BtnAddGcode"
        Me.BtnAddGcode.Size = New System.Drawing.Size(103, 23)
        Me.BtnAddGcode.TabIndex = 8
        Me.BtnAddGcode.Text = "Add G-Code"
        Me.BtnAddGcode.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Location = New System.Drawing.Point(12, 190)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(260, 30)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "View points on Part View"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LbNbLines
        '
        Me.LbNbLines.Location = New System.Drawing.Point(413, 12)
        Me.LbNbLines.Name = "LbNbLines"
        Me.LbNbLines.Size = New System.Drawing.Size(103, 13)
        Me.LbNbLines.TabIndex = 10
        Me.LbNbLines.Text = "0 lines"
        Me.LbNbLines.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'BoltHolePattern
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(528, 275)
        Me.Controls.Add(Me.LbNbLines)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.BtnAddGcode)
        Me.Controls.Add(Me.TextBody)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Name = "BoltHolePattern"
        Me.Text = "Bolt Hole Pattern"
        Me.Panel1.ResumeLayout(False)
        CType(Me.posX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.posY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Diameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.HoleNumber, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AngleFirst, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBody As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnAddGcode As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents posX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents posY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Diameter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents HoleNumber As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AngleFirst As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents LbNbLines As System.Windows.Forms.Label
End Class
