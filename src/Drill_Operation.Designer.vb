<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Drill_Operation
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
    'Elle peut être modifiée en utilisant le Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Drill_Operation))
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.depthZ = New System.Windows.Forms.NumericUpDown()
        Me.PeckZ = New System.Windows.Forms.NumericUpDown()
        Me.PlaneZ = New System.Windows.Forms.NumericUpDown()
        Me.InitialZ = New System.Windows.Forms.NumericUpDown()
        Me.CheckPeck = New System.Windows.Forms.CheckBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.LabelHeader = New System.Windows.Forms.Label()
        Me.BtnAddGcode = New System.Windows.Forms.Button()
        Me.TextHeader = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.TextBody = New System.Windows.Forms.TextBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.TextFooter = New System.Windows.Forms.TextBox()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.LabelNoPoint = New System.Windows.Forms.Label()
        Me.Panel1.SuspendLayout()
        CType(Me.depthZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PeckZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PlaneZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.InitialZ, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.Controls.Add(Me.depthZ)
        Me.Panel1.Controls.Add(Me.PeckZ)
        Me.Panel1.Controls.Add(Me.PlaneZ)
        Me.Panel1.Controls.Add(Me.InitialZ)
        Me.Panel1.Controls.Add(Me.CheckPeck)
        Me.Panel1.Controls.Add(Me.Label3)
        Me.Panel1.Controls.Add(Me.Label2)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Controls.Add(Me.PictureBox1)
        Me.Panel1.Location = New System.Drawing.Point(12, 12)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(400, 370)
        Me.Panel1.TabIndex = 0
        '
        'depthZ
        '
        Me.depthZ.DecimalPlaces = 2
        Me.depthZ.Location = New System.Drawing.Point(338, 281)
        Me.depthZ.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.depthZ.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.depthZ.Name = "depthZ"
        Me.depthZ.Size = New System.Drawing.Size(53, 20)
        Me.depthZ.TabIndex = 8
        Me.depthZ.Value = New Decimal(New Integer() {15, 0, 0, -2147418112})
        '
        'PeckZ
        '
        Me.PeckZ.DecimalPlaces = 2
        Me.PeckZ.Enabled = False
        Me.PeckZ.Location = New System.Drawing.Point(338, 237)
        Me.PeckZ.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.PeckZ.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.PeckZ.Name = "PeckZ"
        Me.PeckZ.Size = New System.Drawing.Size(53, 20)
        Me.PeckZ.TabIndex = 7
        Me.PeckZ.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'PlaneZ
        '
        Me.PlaneZ.DecimalPlaces = 2
        Me.PlaneZ.Location = New System.Drawing.Point(338, 199)
        Me.PlaneZ.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.PlaneZ.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.PlaneZ.Name = "PlaneZ"
        Me.PlaneZ.Size = New System.Drawing.Size(53, 20)
        Me.PlaneZ.TabIndex = 6
        Me.PlaneZ.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'InitialZ
        '
        Me.InitialZ.DecimalPlaces = 2
        Me.InitialZ.Location = New System.Drawing.Point(338, 165)
        Me.InitialZ.Maximum = New Decimal(New Integer() {200, 0, 0, 0})
        Me.InitialZ.Minimum = New Decimal(New Integer() {200, 0, 0, -2147483648})
        Me.InitialZ.Name = "InitialZ"
        Me.InitialZ.Size = New System.Drawing.Size(53, 20)
        Me.InitialZ.TabIndex = 5
        Me.InitialZ.Value = New Decimal(New Integer() {5, 0, 0, 0})
        '
        'CheckPeck
        '
        Me.CheckPeck.BackColor = System.Drawing.Color.White
        Me.CheckPeck.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CheckPeck.Location = New System.Drawing.Point(202, 234)
        Me.CheckPeck.Name = "CheckPeck"
        Me.CheckPeck.Size = New System.Drawing.Size(128, 24)
        Me.CheckPeck.TabIndex = 4
        Me.CheckPeck.Text = "Peck increment"
        Me.CheckPeck.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.CheckPeck.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.White
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(202, 281)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(128, 23)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Depth"
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.White
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(202, 196)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(128, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Fedd plane"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(202, 163)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Initial rapid Z"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'PictureBox1
        '
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(0, 0)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(375, 367)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'LabelHeader
        '
        Me.LabelHeader.AutoSize = True
        Me.LabelHeader.Location = New System.Drawing.Point(418, 25)
        Me.LabelHeader.Name = "LabelHeader"
        Me.LabelHeader.Size = New System.Drawing.Size(48, 13)
        Me.LabelHeader.TabIndex = 1
        Me.LabelHeader.Text = "Header :"
        '
        'BtnAddGcode
        '
        Me.BtnAddGcode.Location = New System.Drawing.Point(552, 389)
        Me.BtnAddGcode.Name = "BtnAddGcode"
        Me.BtnAddGcode.Size = New System.Drawing.Size(103, 23)
        Me.BtnAddGcode.TabIndex = 2
        Me.BtnAddGcode.Text = "Add G-Code"
        Me.BtnAddGcode.UseVisualStyleBackColor = True
        '
        'TextHeader
        '
        Me.TextHeader.Location = New System.Drawing.Point(421, 41)
        Me.TextHeader.Multiline = True
        Me.TextHeader.Name = "TextHeader"
        Me.TextHeader.Size = New System.Drawing.Size(234, 62)
        Me.TextHeader.TabIndex = 3
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(418, 106)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "List points :"
        '
        'TextBody
        '
        Me.TextBody.Location = New System.Drawing.Point(421, 123)
        Me.TextBody.Multiline = True
        Me.TextBody.Name = "TextBody"
        Me.TextBody.Size = New System.Drawing.Size(234, 164)
        Me.TextBody.TabIndex = 5
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(418, 336)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(43, 13)
        Me.Label5.TabIndex = 6
        Me.Label5.Text = "Footer :"
        '
        'TextFooter
        '
        Me.TextFooter.Location = New System.Drawing.Point(418, 352)
        Me.TextFooter.Multiline = True
        Me.TextFooter.Name = "TextFooter"
        Me.TextFooter.Size = New System.Drawing.Size(234, 31)
        Me.TextFooter.TabIndex = 7
        Me.TextFooter.Text = "G80;"
        '
        'Button2
        '
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button2.Location = New System.Drawing.Point(480, 292)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(175, 44)
        Me.Button2.TabIndex = 8
        Me.Button2.Text = "Select points on Part View"
        Me.Button2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button2.UseVisualStyleBackColor = True
        '
        'LabelNoPoint
        '
        Me.LabelNoPoint.AutoSize = True
        Me.LabelNoPoint.Location = New System.Drawing.Point(12, 389)
        Me.LabelNoPoint.Name = "LabelNoPoint"
        Me.LabelNoPoint.Size = New System.Drawing.Size(58, 13)
        Me.LabelNoPoint.TabIndex = 9
        Me.LabelNoPoint.Text = "No points !"
        Me.LabelNoPoint.Visible = False
        '
        'Drill_Operation
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 418)
        Me.Controls.Add(Me.LabelNoPoint)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.TextFooter)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.TextBody)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.TextHeader)
        Me.Controls.Add(Me.BtnAddGcode)
        Me.Controls.Add(Me.LabelHeader)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Drill_Operation"
        Me.Text = "Drill Operation"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.depthZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PeckZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PlaneZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.InitialZ, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents CheckPeck As System.Windows.Forms.CheckBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents depthZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents PeckZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents PlaneZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents InitialZ As System.Windows.Forms.NumericUpDown
    Friend WithEvents LabelHeader As System.Windows.Forms.Label
    Friend WithEvents BtnAddGcode As System.Windows.Forms.Button
    Friend WithEvents TextHeader As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents TextBody As System.Windows.Forms.TextBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents TextFooter As System.Windows.Forms.TextBox
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents LabelNoPoint As System.Windows.Forms.Label
End Class
