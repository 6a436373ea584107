<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Terminal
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Terminal))
        Me.groupBox1 = New System.Windows.Forms.GroupBox
        Me.chkRTS = New System.Windows.Forms.CheckBox
        Me.chkCD = New System.Windows.Forms.CheckBox
        Me.chkDSR = New System.Windows.Forms.CheckBox
        Me.chkCTS = New System.Windows.Forms.CheckBox
        Me.chkDTR = New System.Windows.Forms.CheckBox
        Me.gbPortSettings = New System.Windows.Forms.GroupBox
        Me.cmbPortName = New System.Windows.Forms.ComboBox
        Me.cmbBaudRate = New System.Windows.Forms.ComboBox
        Me.cmbStopBits = New System.Windows.Forms.ComboBox
        Me.cmbParity = New System.Windows.Forms.ComboBox
        Me.cmbDataBits = New System.Windows.Forms.ComboBox
        Me.lblComPort = New System.Windows.Forms.Label
        Me.lblStopBits = New System.Windows.Forms.Label
        Me.lblBaudRate = New System.Windows.Forms.Label
        Me.lblDataBits = New System.Windows.Forms.Label
        Me.label1 = New System.Windows.Forms.Label
        Me.btnOpenPort = New System.Windows.Forms.Button
        Me.gbMode = New System.Windows.Forms.GroupBox
        Me.rbFil = New System.Windows.Forms.RadioButton
        Me.rbText = New System.Windows.Forms.RadioButton
        Me.rbHex = New System.Windows.Forms.RadioButton
        Me.btnSend = New System.Windows.Forms.Button
        Me.lblSend = New System.Windows.Forms.Label
        Me.txtSendData = New System.Windows.Forms.TextBox
        Me.rtfTerminal = New System.Windows.Forms.RichTextBox
        Me.BtnReceive = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label2 = New System.Windows.Forms.Label
        Me.ComfigMachines = New System.Windows.Forms.ComboBox
        Me.BtnSaveConfig = New System.Windows.Forms.Button
        Me.groupBox1.SuspendLayout()
        Me.gbPortSettings.SuspendLayout()
        Me.gbMode.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'groupBox1
        '
        Me.groupBox1.Controls.Add(Me.chkRTS)
        Me.groupBox1.Controls.Add(Me.chkCD)
        Me.groupBox1.Controls.Add(Me.chkDSR)
        Me.groupBox1.Controls.Add(Me.chkCTS)
        Me.groupBox1.Controls.Add(Me.chkDTR)
        Me.groupBox1.Location = New System.Drawing.Point(6, 92)
        Me.groupBox1.Name = "groupBox1"
        Me.groupBox1.Size = New System.Drawing.Size(275, 48)
        Me.groupBox1.TabIndex = 19
        Me.groupBox1.TabStop = False
        Me.groupBox1.Text = "&Line Signals"
        '
        'chkRTS
        '
        Me.chkRTS.AutoSize = True
        Me.chkRTS.Location = New System.Drawing.Point(65, 20)
        Me.chkRTS.Name = "chkRTS"
        Me.chkRTS.Size = New System.Drawing.Size(48, 17)
        Me.chkRTS.TabIndex = 1
        Me.chkRTS.Text = "RTS"
        Me.chkRTS.UseVisualStyleBackColor = True
        '
        'chkCD
        '
        Me.chkCD.AutoSize = True
        Me.chkCD.Enabled = False
        Me.chkCD.Location = New System.Drawing.Point(226, 20)
        Me.chkCD.Name = "chkCD"
        Me.chkCD.Size = New System.Drawing.Size(41, 17)
        Me.chkCD.TabIndex = 4
        Me.chkCD.Text = "CD"
        Me.chkCD.UseVisualStyleBackColor = True
        '
        'chkDSR
        '
        Me.chkDSR.AutoSize = True
        Me.chkDSR.Enabled = False
        Me.chkDSR.Location = New System.Drawing.Point(172, 20)
        Me.chkDSR.Name = "chkDSR"
        Me.chkDSR.Size = New System.Drawing.Size(49, 17)
        Me.chkDSR.TabIndex = 3
        Me.chkDSR.Text = "DSR"
        Me.chkDSR.UseVisualStyleBackColor = True
        '
        'chkCTS
        '
        Me.chkCTS.AutoSize = True
        Me.chkCTS.Enabled = False
        Me.chkCTS.Location = New System.Drawing.Point(119, 20)
        Me.chkCTS.Name = "chkCTS"
        Me.chkCTS.Size = New System.Drawing.Size(47, 17)
        Me.chkCTS.TabIndex = 2
        Me.chkCTS.Text = "CTS"
        Me.chkCTS.UseVisualStyleBackColor = True
        '
        'chkDTR
        '
        Me.chkDTR.AutoSize = True
        Me.chkDTR.Location = New System.Drawing.Point(10, 20)
        Me.chkDTR.Name = "chkDTR"
        Me.chkDTR.Size = New System.Drawing.Size(49, 17)
        Me.chkDTR.TabIndex = 0
        Me.chkDTR.Text = "DTR"
        Me.chkDTR.UseVisualStyleBackColor = True
        '
        'gbPortSettings
        '
        Me.gbPortSettings.Controls.Add(Me.cmbPortName)
        Me.gbPortSettings.Controls.Add(Me.cmbBaudRate)
        Me.gbPortSettings.Controls.Add(Me.cmbStopBits)
        Me.gbPortSettings.Controls.Add(Me.cmbParity)
        Me.gbPortSettings.Controls.Add(Me.cmbDataBits)
        Me.gbPortSettings.Controls.Add(Me.lblComPort)
        Me.gbPortSettings.Controls.Add(Me.lblStopBits)
        Me.gbPortSettings.Controls.Add(Me.lblBaudRate)
        Me.gbPortSettings.Controls.Add(Me.lblDataBits)
        Me.gbPortSettings.Controls.Add(Me.label1)
        Me.gbPortSettings.Location = New System.Drawing.Point(6, 21)
        Me.gbPortSettings.Name = "gbPortSettings"
        Me.gbPortSettings.Size = New System.Drawing.Size(370, 64)
        Me.gbPortSettings.TabIndex = 16
        Me.gbPortSettings.TabStop = False
        Me.gbPortSettings.Text = "COM Serial Port Settings"
        '
        'cmbPortName
        '
        Me.cmbPortName.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbPortName.FormattingEnabled = True
        Me.cmbPortName.Items.AddRange(New Object() {"COM1", "COM2", "COM3", "COM4", "COM5", "COM6"})
        Me.cmbPortName.Location = New System.Drawing.Point(13, 35)
        Me.cmbPortName.Name = "cmbPortName"
        Me.cmbPortName.Size = New System.Drawing.Size(67, 21)
        Me.cmbPortName.TabIndex = 1
        '
        'cmbBaudRate
        '
        Me.cmbBaudRate.FormattingEnabled = True
        Me.cmbBaudRate.Items.AddRange(New Object() {"300", "600", "1200", "2400", "4800", "9600", "14400", "28800", "36000", "115200"})
        Me.cmbBaudRate.Location = New System.Drawing.Point(86, 35)
        Me.cmbBaudRate.Name = "cmbBaudRate"
        Me.cmbBaudRate.Size = New System.Drawing.Size(69, 21)
        Me.cmbBaudRate.TabIndex = 3
        '
        'cmbStopBits
        '
        Me.cmbStopBits.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbStopBits.FormattingEnabled = True
        Me.cmbStopBits.Items.AddRange(New Object() {"1", "2", "3"})
        Me.cmbStopBits.Location = New System.Drawing.Point(293, 35)
        Me.cmbStopBits.Name = "cmbStopBits"
        Me.cmbStopBits.Size = New System.Drawing.Size(65, 21)
        Me.cmbStopBits.TabIndex = 9
        '
        'cmbParity
        '
        Me.cmbParity.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbParity.FormattingEnabled = True
        Me.cmbParity.Items.AddRange(New Object() {"None", "Even", "Odd"})
        Me.cmbParity.Location = New System.Drawing.Point(161, 35)
        Me.cmbParity.Name = "cmbParity"
        Me.cmbParity.Size = New System.Drawing.Size(60, 21)
        Me.cmbParity.TabIndex = 5
        '
        'cmbDataBits
        '
        Me.cmbDataBits.FormattingEnabled = True
        Me.cmbDataBits.Items.AddRange(New Object() {"7", "8", "9"})
        Me.cmbDataBits.Location = New System.Drawing.Point(227, 35)
        Me.cmbDataBits.Name = "cmbDataBits"
        Me.cmbDataBits.Size = New System.Drawing.Size(60, 21)
        Me.cmbDataBits.TabIndex = 7
        '
        'lblComPort
        '
        Me.lblComPort.AutoSize = True
        Me.lblComPort.Location = New System.Drawing.Point(12, 19)
        Me.lblComPort.Name = "lblComPort"
        Me.lblComPort.Size = New System.Drawing.Size(56, 13)
        Me.lblComPort.TabIndex = 0
        Me.lblComPort.Text = "COM Port:"
        '
        'lblStopBits
        '
        Me.lblStopBits.AutoSize = True
        Me.lblStopBits.Location = New System.Drawing.Point(295, 19)
        Me.lblStopBits.Name = "lblStopBits"
        Me.lblStopBits.Size = New System.Drawing.Size(52, 13)
        Me.lblStopBits.TabIndex = 8
        Me.lblStopBits.Text = "Stop Bits:"
        '
        'lblBaudRate
        '
        Me.lblBaudRate.AutoSize = True
        Me.lblBaudRate.Location = New System.Drawing.Point(85, 19)
        Me.lblBaudRate.Name = "lblBaudRate"
        Me.lblBaudRate.Size = New System.Drawing.Size(61, 13)
        Me.lblBaudRate.TabIndex = 2
        Me.lblBaudRate.Text = "Baud Rate:"
        '
        'lblDataBits
        '
        Me.lblDataBits.AutoSize = True
        Me.lblDataBits.Location = New System.Drawing.Point(229, 19)
        Me.lblDataBits.Name = "lblDataBits"
        Me.lblDataBits.Size = New System.Drawing.Size(53, 13)
        Me.lblDataBits.TabIndex = 6
        Me.lblDataBits.Text = "Data Bits:"
        '
        'label1
        '
        Me.label1.AutoSize = True
        Me.label1.Location = New System.Drawing.Point(163, 19)
        Me.label1.Name = "label1"
        Me.label1.Size = New System.Drawing.Size(36, 13)
        Me.label1.TabIndex = 4
        Me.label1.Text = "Parity:"
        '
        'btnOpenPort
        '
        Me.btnOpenPort.Location = New System.Drawing.Point(396, 120)
        Me.btnOpenPort.Name = "btnOpenPort"
        Me.btnOpenPort.Size = New System.Drawing.Size(75, 23)
        Me.btnOpenPort.TabIndex = 18
        Me.btnOpenPort.Text = "Test Port"
        '
        'gbMode
        '
        Me.gbMode.Controls.Add(Me.rbFil)
        Me.gbMode.Controls.Add(Me.rbText)
        Me.gbMode.Controls.Add(Me.rbHex)
        Me.gbMode.Location = New System.Drawing.Point(382, 20)
        Me.gbMode.Name = "gbMode"
        Me.gbMode.Size = New System.Drawing.Size(89, 94)
        Me.gbMode.TabIndex = 17
        Me.gbMode.TabStop = False
        Me.gbMode.Text = "Data &Mode"
        '
        'rbFil
        '
        Me.rbFil.AutoSize = True
        Me.rbFil.Location = New System.Drawing.Point(12, 60)
        Me.rbFil.Name = "rbFil"
        Me.rbFil.Size = New System.Drawing.Size(41, 17)
        Me.rbFil.TabIndex = 2
        Me.rbFil.Text = "File"
        '
        'rbText
        '
        Me.rbText.AutoSize = True
        Me.rbText.Checked = True
        Me.rbText.Location = New System.Drawing.Point(12, 19)
        Me.rbText.Name = "rbText"
        Me.rbText.Size = New System.Drawing.Size(46, 17)
        Me.rbText.TabIndex = 0
        Me.rbText.TabStop = True
        Me.rbText.Text = "Text"
        '
        'rbHex
        '
        Me.rbHex.AutoSize = True
        Me.rbHex.Location = New System.Drawing.Point(12, 39)
        Me.rbHex.Name = "rbHex"
        Me.rbHex.Size = New System.Drawing.Size(44, 17)
        Me.rbHex.TabIndex = 1
        Me.rbHex.Text = "Hex"
        '
        'btnSend
        '
        Me.btnSend.Location = New System.Drawing.Point(521, 229)
        Me.btnSend.Name = "btnSend"
        Me.btnSend.Size = New System.Drawing.Size(125, 23)
        Me.btnSend.TabIndex = 15
        Me.btnSend.Text = "Send"
        '
        'lblSend
        '
        Me.lblSend.AutoSize = True
        Me.lblSend.Location = New System.Drawing.Point(12, 9)
        Me.lblSend.Name = "lblSend"
        Me.lblSend.Size = New System.Drawing.Size(61, 13)
        Me.lblSend.TabIndex = 13
        Me.lblSend.Text = "Send &Data:"
        '
        'txtSendData
        '
        Me.txtSendData.Location = New System.Drawing.Point(12, 25)
        Me.txtSendData.Multiline = True
        Me.txtSendData.Name = "txtSendData"
        Me.txtSendData.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtSendData.Size = New System.Drawing.Size(314, 178)
        Me.txtSendData.TabIndex = 14
        '
        'rtfTerminal
        '
        Me.rtfTerminal.BackColor = System.Drawing.Color.Black
        Me.rtfTerminal.ForeColor = System.Drawing.Color.White
        Me.rtfTerminal.Location = New System.Drawing.Point(332, 25)
        Me.rtfTerminal.Name = "rtfTerminal"
        Me.rtfTerminal.Size = New System.Drawing.Size(314, 178)
        Me.rtfTerminal.TabIndex = 12
        Me.rtfTerminal.Text = ""
        '
        'BtnReceive
        '
        Me.BtnReceive.Location = New System.Drawing.Point(521, 259)
        Me.BtnReceive.Name = "BtnReceive"
        Me.BtnReceive.Size = New System.Drawing.Size(123, 23)
        Me.BtnReceive.TabIndex = 24
        Me.BtnReceive.Text = "Receive"
        Me.BtnReceive.Visible = False
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.gbPortSettings)
        Me.GroupBox2.Controls.Add(Me.gbMode)
        Me.GroupBox2.Controls.Add(Me.btnOpenPort)
        Me.GroupBox2.Controls.Add(Me.groupBox1)
        Me.GroupBox2.Location = New System.Drawing.Point(15, 232)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(487, 149)
        Me.GroupBox2.TabIndex = 25
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Parameters"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(15, 214)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 13)
        Me.Label2.TabIndex = 26
        Me.Label2.Text = "Configuration :"
        '
        'ComfigMachines
        '
        Me.ComfigMachines.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComfigMachines.FormattingEnabled = True
        Me.ComfigMachines.Location = New System.Drawing.Point(96, 210)
        Me.ComfigMachines.Name = "ComfigMachines"
        Me.ComfigMachines.Size = New System.Drawing.Size(230, 21)
        Me.ComfigMachines.TabIndex = 27
        '
        'BtnSaveConfig
        '
        Me.BtnSaveConfig.Location = New System.Drawing.Point(521, 354)
        Me.BtnSaveConfig.Name = "BtnSaveConfig"
        Me.BtnSaveConfig.Size = New System.Drawing.Size(123, 23)
        Me.BtnSaveConfig.TabIndex = 28
        Me.BtnSaveConfig.Text = "Save to ..."
        Me.BtnSaveConfig.UseVisualStyleBackColor = True
        '
        'Terminal
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(656, 389)
        Me.Controls.Add(Me.BtnSaveConfig)
        Me.Controls.Add(Me.ComfigMachines)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.BtnReceive)
        Me.Controls.Add(Me.btnSend)
        Me.Controls.Add(Me.lblSend)
        Me.Controls.Add(Me.txtSendData)
        Me.Controls.Add(Me.rtfTerminal)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "Terminal"
        Me.Text = "Transfert to CNC ""Beta"""
        Me.groupBox1.ResumeLayout(False)
        Me.groupBox1.PerformLayout()
        Me.gbPortSettings.ResumeLayout(False)
        Me.gbPortSettings.PerformLayout()
        Me.gbMode.ResumeLayout(False)
        Me.gbMode.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents groupBox1 As System.Windows.Forms.GroupBox
    Private WithEvents chkRTS As System.Windows.Forms.CheckBox
    Private WithEvents chkCD As System.Windows.Forms.CheckBox
    Private WithEvents chkDSR As System.Windows.Forms.CheckBox
    Private WithEvents chkCTS As System.Windows.Forms.CheckBox
    Private WithEvents chkDTR As System.Windows.Forms.CheckBox
    Private WithEvents gbPortSettings As System.Windows.Forms.GroupBox
    Private WithEvents cmbPortName As System.Windows.Forms.ComboBox
    Private WithEvents cmbBaudRate As System.Windows.Forms.ComboBox
    Private WithEvents cmbStopBits As System.Windows.Forms.ComboBox
    Private WithEvents cmbParity As System.Windows.Forms.ComboBox
    Private WithEvents cmbDataBits As System.Windows.Forms.ComboBox
    Private WithEvents lblComPort As System.Windows.Forms.Label
    Private WithEvents lblStopBits As System.Windows.Forms.Label
    Private WithEvents lblBaudRate As System.Windows.Forms.Label
    Private WithEvents lblDataBits As System.Windows.Forms.Label
    Private WithEvents label1 As System.Windows.Forms.Label
    Private WithEvents btnOpenPort As System.Windows.Forms.Button
    Private WithEvents gbMode As System.Windows.Forms.GroupBox
    Private WithEvents rbText As System.Windows.Forms.RadioButton
    Private WithEvents rbHex As System.Windows.Forms.RadioButton
    Private WithEvents btnSend As System.Windows.Forms.Button
    Private WithEvents lblSend As System.Windows.Forms.Label
    Private WithEvents rtfTerminal As System.Windows.Forms.RichTextBox
    Private WithEvents BtnReceive As System.Windows.Forms.Button
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ComfigMachines As System.Windows.Forms.ComboBox
    Private WithEvents rbFil As System.Windows.Forms.RadioButton
    Friend WithEvents txtSendData As System.Windows.Forms.TextBox
    Friend WithEvents BtnSaveConfig As System.Windows.Forms.Button

End Class
