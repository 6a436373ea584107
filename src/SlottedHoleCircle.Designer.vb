<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SlottedHoleCircle
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SlottedHoleCircle))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.BigRayon = New System.Windows.Forms.NumericUpDown()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Profpasses = New System.Windows.Forms.NumericUpDown()
        Me.depprof = New System.Windows.Forms.NumericUpDown()
        Me.finprof = New System.Windows.Forms.NumericUpDown()
        Me.DiameterWidth = New System.Windows.Forms.NumericUpDown()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.posY = New System.Windows.Forms.NumericUpDown()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.posX = New System.Windows.Forms.NumericUpDown()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.AngleEcart = New System.Windows.Forms.NumericUpDown()
        Me.AngleFirst = New System.Windows.Forms.NumericUpDown()
        Me.Overview = New System.Windows.Forms.PictureBox()
        Me.TextBody = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.BtnAddGcode = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LbNbLines = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.BigRayon, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Profpasses, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.depprof, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.finprof, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiameterWidth, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.posY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.posX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AngleEcart, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AngleFirst, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Overview, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.Label7)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.BigRayon)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label8)
        Me.Panel1.Controls.Add(Me.Profpasses)
        Me.Panel1.Controls.Add(Me.depprof)
        Me.Panel1.Controls.Add(Me.finprof)
        Me.Panel1.Controls.Add(Me.DiameterWidth)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.posY)
        Me.Panel1.Controls.Add(Me.Label6)
        Me.Panel1.Controls.Add(Me.posX)
        Me.Panel1.Controls.Add(Me.Label5)
        Me.Panel1.Controls.Add(Me.AngleEcart)
        Me.Panel1.Controls.Add(Me.AngleFirst)
        Me.Panel1.Controls.Add(Me.Overview)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(415, 409)
        Me.Panel1.TabIndex = 0
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.White
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(238, 207)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(90, 17)
        Me.Label7.TabIndex = 87
        Me.Label7.Text = "Angle (Deg)"
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(132, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(83, 17)
        Me.Label3.TabIndex = 86
        Me.Label3.Text = "Gap (Deg)"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'BigRayon
        '
        Me.BigRayon.DecimalPlaces = 2
        Me.BigRayon.Location = New System.Drawing.Point(31, 153)
        Me.BigRayon.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.BigRayon.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.BigRayon.Name = "BigRayon"
        Me.BigRayon.Size = New System.Drawing.Size(64, 20)
        Me.BigRayon.TabIndex = 85
        Me.BigRayon.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.BigRayon.Value = New Decimal(New Integer() {60, 0, 0, 0})
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(26, 129)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(70, 20)
        Me.Label1.TabIndex = 84
        Me.Label1.Text = "Radius"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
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
        'DiameterWidth
        '
        Me.DiameterWidth.DecimalPlaces = 2
        Me.DiameterWidth.Location = New System.Drawing.Point(17, 29)
        Me.DiameterWidth.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.DiameterWidth.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.DiameterWidth.Name = "DiameterWidth"
        Me.DiameterWidth.Size = New System.Drawing.Size(64, 20)
        Me.DiameterWidth.TabIndex = 24
        Me.DiameterWidth.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.DiameterWidth.Value = New Decimal(New Integer() {15, 0, 0, 0})
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(11, 8)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(70, 17)
        Me.Label2.TabIndex = 23
        Me.Label2.Text = "Width"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'posY
        '
        Me.posY.DecimalPlaces = 2
        Me.posY.Location = New System.Drawing.Point(86, 307)
        Me.posY.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.posY.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.posY.Name = "posY"
        Me.posY.Size = New System.Drawing.Size(64, 20)
        Me.posY.TabIndex = 0
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.White
        Me.Label6.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(48, 307)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(33, 20)
        Me.Label6.TabIndex = 14
        Me.Label6.Text = "Y"
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'posX
        '
        Me.posX.DecimalPlaces = 2
        Me.posX.Location = New System.Drawing.Point(86, 281)
        Me.posX.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.posX.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.posX.Name = "posX"
        Me.posX.Size = New System.Drawing.Size(64, 20)
        Me.posX.TabIndex = 0
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.White
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(48, 281)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(33, 20)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "X"
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'AngleEcart
        '
        Me.AngleEcart.DecimalPlaces = 2
        Me.AngleEcart.Location = New System.Drawing.Point(163, 149)
        Me.AngleEcart.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.AngleEcart.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.AngleEcart.Name = "AngleEcart"
        Me.AngleEcart.Size = New System.Drawing.Size(53, 20)
        Me.AngleEcart.TabIndex = 9
        Me.AngleEcart.Value = New Decimal(New Integer() {30, 0, 0, 0})
        '
        'AngleFirst
        '
        Me.AngleFirst.DecimalPlaces = 2
        Me.AngleFirst.Location = New System.Drawing.Point(257, 227)
        Me.AngleFirst.Maximum = New Decimal(New Integer() {360, 0, 0, 0})
        Me.AngleFirst.Minimum = New Decimal(New Integer() {360, 0, 0, -2147483648})
        Me.AngleFirst.Name = "AngleFirst"
        Me.AngleFirst.Size = New System.Drawing.Size(53, 20)
        Me.AngleFirst.TabIndex = 7
        Me.AngleFirst.Value = New Decimal(New Integer() {10, 0, 0, 0})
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
        'SlottedHoleCircle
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
        Me.Name = "SlottedHoleCircle"
        Me.Text = "Arc Slotted hole"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.BigRayon, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Profpasses, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.depprof, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.finprof, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiameterWidth, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.posY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.posX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AngleEcart, System.ComponentModel.ISupportInitialize).EndInit()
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
    Friend WithEvents AngleEcart As System.Windows.Forms.NumericUpDown
    Friend WithEvents posY As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents posX As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents DiameterWidth As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Profpasses As System.Windows.Forms.NumericUpDown
    Friend WithEvents depprof As System.Windows.Forms.NumericUpDown
    Friend WithEvents finprof As System.Windows.Forms.NumericUpDown
    Friend WithEvents LbNbLines As System.Windows.Forms.Label
    Friend WithEvents BigRayon As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label

End Class
