<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MapEdit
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
        Me.Button3 = New System.Windows.Forms.Button
        Me.DRABETROMapp = New GMap.NET.WindowsForms.GMapControl
        Me.MapButton = New System.Windows.Forms.Button
        Me.DataGridView1 = New System.Windows.Forms.DataGridView
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(942, 673)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(81, 22)
        Me.Button3.TabIndex = 1002
        Me.Button3.Text = "Exit"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'DRABETROMapp
        '
        Me.DRABETROMapp.Bearing = 0!
        Me.DRABETROMapp.CanDragMap = True
        Me.DRABETROMapp.EmptyTileColor = System.Drawing.Color.Navy
        Me.DRABETROMapp.GrayScaleMode = False
        Me.DRABETROMapp.LevelsKeepInMemmory = 5
        Me.DRABETROMapp.Location = New System.Drawing.Point(2, 1)
        Me.DRABETROMapp.MarkersEnabled = True
        Me.DRABETROMapp.MaxZoom = 2
        Me.DRABETROMapp.MinZoom = 2
        Me.DRABETROMapp.MouseWheelZoomType = GMap.NET.MouseWheelZoomType.MousePositionAndCenter
        Me.DRABETROMapp.Name = "DRABETROMapp"
        Me.DRABETROMapp.NegativeMode = False
        Me.DRABETROMapp.PolygonsEnabled = True
        Me.DRABETROMapp.RetryLoadTile = 0
        Me.DRABETROMapp.RoutesEnabled = True
        Me.DRABETROMapp.SelectedAreaFillColor = System.Drawing.Color.FromArgb(CType(CType(33, Byte), Integer), CType(CType(65, Byte), Integer), CType(CType(105, Byte), Integer), CType(CType(225, Byte), Integer))
        Me.DRABETROMapp.ShowTileGridLines = False
        Me.DRABETROMapp.Size = New System.Drawing.Size(1021, 694)
        Me.DRABETROMapp.TabIndex = 1003
        Me.DRABETROMapp.Zoom = 0
        '
        'MapButton
        '
        Me.MapButton.Location = New System.Drawing.Point(830, 672)
        Me.MapButton.Name = "MapButton"
        Me.MapButton.Size = New System.Drawing.Size(72, 23)
        Me.MapButton.TabIndex = 1004
        Me.MapButton.Text = "Satellite"
        Me.MapButton.UseVisualStyleBackColor = True
        '
        'DataGridView1
        '
        Me.DataGridView1.AllowUserToAddRows = False
        Me.DataGridView1.AllowUserToDeleteRows = False
        Me.DataGridView1.AllowUserToResizeColumns = False
        Me.DataGridView1.AllowUserToResizeRows = False
        Me.DataGridView1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column3})
        Me.DataGridView1.Location = New System.Drawing.Point(829, 515)
        Me.DataGridView1.MultiSelect = False
        Me.DataGridView1.Name = "DataGridView1"
        Me.DataGridView1.ReadOnly = True
        Me.DataGridView1.RowHeadersVisible = False
        Me.DataGridView1.Size = New System.Drawing.Size(193, 155)
        Me.DataGridView1.TabIndex = 1005
        '
        'Column3
        '
        Me.Column3.HeaderText = "Controller List"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'MapEdit
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(1025, 696)
        Me.Controls.Add(Me.DataGridView1)
        Me.Controls.Add(Me.MapButton)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.DRABETROMapp)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "MapEdit"
        Me.Text = "MapEdit"
        CType(Me.DataGridView1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents DRABETROMapp As GMap.NET.WindowsForms.GMapControl
    Friend WithEvents MapButton As System.Windows.Forms.Button
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
