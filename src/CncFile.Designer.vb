<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CncFile
    Inherits System.Windows.Forms.Form

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form. 
    'Ne la modifiez pas à l'aide de l'éditeur de code.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CncFile))
        Me.PanelTools = New System.Windows.Forms.Panel()
        Me.ComboTypeMachine = New System.Windows.Forms.ComboBox()
        Me.PanelTool = New System.Windows.Forms.Panel()
        Me.PluginCuttingToolsManager = New System.Windows.Forms.PictureBox()
        Me.PanelToolMove = New System.Windows.Forms.Panel()
        Me.MoveHaut = New System.Windows.Forms.PictureBox()
        Me.MoveBas = New System.Windows.Forms.PictureBox()
        Me.ReceptTool = New System.Windows.Forms.Panel()
        Me.BtnToolEdit = New System.Windows.Forms.Button()
        Me.ComboListe = New System.Windows.Forms.ComboBox()
        Me.listeVC = New System.Windows.Forms.ComboBox()
        Me.ComboLangage = New System.Windows.Forms.ComboBox()
        Me.progaffich = New System.Windows.Forms.RichTextBox()
        Me.Label0Langage = New System.Windows.Forms.Label()
        Me.Label1Materiaux = New System.Windows.Forms.Label()
        Me.Label2Info = New System.Windows.Forms.Label()
        Me.CollapseMoins = New System.Windows.Forms.PictureBox()
        Me.CollapsePLus = New System.Windows.Forms.PictureBox()
        Me.Label3ToolList = New System.Windows.Forms.Label()
        Me.ControlInstall = New System.Windows.Forms.Timer(Me.components)
        Me.TimerMove = New System.Windows.Forms.Timer(Me.components)
        Me.RichTextBoxPrepare = New System.Windows.Forms.RichTextBox()
        Me.LabelLaunchOnSimulCNC = New System.Windows.Forms.Label()
        Me.LabelFileTransfert = New System.Windows.Forms.Label()
        Me.ContextMenuEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.TargetXYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TimerAfficheInfos = New System.Windows.Forms.Timer(Me.components)
        Me.LabelWhite = New System.Windows.Forms.Label()
        Me.SurComment1 = New CNC_PAD.SurComment()
        Me.LinesCounter1 = New CNC_PAD.LinesCounter()
        Me.ColorG0 = New System.Windows.Forms.Label()
        Me.PanelTools.SuspendLayout()
        Me.PanelTool.SuspendLayout()
        CType(Me.PluginCuttingToolsManager, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.PanelToolMove.SuspendLayout()
        CType(Me.MoveHaut, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MoveBas, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CollapseMoins, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.CollapsePLus, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuEdit.SuspendLayout()
        Me.SuspendLayout()
        '
        'PanelTools
        '
        Me.PanelTools.BackgroundImage = CType(resources.GetObject("PanelTools.BackgroundImage"), System.Drawing.Image)
        Me.PanelTools.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PanelTools.Controls.Add(Me.ComboTypeMachine)
        Me.PanelTools.Controls.Add(Me.PanelTool)
        Me.PanelTools.Controls.Add(Me.listeVC)
        Me.PanelTools.Controls.Add(Me.ComboLangage)
        Me.PanelTools.Location = New System.Drawing.Point(503, 12)
        Me.PanelTools.Name = "PanelTools"
        Me.PanelTools.Size = New System.Drawing.Size(161, 516)
        Me.PanelTools.TabIndex = 1
        '
        'ComboTypeMachine
        '
        Me.ComboTypeMachine.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboTypeMachine.FormattingEnabled = True
        Me.ComboTypeMachine.Items.AddRange(New Object() {"MILLING", "TURNING"})
        Me.ComboTypeMachine.Location = New System.Drawing.Point(3, 30)
        Me.ComboTypeMachine.Name = "ComboTypeMachine"
        Me.ComboTypeMachine.Size = New System.Drawing.Size(121, 21)
        Me.ComboTypeMachine.TabIndex = 4
        '
        'PanelTool
        '
        Me.PanelTool.Controls.Add(Me.PluginCuttingToolsManager)
        Me.PanelTool.Controls.Add(Me.PanelToolMove)
        Me.PanelTool.Controls.Add(Me.BtnToolEdit)
        Me.PanelTool.Controls.Add(Me.ComboListe)
        Me.PanelTool.Location = New System.Drawing.Point(19, 266)
        Me.PanelTool.Name = "PanelTool"
        Me.PanelTool.Size = New System.Drawing.Size(121, 232)
        Me.PanelTool.TabIndex = 3
        '
        'PluginCuttingToolsManager
        '
        Me.PluginCuttingToolsManager.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.PluginCuttingToolsManager.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PluginCuttingToolsManager.Image = CType(resources.GetObject("PluginCuttingToolsManager.Image"), System.Drawing.Image)
        Me.PluginCuttingToolsManager.Location = New System.Drawing.Point(7, 33)
        Me.PluginCuttingToolsManager.Name = "PluginCuttingToolsManager"
        Me.PluginCuttingToolsManager.Size = New System.Drawing.Size(102, 102)
        Me.PluginCuttingToolsManager.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PluginCuttingToolsManager.TabIndex = 7
        Me.PluginCuttingToolsManager.TabStop = False
        '
        'PanelToolMove
        '
        Me.PanelToolMove.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.PanelToolMove.Controls.Add(Me.MoveHaut)
        Me.PanelToolMove.Controls.Add(Me.MoveBas)
        Me.PanelToolMove.Controls.Add(Me.ReceptTool)
        Me.PanelToolMove.Location = New System.Drawing.Point(7, 141)
        Me.PanelToolMove.Name = "PanelToolMove"
        Me.PanelToolMove.Size = New System.Drawing.Size(102, 84)
        Me.PanelToolMove.TabIndex = 10
        '
        'MoveHaut
        '
        Me.MoveHaut.BackColor = System.Drawing.Color.White
        Me.MoveHaut.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MoveHaut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MoveHaut.Image = CType(resources.GetObject("MoveHaut.Image"), System.Drawing.Image)
        Me.MoveHaut.Location = New System.Drawing.Point(29, 54)
        Me.MoveHaut.Name = "MoveHaut"
        Me.MoveHaut.Size = New System.Drawing.Size(22, 22)
        Me.MoveHaut.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.MoveHaut.TabIndex = 11
        Me.MoveHaut.TabStop = False
        Me.MoveHaut.Visible = False
        '
        'MoveBas
        '
        Me.MoveBas.BackColor = System.Drawing.Color.White
        Me.MoveBas.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MoveBas.Cursor = System.Windows.Forms.Cursors.Hand
        Me.MoveBas.Image = CType(resources.GetObject("MoveBas.Image"), System.Drawing.Image)
        Me.MoveBas.Location = New System.Drawing.Point(57, 54)
        Me.MoveBas.Name = "MoveBas"
        Me.MoveBas.Size = New System.Drawing.Size(22, 22)
        Me.MoveBas.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.MoveBas.TabIndex = 10
        Me.MoveBas.TabStop = False
        Me.MoveBas.Visible = False
        '
        'ReceptTool
        '
        Me.ReceptTool.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer))
        Me.ReceptTool.Location = New System.Drawing.Point(3, 3)
        Me.ReceptTool.Name = "ReceptTool"
        Me.ReceptTool.Size = New System.Drawing.Size(96, 45)
        Me.ReceptTool.TabIndex = 9
        '
        'BtnToolEdit
        '
        Me.BtnToolEdit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BtnToolEdit.Image = CType(resources.GetObject("BtnToolEdit.Image"), System.Drawing.Image)
        Me.BtnToolEdit.Location = New System.Drawing.Point(85, 4)
        Me.BtnToolEdit.Name = "BtnToolEdit"
        Me.BtnToolEdit.Size = New System.Drawing.Size(24, 21)
        Me.BtnToolEdit.TabIndex = 8
        Me.BtnToolEdit.UseVisualStyleBackColor = True
        '
        'ComboListe
        '
        Me.ComboListe.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboListe.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboListe.FormattingEnabled = True
        Me.ComboListe.Location = New System.Drawing.Point(3, 3)
        Me.ComboListe.Name = "ComboListe"
        Me.ComboListe.Size = New System.Drawing.Size(76, 24)
        Me.ComboListe.TabIndex = 6
        '
        'listeVC
        '
        Me.listeVC.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.listeVC.FormattingEnabled = True
        Me.listeVC.Location = New System.Drawing.Point(6, 72)
        Me.listeVC.Name = "listeVC"
        Me.listeVC.Size = New System.Drawing.Size(121, 21)
        Me.listeVC.TabIndex = 2
        '
        'ComboLangage
        '
        Me.ComboLangage.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboLangage.FormattingEnabled = True
        Me.ComboLangage.Items.AddRange(New Object() {"G-CODE ISO", "FANUC G-CODE", "NUM G-CODE", "HEIDENHAIN CODE"})
        Me.ComboLangage.Location = New System.Drawing.Point(3, 3)
        Me.ComboLangage.Name = "ComboLangage"
        Me.ComboLangage.Size = New System.Drawing.Size(121, 21)
        Me.ComboLangage.TabIndex = 1
        '
        'progaffich
        '
        Me.progaffich.AcceptsTab = True
        Me.progaffich.AutoWordSelection = True
        Me.progaffich.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.progaffich.DetectUrls = False
        Me.progaffich.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.progaffich.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.progaffich.Location = New System.Drawing.Point(45, 56)
        Me.progaffich.Name = "progaffich"
        Me.progaffich.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.progaffich.Size = New System.Drawing.Size(322, 230)
        Me.progaffich.TabIndex = 88
        Me.progaffich.TabStop = False
        Me.progaffich.Text = ""
        Me.progaffich.WordWrap = False
        '
        'Label0Langage
        '
        Me.Label0Langage.AutoEllipsis = True
        Me.Label0Langage.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label0Langage.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label0Langage.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label0Langage.ForeColor = System.Drawing.Color.White
        Me.Label0Langage.Image = CType(resources.GetObject("Label0Langage.Image"), System.Drawing.Image)
        Me.Label0Langage.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label0Langage.Location = New System.Drawing.Point(315, 232)
        Me.Label0Langage.Name = "Label0Langage"
        Me.Label0Langage.Size = New System.Drawing.Size(164, 34)
        Me.Label0Langage.TabIndex = 0
        Me.Label0Langage.Text = "Type / Language"
        Me.Label0Langage.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label1Materiaux
        '
        Me.Label1Materiaux.AutoEllipsis = True
        Me.Label1Materiaux.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label1Materiaux.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1Materiaux.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1Materiaux.ForeColor = System.Drawing.Color.White
        Me.Label1Materiaux.Image = CType(resources.GetObject("Label1Materiaux.Image"), System.Drawing.Image)
        Me.Label1Materiaux.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label1Materiaux.Location = New System.Drawing.Point(314, 269)
        Me.Label1Materiaux.Name = "Label1Materiaux"
        Me.Label1Materiaux.Size = New System.Drawing.Size(165, 34)
        Me.Label1Materiaux.TabIndex = 90
        Me.Label1Materiaux.Text = "Material"
        Me.Label1Materiaux.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label2Info
        '
        Me.Label2Info.AutoEllipsis = True
        Me.Label2Info.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label2Info.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2Info.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2Info.ForeColor = System.Drawing.Color.White
        Me.Label2Info.Image = CType(resources.GetObject("Label2Info.Image"), System.Drawing.Image)
        Me.Label2Info.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label2Info.Location = New System.Drawing.Point(314, 306)
        Me.Label2Info.Name = "Label2Info"
        Me.Label2Info.Size = New System.Drawing.Size(165, 34)
        Me.Label2Info.TabIndex = 91
        Me.Label2Info.Text = "Info"
        Me.Label2Info.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'CollapseMoins
        '
        Me.CollapseMoins.Image = CType(resources.GetObject("CollapseMoins.Image"), System.Drawing.Image)
        Me.CollapseMoins.Location = New System.Drawing.Point(12, 390)
        Me.CollapseMoins.Name = "CollapseMoins"
        Me.CollapseMoins.Size = New System.Drawing.Size(24, 22)
        Me.CollapseMoins.TabIndex = 92
        Me.CollapseMoins.TabStop = False
        Me.CollapseMoins.Visible = False
        '
        'CollapsePLus
        '
        Me.CollapsePLus.Image = CType(resources.GetObject("CollapsePLus.Image"), System.Drawing.Image)
        Me.CollapsePLus.Location = New System.Drawing.Point(42, 390)
        Me.CollapsePLus.Name = "CollapsePLus"
        Me.CollapsePLus.Size = New System.Drawing.Size(24, 22)
        Me.CollapsePLus.TabIndex = 93
        Me.CollapsePLus.TabStop = False
        Me.CollapsePLus.Visible = False
        '
        'Label3ToolList
        '
        Me.Label3ToolList.AutoEllipsis = True
        Me.Label3ToolList.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label3ToolList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3ToolList.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3ToolList.ForeColor = System.Drawing.Color.White
        Me.Label3ToolList.Image = CType(resources.GetObject("Label3ToolList.Image"), System.Drawing.Image)
        Me.Label3ToolList.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Label3ToolList.Location = New System.Drawing.Point(315, 342)
        Me.Label3ToolList.Name = "Label3ToolList"
        Me.Label3ToolList.Size = New System.Drawing.Size(165, 34)
        Me.Label3ToolList.TabIndex = 94
        Me.Label3ToolList.Text = "Tool Library"
        Me.Label3ToolList.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ControlInstall
        '
        Me.ControlInstall.Enabled = True
        Me.ControlInstall.Interval = 2000
        '
        'TimerMove
        '
        Me.TimerMove.Enabled = True
        Me.TimerMove.Interval = 50
        '
        'RichTextBoxPrepare
        '
        Me.RichTextBoxPrepare.Location = New System.Drawing.Point(87, 390)
        Me.RichTextBoxPrepare.Name = "RichTextBoxPrepare"
        Me.RichTextBoxPrepare.Size = New System.Drawing.Size(100, 22)
        Me.RichTextBoxPrepare.TabIndex = 95
        Me.RichTextBoxPrepare.Text = ""
        Me.RichTextBoxPrepare.Visible = False
        '
        'LabelLaunchOnSimulCNC
        '
        Me.LabelLaunchOnSimulCNC.AutoEllipsis = True
        Me.LabelLaunchOnSimulCNC.AutoSize = True
        Me.LabelLaunchOnSimulCNC.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LabelLaunchOnSimulCNC.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelLaunchOnSimulCNC.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelLaunchOnSimulCNC.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelLaunchOnSimulCNC.ForeColor = System.Drawing.Color.Black
        Me.LabelLaunchOnSimulCNC.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelLaunchOnSimulCNC.Location = New System.Drawing.Point(307, 390)
        Me.LabelLaunchOnSimulCNC.Name = "LabelLaunchOnSimulCNC"
        Me.LabelLaunchOnSimulCNC.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelLaunchOnSimulCNC.Size = New System.Drawing.Size(174, 28)
        Me.LabelLaunchOnSimulCNC.TabIndex = 96
        Me.LabelLaunchOnSimulCNC.Text = "Launch on SIMUL CNC"
        Me.LabelLaunchOnSimulCNC.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'LabelFileTransfert
        '
        Me.LabelFileTransfert.AutoEllipsis = True
        Me.LabelFileTransfert.AutoSize = True
        Me.LabelFileTransfert.BackColor = System.Drawing.Color.PowderBlue
        Me.LabelFileTransfert.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.LabelFileTransfert.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LabelFileTransfert.Enabled = False
        Me.LabelFileTransfert.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LabelFileTransfert.ForeColor = System.Drawing.Color.Black
        Me.LabelFileTransfert.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.LabelFileTransfert.Location = New System.Drawing.Point(158, 390)
        Me.LabelFileTransfert.Name = "LabelFileTransfert"
        Me.LabelFileTransfert.Padding = New System.Windows.Forms.Padding(5)
        Me.LabelFileTransfert.Size = New System.Drawing.Size(143, 28)
        Me.LabelFileTransfert.TabIndex = 97
        Me.LabelFileTransfert.Text = "File transfer/DNC "
        Me.LabelFileTransfert.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'ContextMenuEdit
        '
        Me.ContextMenuEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.TargetXYToolStripMenuItem})
        Me.ContextMenuEdit.Name = "ContextMenuEdit"
        Me.ContextMenuEdit.Size = New System.Drawing.Size(168, 26)
        '
        'TargetXYToolStripMenuItem
        '
        Me.TargetXYToolStripMenuItem.Name = "TargetXYToolStripMenuItem"
        Me.TargetXYToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.TargetXYToolStripMenuItem.Text = "Open in part view"
        '
        'TimerAfficheInfos
        '
        Me.TimerAfficheInfos.Enabled = True
        Me.TimerAfficheInfos.Interval = 1000
        '
        'LabelWhite
        '
        Me.LabelWhite.BackColor = System.Drawing.Color.White
        Me.LabelWhite.ForeColor = System.Drawing.Color.White
        Me.LabelWhite.Location = New System.Drawing.Point(384, 16)
        Me.LabelWhite.Name = "LabelWhite"
        Me.LabelWhite.Size = New System.Drawing.Size(69, 23)
        Me.LabelWhite.TabIndex = 98
        Me.LabelWhite.Text = "G00"
        Me.LabelWhite.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SurComment1
        '
        Me.SurComment1.BackColor = System.Drawing.Color.White
        Me.SurComment1.Location = New System.Drawing.Point(247, 56)
        Me.SurComment1.Name = "SurComment1"
        Me.SurComment1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.SurComment1.ParentRichTextBox = Me.progaffich
        Me.SurComment1.positexte = 0
        Me.SurComment1.Size = New System.Drawing.Size(100, 230)
        Me.SurComment1.TabIndex = 99
        '
        'LinesCounter1
        '
        Me.LinesCounter1.BackColor = System.Drawing.Color.White
        Me.LinesCounter1.Font = New System.Drawing.Font("Arial Narrow", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinesCounter1.Location = New System.Drawing.Point(-6, 56)
        Me.LinesCounter1.Name = "LinesCounter1"
        Me.LinesCounter1.Padding = New System.Windows.Forms.Padding(0, 0, 2, 0)
        Me.LinesCounter1.ParentRichTextBox = Me.progaffich
        Me.LinesCounter1.positexte = 0
        Me.LinesCounter1.Size = New System.Drawing.Size(50, 230)
        Me.LinesCounter1.TabIndex = 89
        '
        'ColorG0
        '
        Me.ColorG0.AutoSize = True
        Me.ColorG0.BackColor = System.Drawing.Color.LightCoral
        Me.ColorG0.Location = New System.Drawing.Point(295, 454)
        Me.ColorG0.Name = "ColorG0"
        Me.ColorG0.Size = New System.Drawing.Size(39, 13)
        Me.ColorG0.TabIndex = 100
        Me.ColorG0.Text = "Label1"
        Me.ColorG0.Visible = False
        '
        'CncFile
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(667, 540)
        Me.Controls.Add(Me.ColorG0)
        Me.Controls.Add(Me.SurComment1)
        Me.Controls.Add(Me.LabelFileTransfert)
        Me.Controls.Add(Me.LabelLaunchOnSimulCNC)
        Me.Controls.Add(Me.RichTextBoxPrepare)
        Me.Controls.Add(Me.Label3ToolList)
        Me.Controls.Add(Me.CollapsePLus)
        Me.Controls.Add(Me.CollapseMoins)
        Me.Controls.Add(Me.Label2Info)
        Me.Controls.Add(Me.Label1Materiaux)
        Me.Controls.Add(Me.LinesCounter1)
        Me.Controls.Add(Me.Label0Langage)
        Me.Controls.Add(Me.progaffich)
        Me.Controls.Add(Me.PanelTools)
        Me.Controls.Add(Me.LabelWhite)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "CncFile"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "CNC PAD"
        Me.PanelTools.ResumeLayout(False)
        Me.PanelTool.ResumeLayout(False)
        Me.PanelTool.PerformLayout()
        CType(Me.PluginCuttingToolsManager, System.ComponentModel.ISupportInitialize).EndInit()
        Me.PanelToolMove.ResumeLayout(False)
        CType(Me.MoveHaut, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MoveBas, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CollapseMoins, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.CollapsePLus, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuEdit.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents PanelTools As System.Windows.Forms.Panel
    Friend WithEvents progaffich As System.Windows.Forms.RichTextBox
    Friend WithEvents LinesCounter1 As CNC_PAD.LinesCounter
    Friend WithEvents Label0Langage As System.Windows.Forms.Label
    Friend WithEvents ComboLangage As System.Windows.Forms.ComboBox
    Friend WithEvents Label1Materiaux As System.Windows.Forms.Label
    Friend WithEvents Label2Info As System.Windows.Forms.Label
    Friend WithEvents listeVC As System.Windows.Forms.ComboBox
    Friend WithEvents CollapseMoins As System.Windows.Forms.PictureBox
    Friend WithEvents CollapsePLus As System.Windows.Forms.PictureBox
    Friend WithEvents Label3ToolList As System.Windows.Forms.Label
    Friend WithEvents PanelTool As System.Windows.Forms.Panel
    Friend WithEvents ComboListe As System.Windows.Forms.ComboBox
    Friend WithEvents ControlInstall As System.Windows.Forms.Timer
    Friend WithEvents PluginCuttingToolsManager As System.Windows.Forms.PictureBox
    Friend WithEvents BtnToolEdit As System.Windows.Forms.Button
    Friend WithEvents ReceptTool As System.Windows.Forms.Panel
    Friend WithEvents PanelToolMove As System.Windows.Forms.Panel
    Friend WithEvents TimerMove As System.Windows.Forms.Timer
    Friend WithEvents MoveHaut As System.Windows.Forms.PictureBox
    Friend WithEvents MoveBas As System.Windows.Forms.PictureBox
    Friend WithEvents ComboTypeMachine As System.Windows.Forms.ComboBox
    Friend WithEvents RichTextBoxPrepare As System.Windows.Forms.RichTextBox
    Friend WithEvents LabelLaunchOnSimulCNC As System.Windows.Forms.Label
    Friend WithEvents LabelFileTransfert As System.Windows.Forms.Label
    Friend WithEvents ContextMenuEdit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents TargetXYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TimerAfficheInfos As System.Windows.Forms.Timer
    Friend WithEvents LabelWhite As System.Windows.Forms.Label
    Friend WithEvents SurComment1 As CNC_PAD.SurComment
    Friend WithEvents ColorG0 As System.Windows.Forms.Label
End Class
