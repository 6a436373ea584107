<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class PartView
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(PartView))
        Me.ecran = New System.Windows.Forms.PictureBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.largX = New System.Windows.Forms.NumericUpDown()
        Me.largY = New System.Windows.Forms.NumericUpDown()
        Me.p_origine = New System.Windows.Forms.PictureBox()
        Me.BtnValid = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.TextProg = New System.Windows.Forms.TextBox()
        Me.LabelXY = New System.Windows.Forms.Label()
        Me.LabelNoCode = New System.Windows.Forms.Label()
        CType(Me.ecran, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.largX, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.largY, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.p_origine, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ecran
        '
        Me.ecran.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ecran.BackColor = System.Drawing.Color.LightYellow
        Me.ecran.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ecran.Cursor = System.Windows.Forms.Cursors.Cross
        Me.ecran.Location = New System.Drawing.Point(12, 12)
        Me.ecran.Name = "ecran"
        Me.ecran.Size = New System.Drawing.Size(482, 404)
        Me.ecran.TabIndex = 0
        Me.ecran.TabStop = False
        '
        'Label1
        '
        Me.Label1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label1.Location = New System.Drawing.Point(12, 422)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(62, 23)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Width :"
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.Location = New System.Drawing.Point(154, 422)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(57, 23)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Height :"
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'largX
        '
        Me.largX.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.largX.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.largX.Location = New System.Drawing.Point(80, 425)
        Me.largX.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.largX.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147483648})
        Me.largX.Name = "largX"
        Me.largX.Size = New System.Drawing.Size(68, 20)
        Me.largX.TabIndex = 6
        Me.largX.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'largY
        '
        Me.largY.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.largY.Increment = New Decimal(New Integer() {10, 0, 0, 0})
        Me.largY.Location = New System.Drawing.Point(217, 425)
        Me.largY.Maximum = New Decimal(New Integer() {5000, 0, 0, 0})
        Me.largY.Minimum = New Decimal(New Integer() {5000, 0, 0, -2147483648})
        Me.largY.Name = "largY"
        Me.largY.Size = New System.Drawing.Size(68, 20)
        Me.largY.TabIndex = 7
        Me.largY.Value = New Decimal(New Integer() {150, 0, 0, 0})
        '
        'p_origine
        '
        Me.p_origine.Image = CType(resources.GetObject("p_origine.Image"), System.Drawing.Image)
        Me.p_origine.Location = New System.Drawing.Point(529, 422)
        Me.p_origine.Name = "p_origine"
        Me.p_origine.Size = New System.Drawing.Size(30, 30)
        Me.p_origine.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.p_origine.TabIndex = 8
        Me.p_origine.TabStop = False
        Me.p_origine.Visible = False
        '
        'BtnValid
        '
        Me.BtnValid.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.BtnValid.Location = New System.Drawing.Point(706, 422)
        Me.BtnValid.Name = "BtnValid"
        Me.BtnValid.Size = New System.Drawing.Size(85, 23)
        Me.BtnValid.TabIndex = 9
        Me.BtnValid.Text = "Valid"
        Me.BtnValid.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 250
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(647, 426)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(53, 20)
        Me.TextBox1.TabIndex = 10
        '
        'TextProg
        '
        Me.TextProg.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TextProg.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextProg.Location = New System.Drawing.Point(500, 12)
        Me.TextProg.Multiline = True
        Me.TextProg.Name = "TextProg"
        Me.TextProg.Size = New System.Drawing.Size(291, 404)
        Me.TextProg.TabIndex = 11
        '
        'LabelXY
        '
        Me.LabelXY.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelXY.Font = New System.Drawing.Font("Arial Narrow", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelXY.Location = New System.Drawing.Point(342, 422)
        Me.LabelXY.Name = "LabelXY"
        Me.LabelXY.Size = New System.Drawing.Size(152, 20)
        Me.LabelXY.TabIndex = 12
        Me.LabelXY.Text = "X Y"
        Me.LabelXY.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'LabelNoCode
        '
        Me.LabelNoCode.AutoSize = True
        Me.LabelNoCode.Location = New System.Drawing.Point(565, 429)
        Me.LabelNoCode.Name = "LabelNoCode"
        Me.LabelNoCode.Size = New System.Drawing.Size(54, 13)
        Me.LabelNoCode.TabIndex = 13
        Me.LabelNoCode.Text = "No code !"
        Me.LabelNoCode.Visible = False
        '
        'PartView
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(803, 455)
        Me.Controls.Add(Me.LabelNoCode)
        Me.Controls.Add(Me.LabelXY)
        Me.Controls.Add(Me.TextProg)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.BtnValid)
        Me.Controls.Add(Me.p_origine)
        Me.Controls.Add(Me.largY)
        Me.Controls.Add(Me.largX)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.ecran)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "PartView"
        Me.Text = "Part View"
        CType(Me.ecran, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.largX, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.largY, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.p_origine, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ecran As System.Windows.Forms.PictureBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents largX As System.Windows.Forms.NumericUpDown
    Friend WithEvents largY As System.Windows.Forms.NumericUpDown
    Friend WithEvents p_origine As System.Windows.Forms.PictureBox
    Friend WithEvents BtnValid As System.Windows.Forms.Button
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents TextProg As System.Windows.Forms.TextBox
    Friend WithEvents LabelXY As System.Windows.Forms.Label
    Friend WithEvents LabelNoCode As System.Windows.Forms.Label
End Class
