<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class info_program
    Inherits System.Windows.Forms.UserControl

    'UserControl remplace la méthode Dispose pour nettoyer la liste des composants.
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
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.InformationsGrid = New System.Windows.Forms.DataGridView()
        Me.info = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Detail = New System.Windows.Forms.DataGridViewTextBoxColumn()
        CType(Me.InformationsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'InformationsGrid
        '
        Me.InformationsGrid.AllowUserToAddRows = False
        Me.InformationsGrid.AllowUserToDeleteRows = False
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.PaleGoldenrod
        DataGridViewCellStyle4.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle4.SelectionBackColor = System.Drawing.Color.PaleGoldenrod
        DataGridViewCellStyle4.SelectionForeColor = System.Drawing.Color.Black
        Me.InformationsGrid.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle4
        Me.InformationsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.InformationsGrid.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.InformationsGrid.BackgroundColor = System.Drawing.Color.LightSteelBlue
        Me.InformationsGrid.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.None
        Me.InformationsGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.InformationsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.info, Me.Detail})
        DataGridViewCellStyle3.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(190, Byte), Integer))
        DataGridViewCellStyle3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle3.ForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(190, Byte), Integer))
        DataGridViewCellStyle3.SelectionForeColor = System.Drawing.Color.Black
        DataGridViewCellStyle3.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.InformationsGrid.DefaultCellStyle = DataGridViewCellStyle3
        Me.InformationsGrid.Location = New System.Drawing.Point(3, 3)
        Me.InformationsGrid.Name = "InformationsGrid"
        Me.InformationsGrid.RowHeadersVisible = False
        Me.InformationsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.CellSelect
        Me.InformationsGrid.ShowCellErrors = False
        Me.InformationsGrid.ShowEditingIcon = False
        Me.InformationsGrid.ShowRowErrors = False
        Me.InformationsGrid.Size = New System.Drawing.Size(203, 216)
        Me.InformationsGrid.TabIndex = 0
        '
        'info
        '
        Me.info.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.DisplayedCells
        Me.info.FillWeight = 101.5228!
        Me.info.HeaderText = "Info"
        Me.info.Name = "info"
        Me.info.Width = 50
        '
        'Detail
        '
        Me.Detail.FillWeight = 98.47716!
        Me.Detail.HeaderText = "Detail"
        Me.Detail.Name = "Detail"
        '
        'info_program
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.InformationsGrid)
        Me.Name = "info_program"
        Me.Size = New System.Drawing.Size(210, 222)
        CType(Me.InformationsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents InformationsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents info As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Detail As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
