<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Program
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
        Me.ProgramBox = New System.Windows.Forms.ComboBox()
        Me.HeaderBtn = New System.Windows.Forms.Button()
        Me.HydroBtn = New System.Windows.Forms.Button()
        Me.ReadBtn = New System.Windows.Forms.Button()
        Me.WriteBtn = New System.Windows.Forms.Button()
        Me.HeaderGrid = New System.Windows.Forms.DataGridView()
        Me.HydroLabel = New System.Windows.Forms.Label()
        Me.WaterGrid = New System.Windows.Forms.DataGridView()
        CType(Me.HeaderGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.WaterGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProgramBox
        '
        Me.ProgramBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProgramBox.Location = New System.Drawing.Point(3, 6)
        Me.ProgramBox.Name = "ProgramBox"
        Me.ProgramBox.Size = New System.Drawing.Size(110, 21)
        Me.ProgramBox.TabIndex = 0
        '
        'HeaderBtn
        '
        Me.HeaderBtn.Location = New System.Drawing.Point(119, 5)
        Me.HeaderBtn.Name = "HeaderBtn"
        Me.HeaderBtn.Size = New System.Drawing.Size(90, 23)
        Me.HeaderBtn.TabIndex = 1
        Me.HeaderBtn.Text = "Header"
        Me.HeaderBtn.UseVisualStyleBackColor = True
        '
        'HydroBtn
        '
        Me.HydroBtn.Location = New System.Drawing.Point(215, 5)
        Me.HydroBtn.Name = "HydroBtn"
        Me.HydroBtn.Size = New System.Drawing.Size(90, 23)
        Me.HydroBtn.TabIndex = 2
        Me.HydroBtn.Text = "Hydrosector"
        Me.HydroBtn.UseVisualStyleBackColor = True
        '
        'ReadBtn
        '
        Me.ReadBtn.Location = New System.Drawing.Point(311, 5)
        Me.ReadBtn.Name = "ReadBtn"
        Me.ReadBtn.Size = New System.Drawing.Size(75, 23)
        Me.ReadBtn.TabIndex = 3
        Me.ReadBtn.Text = "Read"
        Me.ReadBtn.UseVisualStyleBackColor = True
        '
        'WriteBtn
        '
        Me.WriteBtn.Location = New System.Drawing.Point(392, 5)
        Me.WriteBtn.Name = "WriteBtn"
        Me.WriteBtn.Size = New System.Drawing.Size(75, 23)
        Me.WriteBtn.TabIndex = 4
        Me.WriteBtn.Text = "Write"
        Me.WriteBtn.UseVisualStyleBackColor = True
        '
        'HeaderGrid
        '
        Me.HeaderGrid.AllowUserToAddRows = False
        Me.HeaderGrid.AllowUserToDeleteRows = False
        Me.HeaderGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.HeaderGrid.Location = New System.Drawing.Point(3, 34)
        Me.HeaderGrid.Name = "HeaderGrid"
        Me.HeaderGrid.ReadOnly = True
        Me.HeaderGrid.RowHeadersVisible = False
        Me.HeaderGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.HeaderGrid.Size = New System.Drawing.Size(935, 220)
        Me.HeaderGrid.TabIndex = 5
        '
        'HydroLabel
        '
        Me.HydroLabel.AutoSize = True
        Me.HydroLabel.Location = New System.Drawing.Point(3, 260)
        Me.HydroLabel.Name = "HydroLabel"
        Me.HydroLabel.Size = New System.Drawing.Size(100, 13)
        Me.HydroLabel.TabIndex = 6
        Me.HydroLabel.Text = "Hydrosector starts:"
        '
        'WaterGrid
        '
        Me.WaterGrid.AllowUserToAddRows = False
        Me.WaterGrid.AllowUserToDeleteRows = False
        Me.WaterGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.WaterGrid.Location = New System.Drawing.Point(3, 280)
        Me.WaterGrid.Name = "WaterGrid"
        Me.WaterGrid.RowHeadersVisible = False
        Me.WaterGrid.Size = New System.Drawing.Size(430, 360)
        Me.WaterGrid.TabIndex = 7
        '
        'Program
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(96.0!, 96.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Dpi
        Me.ClientSize = New System.Drawing.Size(942, 644)
        Me.Controls.Add(Me.WaterGrid)
        Me.Controls.Add(Me.HydroLabel)
        Me.Controls.Add(Me.HeaderGrid)
        Me.Controls.Add(Me.WriteBtn)
        Me.Controls.Add(Me.ReadBtn)
        Me.Controls.Add(Me.HydroBtn)
        Me.Controls.Add(Me.HeaderBtn)
        Me.Controls.Add(Me.ProgramBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.Name = "Program"
        Me.Text = "Program List"
        CType(Me.HeaderGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.WaterGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProgramBox As System.Windows.Forms.ComboBox
    Friend WithEvents HeaderBtn As System.Windows.Forms.Button
    Friend WithEvents HydroBtn As System.Windows.Forms.Button
    Friend WithEvents ReadBtn As System.Windows.Forms.Button
    Friend WithEvents WriteBtn As System.Windows.Forms.Button
    Friend WithEvents HeaderGrid As System.Windows.Forms.DataGridView
    Friend WithEvents HydroLabel As System.Windows.Forms.Label
    Friend WithEvents WaterGrid As System.Windows.Forms.DataGridView
End Class
