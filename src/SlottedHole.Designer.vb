<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SlottedHole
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SlottedHole))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Label10 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.Profpasses = New System.Windows.Forms.NumericUpDown
        Me.depprof = New System.Windows.Forms.NumericUpDown
        Me.finprof = New System.Windows.Forms.NumericUpDown
        Me.Diameter = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.CheckLenght = New System.Windows.Forms.CheckBox
        Me.CheckAngle = New System.Windows.Forms.CheckBox
        Me.posY1 = New System.Windows.Forms.NumericUpDown
        Me.Label3 = New System.Windows.Forms.Label
        Me.posX1 = New System.Windows.Forms.NumericUpDown
        Me.Label7 = New System.Windows.Forms.Label
        Me.posY = New System.Windows.Forms.NumericUpDown
        Me.Label6 = New System.Windows.Forms.Label
        Me.posX = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.Lenght = New System.Windows.Forms.NumericUpDown
        Me.AngleFirst = New System.Windows.Forms.NumericUpDown
        Me.Overview = New System.Windows.Forms.PictureBox
        Me.TextBody = New System.Windows.Forms.TextBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.BtnAddGcode = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.LbNbLines = New System.Windows.Forms.Label
        Me.Panel1.SuspendLayout()
        CType(Me.Profpasses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.depprof, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.finprof, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Diameter, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.posY1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.posX1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.posY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.posX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Lenght, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AngleFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Overview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Profpasses)
        Me.Panel1.Controls.Add(Me.depprof)
        Me.Panel1.Controls.Add(Me.finprof)
        Me.Panel1.Controls.Add(Me.Diameter)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.CheckLenght)
        Me.Panel1.Controls.Add(Me.CheckAngle)
        Me.Panel1.Controls.Add(Me.posY1)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.posX1)
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.posY)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.posX)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.Lenght)
        Me.Panel1.Controls.Add(Me.AngleFirst)
        Me.Panel1.Controls.Add(Me.Overview)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(415, 409)
        Me.Panel1.TabIndex = 0
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.White
        Me.Label10.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(164, 374)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(92, 23)
        Me.Label10.TabIndex = 82
        Me.Label10.Text = "Progress Z"
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.White
        Me.Label9.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(162, 350)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(92, 23)
        Me.Label9.TabIndex = 81
        Me.Label9.Text = "End Z"
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.White
        Me.Label8.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(164, 323)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(92, 23)
        Me.Label8.TabIndex = 80
        Me.Label8.Text = "Start Z"
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Profpasses
        '
        Me.Profpasses.DecimalPlaces = 2
        Me.Profpasses.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.Profpasses.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.Profpasses.Location = New System.Drawing.Point(262, 377)
        Me.Profpasses.Minimum = New Decimal(New Integer() {1, 0, 0, 65536})
        Me.Profpasses.Name = "Profpasses"
        Me.Profpasses.Size = New System.Drawing.Size(64, 20)
        Me.Profpasses.TabIndex = 76
        Me.Profpasses.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Profpasses.Value = New Decimal(New Integer() {2, 0, 0, 0})
        '
        'depprof
        '
        Me.depprof.DecimalPlaces = 1
        Me.depprof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.depprof.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.depprof.Location = New System.Drawing.Point(262, 323)
        Me.depprof.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.depprof.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.depprof.Name = "depprof"
        Me.depprof.Size = New System.Drawing.Size(64, 20)
        Me.depprof.TabIndex = 75
        Me.depprof.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'finprof
        '
        Me.finprof.DecimalPlaces = 1
        Me.finprof.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!)
        Me.finprof.Increment = New Decimal(New Integer() {5, 0, 0, 65536})
        Me.finprof.Location = New System.Drawing.Point(262, 349)
        Me.finprof.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.finprof.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.finprof.Name = "finprof"
        Me.finprof.Size = New System.Drawing.Size(64, 20)
        Me.finprof.TabIndex = 74
        Me.finprof.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.finprof.Value = New Decimal(New Integer() {10, 0, 0, -2147483648})
        '
        'Diameter
        '
        Me.Diameter.DecimalPlaces = 2
        Me.Diameter.Location = New System.Drawing.Point(262, 297)
        Me.Diameter.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.Diameter.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.Diameter.Name = "Diameter"
        Me.Diameter.Size = New System.Drawing.Size(64, 20)
        Me.Diameter.TabIndex = 24
        Me.Diameter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Diameter.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(162, 295)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 23)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Diameter "
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CheckLenght
        '
        Me.CheckLenght.BackColor = System.Drawing.Color.White
        Me.CheckLenght.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckLenght.Location = New System.Drawing.Point(59, 29)
        Me.CheckLenght.Name = "CheckLenght"
        Me.CheckLenght.Size = New System.Drawing.Size(88, 20)
        Me.CheckLenght.TabIndex = 21
        Me.CheckLenght.Text = "Length"
        Me.CheckLenght.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckLenght.UseVisualStyleBackColor = False
        '
        'CheckAngle
        '
        Me.CheckAngle.BackColor = System.Drawing.Color.White
        Me.CheckAngle.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckAngle.Location = New System.Drawing.Point(213, 108)
        Me.CheckAngle.Name = "CheckAngle"
        Me.CheckAngle.Size = New System.Drawing.Size(101, 20)
        Me.CheckAngle.TabIndex = 20
        Me.CheckAngle.Text = "Angle (Deg)"
        Me.CheckAngle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.CheckAngle.UseVisualStyleBackColor = False
        '
        'posY1
        '
        Me.posY1.DecimalPlaces = 2
        Me.posY1.Location = New System.Drawing.Point(262, 256)
        Me.posY1.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.posY1.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.posY1.Name = "posY1"
        Me.posY1.Size = New System.Drawing.Size(64, 20)
        Me.posY1.TabIndex = 19
        Me.posY1.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(223, 256)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(33, 20)
        Me.Label3.TabIndex = 18
        Me.Label3.Text = "Y1"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'posX1
        '
        Me.posX1.DecimalPlaces = 2
        Me.posX1.Location = New System.Drawing.Point(262, 230)
        Me.posX1.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.posX1.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.posX1.Name = "posX1"
        Me.posX1.Size = New System.Drawing.Size(64, 20)
        Me.posX1.TabIndex = 17
        Me.posX1.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(223, 230)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(33, 20)
        Me.Label7.TabIndex = 16
        Me.Label7.Text = "X1"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'posY
        '
        Me.posY.DecimalPlaces = 2
        Me.posY.Location = New System.Drawing.Point(108, 256)
        Me.posY.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.posY.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.posY.Name = "posY"
        Me.posY.Size = New System.Drawing.Size(64, 20)
        Me.posY.TabIndex = 15
        Me.posY.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(70, 256)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Y"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'posX
        '
        Me.posX.DecimalPlaces = 2
        Me.posX.Location = New System.Drawing.Point(108, 230)
        Me.posX.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.posX.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.posX.Name = "posX"
        Me.posX.Size = New System.Drawing.Size(64, 20)
        Me.posX.TabIndex = 13
        Me.posX.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(70, 230)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "X"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Lenght
        '
        Me.Lenght.DecimalPlaces = 2
        Me.Lenght.Enabled = False
        Me.Lenght.Location = New System.Drawing.Point(153, 30)
        Me.Lenght.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.Lenght.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.Lenght.Name = "Lenght"
        Me.Lenght.Size = New System.Drawing.Size(53, 20)
        Me.Lenght.TabIndex = 9
        Me.Lenght.Value = New Decimal(New Integer() {100, 0, 0, 0})
        '
        'AngleFirst
        '
        Me.AngleFirst.DecimalPlaces = 2
        Me.AngleFirst.Enabled = False
        Me.AngleFirst.Location = New System.Drawing.Point(319, 109)
        Me.AngleFirst.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.AngleFirst.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.AngleFirst.Name = "AngleFirst"
        Me.AngleFirst.Size = New System.Drawing.Size(53, 20)
        Me.AngleFirst.TabIndex = 7
        Me.AngleFirst.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'Overview
        '
        Me.Overview.Image = CType(resources.GetObject("Overview.Image"), System.Drawing.Image)
        Me.Overview.Location = New System.Drawing.Point(1, 0)
        Me.Overview.Name = "Overview"
        Me.Overview.Size = New System.Drawing.Size(365, 365)
        Me.Overview.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.Overview.TabIndex = 1
        Me.Overview.TabStop = False
        '
        'TextBody
        '
        Me.TextBody.Location = New System.Drawing.Point(436, 30)
        Me.TextBody.Multiline = True
        Me.TextBody.Name = "TextBody"
        Me.TextBody.Size = New System.Drawing.Size(231, 280)
        Me.TextBody.TabIndex = 7
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(433, 13)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 6
        Me.Label4.Text = "List points :"
        '
        'BtnAddGcode
        '
        Me.BtnAddGcode.Location = New System.Drawing.Point(564, 366)
        Me.BtnAddGcode.Name = "BtnAddGcode"
        Me.BtnAddGcode.Size = New System.Drawing.Size(103, 23)
        Me.BtnAddGcode.TabIndex = 8
        Me.BtnAddGcode.Text = "Add G-Code"
        Me.BtnAddGcode.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(492, 316)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(175, 44)
        Me.Button2.TabIndex = 9
        Me.Button2.Text = "View points on Part View"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LbNbLines
        '
        Me.LbNbLines.Location = New System.Drawing.Point(561, 12)
        Me.LbNbLines.Name = "LbNbLines"
        Me.LbNbLines.Size = New System.Drawing.Size(103, 13)
        Me.LbNbLines.TabIndex = 10
        Me.LbNbLines.Text = "0 lignes"
        Me.LbNbLines.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'SlottedHole
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(669, 433)
        Me.Controls.Add(Me.LbNbLines)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.BtnAddGcode)
        Me.Controls.Add(Me.TextBody)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "SlottedHole"
        Me.Text = "Bolt Hole Pattern"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Profpasses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.depprof, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.finprof, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Diameter, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.posY1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.posX1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.posY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.posX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Lenght, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AngleFirst, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Overview, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TextBody As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents BtnAddGcode As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Overview As System.Windows.Forms.PictureBox
    Friend WithEvents AngleFirst As System.Windows.Forms.NumericUpDown
    Friend WithEvents Lenght As System.Windows.Forms.NumericUpDown
    Friend WithEvents posY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents posX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents posY1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents posX1 As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents CheckLenght As System.Windows.Forms.CheckBox
    Friend WithEvents CheckAngle As System.Windows.Forms.CheckBox
    Friend WithEvents Diameter As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Profpasses As System.Windows.Forms.NumericUpDown
    Friend WithEvents depprof As System.Windows.Forms.NumericUpDown
    Friend WithEvents finprof As System.Windows.Forms.NumericUpDown
    Friend WithEvents LbNbLines As System.Windows.Forms.Label
End Class
