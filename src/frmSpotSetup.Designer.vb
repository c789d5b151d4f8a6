<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSpotSetup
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
        Me.components = New System.ComponentModel.Container
        Me.SpotGrid = New System.Windows.Forms.DataGridView
        Me.mnuSpot = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuRemoveBeacon = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEditBeacon = New System.Windows.Forms.ToolStripMenuItem
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnAdd = New System.Windows.Forms.Button
        Me.clmVisible = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.clmCallSign = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.clmDesc = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.SpotGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuSpot.SuspendLayout()
        Me.SuspendLayout()
        '
        'SpotGrid
        '
        Me.SpotGrid.BackgroundColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.SpotGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.SpotGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.clmVisible, Me.clmCallSign, Me.clmDesc})
        Me.SpotGrid.ContextMenuStrip = Me.mnuSpot
        Me.SpotGrid.Location = New System.Drawing.Point(12, 13)
        Me.SpotGrid.Name = "SpotGrid"
        Me.SpotGrid.ScrollBars = System.Windows.Forms.ScrollBars.None
        Me.SpotGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.SpotGrid.Size = New System.Drawing.Size(354, 314)
        Me.SpotGrid.TabIndex = 0
        '
        'mnuSpot
        '
        Me.mnuSpot.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuRemoveBeacon, Me.mnuEditBeacon})
        Me.mnuSpot.Name = "mnuSpot"
        Me.mnuSpot.Size = New System.Drawing.Size(163, 48)
        '
        'mnuRemoveBeacon
        '
        Me.mnuRemoveBeacon.Name = "mnuRemoveBeacon"
        Me.mnuRemoveBeacon.Size = New System.Drawing.Size(162, 22)
        Me.mnuRemoveBeacon.Text = "Remove Beacon"
        '
        'mnuEditBeacon
        '
        Me.mnuEditBeacon.Name = "mnuEditBeacon"
        Me.mnuEditBeacon.Size = New System.Drawing.Size(162, 22)
        Me.mnuEditBeacon.Text = "Edit Beacon"
        '
        'btnClose
        '
        Me.btnClose.Location = New System.Drawing.Point(289, 333)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 23)
        Me.btnClose.TabIndex = 1
        Me.btnClose.Text = "Close"
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(208, 333)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(75, 23)
        Me.btnAdd.TabIndex = 2
        Me.btnAdd.Text = "Add"
        Me.btnAdd.UseVisualStyleBackColor = True
        '
        'clmVisible
        '
        Me.clmVisible.FillWeight = 40.0!
        Me.clmVisible.Frozen = True
        Me.clmVisible.HeaderText = "Display"
        Me.clmVisible.Name = "clmVisible"
        Me.clmVisible.ReadOnly = True
        Me.clmVisible.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.clmVisible.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmVisible.Width = 45
        '
        'clmCallSign
        '
        Me.clmCallSign.HeaderText = "Display Name"
        Me.clmCallSign.Name = "clmCallSign"
        Me.clmCallSign.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        '
        'clmDesc
        '
        Me.clmDesc.HeaderText = "Beacon Name"
        Me.clmDesc.Name = "clmDesc"
        Me.clmDesc.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.clmDesc.Width = 165
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 338)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(190, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Right click to edit or remove a beacon."
        '
        'ToolTip1
        '
        Me.ToolTip1.ToolTipTitle = "Right click to edit or remove beacon."
        '
        'frmSpotSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(371, 362)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.SpotGrid)
        Me.Name = "frmSpotSetup"
        Me.Text = "Beacon Setup"
        CType(Me.SpotGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuSpot.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents SpotGrid As System.Windows.Forms.DataGridView
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents mnuSpot As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuRemoveBeacon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEditBeacon As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents clmVisible As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents clmCallSign As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents clmDesc As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
End Class
