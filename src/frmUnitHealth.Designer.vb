<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmUnitHealth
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
        Me.grdUnitHealth = New System.Windows.Forms.DataGridView
        Me.trkname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.trktype = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.trkreceived = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.trkfix = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.trkelapsed = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.trkstatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.grdUnitHealth, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'grdUnitHealth
        '
        Me.grdUnitHealth.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.grdUnitHealth.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.grdUnitHealth.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.trkname, Me.trktype, Me.trkreceived, Me.trkfix, Me.trkelapsed, Me.trkstatus})
        Me.grdUnitHealth.Location = New System.Drawing.Point(13, 13)
        Me.grdUnitHealth.Name = "grdUnitHealth"
        Me.grdUnitHealth.Size = New System.Drawing.Size(873, 218)
        Me.grdUnitHealth.TabIndex = 0
        '
        'trkname
        '
        Me.trkname.HeaderText = "Name"
        Me.trkname.Name = "trkname"
        '
        'trktype
        '
        Me.trktype.HeaderText = "Type"
        Me.trktype.Name = "trktype"
        '
        'trkreceived
        '
        Me.trkreceived.HeaderText = "Received"
        Me.trkreceived.Name = "trkreceived"
        '
        'trkfix
        '
        Me.trkfix.HeaderText = "Fix"
        Me.trkfix.Name = "trkfix"
        '
        'trkelapsed
        '
        Me.trkelapsed.HeaderText = "Elapsed (min)"
        Me.trkelapsed.Name = "trkelapsed"
        '
        'trkstatus
        '
        Me.trkstatus.HeaderText = "Status"
        Me.trkstatus.Name = "trkstatus"
        '
        'frmUnitHealth
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(898, 273)
        Me.Controls.Add(Me.grdUnitHealth)
        Me.Name = "frmUnitHealth"
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.Text = "frmUnitHealth"
        CType(Me.grdUnitHealth, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents grdUnitHealth As System.Windows.Forms.DataGridView
    Friend WithEvents trkname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents trktype As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents trkreceived As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents trkfix As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents trkelapsed As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents trkstatus As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
