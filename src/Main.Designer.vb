<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Main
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Main))
        Me.TimerLaunch = New System.Windows.Forms.Timer(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.NewProgramToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OpenToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveAsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LanguageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.QuitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.FindAndReplaceTool = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.PartViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenumberLinesToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RenumberLinesTool10 = New System.Windows.Forms.ToolStripMenuItem()
        Me.StripLinesNumberToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TranslateToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.GCODEToHeidenhainToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddSemicolonsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DeleteEOBToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MachiningOperationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MillingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DrillOperationsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TargetXYToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BoltCircleToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnSlottedHole = New System.Windows.Forms.ToolStripMenuItem()
        Me.BtnSlottedHoleArc = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileTransferDNCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LaunchOnSIMULCNCToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CustomScripts = New System.Windows.Forms.ToolStripMenuItem()
        Me.AddExtensionsForCNCPADToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadExtensionsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.IndexToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.C_OUVRIR = New System.Windows.Forms.OpenFileDialog()
        Me.SaveFileDialog1 = New System.Windows.Forms.SaveFileDialog()
        Me.InchToMetricToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MetricToInchToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'TimerLaunch
        '
        Me.TimerLaunch.Enabled = True
        Me.TimerLaunch.Interval = 1000
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.EditToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.MachiningOperationsToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(574, 24)
        Me.MenuStrip1.TabIndex = 92
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewProgramToolStripMenuItem, Me.OpenToolStripMenuItem, Me.SaveToolStripMenuItem, Me.SaveAsToolStripMenuItem, Me.LanguageToolStripMenuItem, Me.QuitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'NewProgramToolStripMenuItem
        '
        Me.NewProgramToolStripMenuItem.Name = "NewProgramToolStripMenuItem"
        Me.NewProgramToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.NewProgramToolStripMenuItem.Text = "Create New File"
        '
        'OpenToolStripMenuItem
        '
        Me.OpenToolStripMenuItem.Name = "OpenToolStripMenuItem"
        Me.OpenToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.OpenToolStripMenuItem.Text = "Open"
        '
        'SaveToolStripMenuItem
        '
        Me.SaveToolStripMenuItem.Name = "SaveToolStripMenuItem"
        Me.SaveToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.SaveToolStripMenuItem.Text = "Save"
        '
        'SaveAsToolStripMenuItem
        '
        Me.SaveAsToolStripMenuItem.Name = "SaveAsToolStripMenuItem"
        Me.SaveAsToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.SaveAsToolStripMenuItem.Text = "Save as ..."
        '
        'LanguageToolStripMenuItem
        '
        Me.LanguageToolStripMenuItem.Name = "LanguageToolStripMenuItem"
        Me.LanguageToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.LanguageToolStripMenuItem.Text = "Language"
        '
        'QuitToolStripMenuItem
        '
        Me.QuitToolStripMenuItem.Name = "QuitToolStripMenuItem"
        Me.QuitToolStripMenuItem.Size = New System.Drawing.Size(156, 22)
        Me.QuitToolStripMenuItem.Text = "Quit"
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FindAndReplaceTool})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(39, 20)
        Me.EditToolStripMenuItem.Text = "Edit"
        '
        'FindAndReplaceTool
        '
        Me.FindAndReplaceTool.Name = "FindAndReplaceTool"
        Me.FindAndReplaceTool.Size = New System.Drawing.Size(164, 22)
        Me.FindAndReplaceTool.Text = "Find and Replace"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PartViewToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        '
        'PartViewToolStripMenuItem
        '
        Me.PartViewToolStripMenuItem.Name = "PartViewToolStripMenuItem"
        Me.PartViewToolStripMenuItem.Size = New System.Drawing.Size(123, 22)
        Me.PartViewToolStripMenuItem.Text = "Part View"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RenumberLinesToolStripMenuItem, Me.RenumberLinesTool10, Me.StripLinesNumberToolStripMenuItem, Me.TranslateToolStripMenuItem, Me.AddSemicolonsToolStripMenuItem, Me.DeleteEOBToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(48, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'RenumberLinesToolStripMenuItem
        '
        Me.RenumberLinesToolStripMenuItem.Name = "RenumberLinesToolStripMenuItem"
        Me.RenumberLinesToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.RenumberLinesToolStripMenuItem.Text = "Renumber lines 5 to 5"
        '
        'RenumberLinesTool10
        '
        Me.RenumberLinesTool10.Name = "RenumberLinesTool10"
        Me.RenumberLinesTool10.Size = New System.Drawing.Size(200, 22)
        Me.RenumberLinesTool10.Text = "Renumber lines 10 to 10"
        '
        'StripLinesNumberToolStripMenuItem
        '
        Me.StripLinesNumberToolStripMenuItem.Name = "StripLinesNumberToolStripMenuItem"
        Me.StripLinesNumberToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.StripLinesNumberToolStripMenuItem.Text = "Delete lines number"
        '
        'TranslateToolStripMenuItem
        '
        Me.TranslateToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.GCODEToHeidenhainToolStripMenuItem, Me.InchToMetricToolStripMenuItem, Me.MetricToInchToolStripMenuItem})
        Me.TranslateToolStripMenuItem.Name = "TranslateToolStripMenuItem"
        Me.TranslateToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.TranslateToolStripMenuItem.Text = "Convert"
        '
        'GCODEToHeidenhainToolStripMenuItem
        '
        Me.GCODEToHeidenhainToolStripMenuItem.Name = "GCODEToHeidenhainToolStripMenuItem"
        Me.GCODEToHeidenhainToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.GCODEToHeidenhainToolStripMenuItem.Text = "G-CODE to Heidenhain (Milling)"
        '
        'AddSemicolonsToolStripMenuItem
        '
        Me.AddSemicolonsToolStripMenuItem.Name = "AddSemicolonsToolStripMenuItem"
        Me.AddSemicolonsToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.AddSemicolonsToolStripMenuItem.Text = "Add EOB"
        '
        'DeleteEOBToolStripMenuItem
        '
        Me.DeleteEOBToolStripMenuItem.Name = "DeleteEOBToolStripMenuItem"
        Me.DeleteEOBToolStripMenuItem.Size = New System.Drawing.Size(200, 22)
        Me.DeleteEOBToolStripMenuItem.Text = "Delete EOB"
        '
        'MachiningOperationsToolStripMenuItem
        '
        Me.MachiningOperationsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MillingToolStripMenuItem, Me.FileTransferDNCToolStripMenuItem, Me.LaunchOnSIMULCNCToolStripMenuItem, Me.CustomScripts, Me.AddExtensionsForCNCPADToolStripMenuItem, Me.LoadExtensionsToolStripMenuItem})
        Me.MachiningOperationsToolStripMenuItem.Name = "MachiningOperationsToolStripMenuItem"
        Me.MachiningOperationsToolStripMenuItem.Size = New System.Drawing.Size(135, 20)
        Me.MachiningOperationsToolStripMenuItem.Text = "Machining operations"
        '
        'MillingToolStripMenuItem
        '
        Me.MillingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DrillOperationsToolStripMenuItem, Me.TargetXYToolStripMenuItem, Me.BoltCircleToolStripMenuItem, Me.BtnSlottedHole, Me.BtnSlottedHoleArc})
        Me.MillingToolStripMenuItem.Name = "MillingToolStripMenuItem"
        Me.MillingToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.MillingToolStripMenuItem.Text = "Milling"
        '
        'DrillOperationsToolStripMenuItem
        '
        Me.DrillOperationsToolStripMenuItem.Name = "DrillOperationsToolStripMenuItem"
        Me.DrillOperationsToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.DrillOperationsToolStripMenuItem.Text = "Drill operations"
        '
        'TargetXYToolStripMenuItem
        '
        Me.TargetXYToolStripMenuItem.Name = "TargetXYToolStripMenuItem"
        Me.TargetXYToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.TargetXYToolStripMenuItem.Text = "Target XY"
        '
        'BoltCircleToolStripMenuItem
        '
        Me.BoltCircleToolStripMenuItem.Name = "BoltCircleToolStripMenuItem"
        Me.BoltCircleToolStripMenuItem.Size = New System.Drawing.Size(164, 22)
        Me.BoltCircleToolStripMenuItem.Text = "Bolt Hole Pattern"
        '
        'BtnSlottedHole
        '
        Me.BtnSlottedHole.Name = "BtnSlottedHole"
        Me.BtnSlottedHole.Size = New System.Drawing.Size(164, 22)
        Me.BtnSlottedHole.Text = "Slotted hole"
        '
        'BtnSlottedHoleArc
        '
        Me.BtnSlottedHoleArc.Name = "BtnSlottedHoleArc"
        Me.BtnSlottedHoleArc.Size = New System.Drawing.Size(164, 22)
        Me.BtnSlottedHoleArc.Text = "Arc Slotted hole"
        '
        'FileTransferDNCToolStripMenuItem
        '
        Me.FileTransferDNCToolStripMenuItem.Name = "FileTransferDNCToolStripMenuItem"
        Me.FileTransferDNCToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.FileTransferDNCToolStripMenuItem.Text = "File transfer/DNC "
        '
        'LaunchOnSIMULCNCToolStripMenuItem
        '
        Me.LaunchOnSIMULCNCToolStripMenuItem.Name = "LaunchOnSIMULCNCToolStripMenuItem"
        Me.LaunchOnSIMULCNCToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.LaunchOnSIMULCNCToolStripMenuItem.Text = "Launch on SIMUL CNC"
        '
        'CustomScripts
        '
        Me.CustomScripts.Name = "CustomScripts"
        Me.CustomScripts.Size = New System.Drawing.Size(270, 22)
        Me.CustomScripts.Text = "Custom Scripts"
        '
        'AddExtensionsForCNCPADToolStripMenuItem
        '
        Me.AddExtensionsForCNCPADToolStripMenuItem.Name = "AddExtensionsForCNCPADToolStripMenuItem"
        Me.AddExtensionsForCNCPADToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.AddExtensionsForCNCPADToolStripMenuItem.Text = "Download extensions for CNC PAD ..."
        '
        'LoadExtensionsToolStripMenuItem
        '
        Me.LoadExtensionsToolStripMenuItem.Name = "LoadExtensionsToolStripMenuItem"
        Me.LoadExtensionsToolStripMenuItem.Size = New System.Drawing.Size(270, 22)
        Me.LoadExtensionsToolStripMenuItem.Text = "Load extension"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.IndexToolStripMenuItem, Me.AboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'IndexToolStripMenuItem
        '
        Me.IndexToolStripMenuItem.Name = "IndexToolStripMenuItem"
        Me.IndexToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.IndexToolStripMenuItem.Text = "Index"
        '
        'AboutToolStripMenuItem
        '
        Me.AboutToolStripMenuItem.Name = "AboutToolStripMenuItem"
        Me.AboutToolStripMenuItem.Size = New System.Drawing.Size(197, 22)
        Me.AboutToolStripMenuItem.Text = "About ""CNC PAD"" Beta"
        '
        'InchToMetricToolStripMenuItem
        '
        Me.InchToMetricToolStripMenuItem.Name = "InchToMetricToolStripMenuItem"
        Me.InchToMetricToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.InchToMetricToolStripMenuItem.Text = "Inch to metric"
        '
        'MetricToInchToolStripMenuItem
        '
        Me.MetricToInchToolStripMenuItem.Name = "MetricToInchToolStripMenuItem"
        Me.MetricToInchToolStripMenuItem.Size = New System.Drawing.Size(244, 22)
        Me.MetricToInchToolStripMenuItem.Text = "Metric to Inch"
        '
        'Main
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(574, 410)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.IsMdiContainer = True
        Me.Name = "Main"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = " CNC PAD"
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TimerLaunch As System.Windows.Forms.Timer
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OpenToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SaveAsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents QuitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EditToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenumberLinesToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents StripLinesNumberToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents C_OUVRIR As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents NewProgramToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FindAndReplaceTool As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LanguageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddSemicolonsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DeleteEOBToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MachiningOperationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MillingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DrillOperationsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TargetXYToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PartViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileTransferDNCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LaunchOnSIMULCNCToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RenumberLinesTool10 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BoltCircleToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents IndexToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSlottedHole As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomScripts As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents BtnSlottedHoleArc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddExtensionsForCNCPADToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LoadExtensionsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TranslateToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GCODEToHeidenhainToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InchToMetricToolStripMenuItem As ToolStripMenuItem
    Friend WithEvents MetricToInchToolStripMenuItem As ToolStripMenuItem
End Class
