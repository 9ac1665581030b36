<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WeatherBroadCastingFrm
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DataGridView_Weather = New System.Windows.Forms.DataGridView
        Me.Station_name = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Current_rainfall = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Current_et = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Lastupdated = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Previous_rainfall = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Previous_et = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Previousu_updatedon = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ControllerDataView = New System.Windows.Forms.DataGridView
        Me.Column1 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column17 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.A = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column3 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Column4 = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.GroupBox1.SuspendLayout()
        CType(Me.DataGridView_Weather, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox2.SuspendLayout()
        CType(Me.ControllerDataView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DataGridView_Weather)
        Me.GroupBox1.Location = New System.Drawing.Point(3, 2)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(817, 155)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Weather Information"
        '
        'DataGridView_Weather
        '
        Me.DataGridView_Weather.AllowUserToAddRows = False
        Me.DataGridView_Weather.AllowUserToDeleteRows = False
        Me.DataGridView_Weather.AllowUserToResizeColumns = False
        Me.DataGridView_Weather.AllowUserToResizeRows = False
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.DataGridView_Weather.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle1
        Me.DataGridView_Weather.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridView_Weather.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Station_name, Me.Current_rainfall, Me.Current_et, Me.Lastupdated, Me.Previous_rainfall, Me.Previous_et, Me.Previousu_updatedon})
        Me.DataGridView_Weather.Location = New System.Drawing.Point(9, 19)
        Me.DataGridView_Weather.Name = "DataGridView_Weather"
        Me.DataGridView_Weather.ReadOnly = True
        Me.DataGridView_Weather.RowHeadersVisible = False
        Me.DataGridView_Weather.Size = New System.Drawing.Size(799, 125)
        Me.DataGridView_Weather.TabIndex = 0
        '
        'Station_name
        '
        Me.Station_name.HeaderText = "Station Name"
        Me.Station_name.Name = "Station_name"
        Me.Station_name.ReadOnly = True
        '
        'Current_rainfall
        '
        Me.Current_rainfall.HeaderText = "Current Rainfall"
        Me.Current_rainfall.Name = "Current_rainfall"
        Me.Current_rainfall.ReadOnly = True
        '
        'Current_et
        '
        Me.Current_et.HeaderText = "Current ET"
        Me.Current_et.Name = "Current_et"
        Me.Current_et.ReadOnly = True
        '
        'Lastupdated
        '
        Me.Lastupdated.HeaderText = "Last Updated"
        Me.Lastupdated.Name = "Lastupdated"
        Me.Lastupdated.ReadOnly = True
        '
        'Previous_rainfall
        '
        Me.Previous_rainfall.HeaderText = "Previous Rain Fall"
        Me.Previous_rainfall.Name = "Previous_rainfall"
        Me.Previous_rainfall.ReadOnly = True
        '
        'Previous_et
        '
        Me.Previous_et.HeaderText = "Previous ET"
        Me.Previous_et.Name = "Previous_et"
        Me.Previous_et.ReadOnly = True
        '
        'Previousu_updatedon
        '
        Me.Previousu_updatedon.HeaderText = "Previous Updated on"
        Me.Previousu_updatedon.Name = "Previousu_updatedon"
        Me.Previousu_updatedon.ReadOnly = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ControllerDataView)
        Me.GroupBox2.Location = New System.Drawing.Point(3, 163)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(817, 373)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        '
        'ControllerDataView
        '
        Me.ControllerDataView.AllowUserToAddRows = False
        Me.ControllerDataView.AllowUserToDeleteRows = False
        Me.ControllerDataView.AllowUserToResizeColumns = False
        Me.ControllerDataView.AllowUserToResizeRows = False
        Me.ControllerDataView.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ControllerDataView.CausesValidation = False
        Me.ControllerDataView.CellBorderStyle = System.Windows.Forms.DataGridViewCellBorderStyle.Sunken
        Me.ControllerDataView.ColumnHeadersBorderStyle = System.Windows.Forms.DataGridViewHeaderBorderStyle.Sunken
        Me.ControllerDataView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        Me.ControllerDataView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Column1, Me.Column17, Me.A, Me.Column3, Me.Column4})
        Me.ControllerDataView.Location = New System.Drawing.Point(9, 19)
        Me.ControllerDataView.MultiSelect = False
        Me.ControllerDataView.Name = "ControllerDataView"
        Me.ControllerDataView.ReadOnly = True
        Me.ControllerDataView.RowHeadersVisible = False
        Me.ControllerDataView.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ControllerDataView.ShowCellErrors = False
        Me.ControllerDataView.ShowCellToolTips = False
        Me.ControllerDataView.ShowEditingIcon = False
        Me.ControllerDataView.ShowRowErrors = False
        Me.ControllerDataView.Size = New System.Drawing.Size(799, 345)
        Me.ControllerDataView.TabIndex = 1
        '
        'Column1
        '
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.Gainsboro
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Column1.DefaultCellStyle = DataGridViewCellStyle2
        Me.Column1.Frozen = True
        Me.Column1.HeaderText = "Controller"
        Me.Column1.Name = "Column1"
        Me.Column1.ReadOnly = True
        Me.Column1.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.Column1.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'Column17
        '
        Me.Column17.Frozen = True
        Me.Column17.HeaderText = "Accumulated Rainfall"
        Me.Column17.Name = "Column17"
        Me.Column17.ReadOnly = True
        '
        'A
        '
        Me.A.HeaderText = "Accumulated ET"
        Me.A.Name = "A"
        Me.A.ReadOnly = True
        '
        'Column3
        '
        Me.Column3.HeaderText = "Update on"
        Me.Column3.Name = "Column3"
        Me.Column3.ReadOnly = True
        Me.Column3.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Column4
        '
        Me.Column4.HeaderText = "Result"
        Me.Column4.Name = "Column4"
        Me.Column4.ReadOnly = True
        Me.Column4.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'WeatherBroadCastingFrm
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(828, 539)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WeatherBroadCastingFrm"
        Me.Padding = New System.Windows.Forms.Padding(9)
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Weather Broadcasting"
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.DataGridView_Weather, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox2.ResumeLayout(False)
        CType(Me.ControllerDataView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridView_Weather As System.Windows.Forms.DataGridView
    Friend WithEvents Station_name As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Current_rainfall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Current_et As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Lastupdated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Previous_rainfall As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Previous_et As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Previousu_updatedon As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ControllerDataView As System.Windows.Forms.DataGridView
    Friend WithEvents Column1 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column17 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents A As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column3 As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Column4 As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
