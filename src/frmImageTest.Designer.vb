<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmImageTest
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
        Me.picTest = New System.Windows.Forms.PictureBox
        CType(Me.picTest, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout
        '
        'picTest
        '
        Me.picTest.Dock = System.Windows.Forms.DockStyle.Fill
        Me.picTest.Location = New System.Drawing.Point(0, 0)
        Me.picTest.Name = "picTest"
        Me.picTest.Size = New System.Drawing.Size(485, 350)
        Me.picTest.TabIndex = 0
        Me.picTest.TabStop = false
        '
        'frmImageTest
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6!, 13!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(485, 350)
        Me.Controls.Add(Me.picTest)
        Me.Name = "frmImageTest"
        Me.Text = "frmImageTest"
        CType(Me.picTest, System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)

End Sub
    Friend WithEvents picTest As System.Windows.Forms.PictureBox
End Class
