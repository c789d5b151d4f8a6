<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmSynchronousWait
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmSynchronousWait))
        Me.PictureBox1 = New System.Windows.Forms.PictureBox
        Me.lblMainLabel = New System.Windows.Forms.Label
        Me.lblSubMessage = New System.Windows.Forms.Label
        Me.lblCurrentTask = New System.Windows.Forms.Label
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'PictureBox1
        '
        Me.PictureBox1.BackgroundImage = CType(resources.GetObject("PictureBox1.BackgroundImage"), System.Drawing.Image)
        Me.PictureBox1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.PictureBox1.Location = New System.Drawing.Point(3, 12)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(116, 129)
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.UseWaitCursor = True
        '
        'lblMainLabel
        '
        Me.lblMainLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblMainLabel.Location = New System.Drawing.Point(122, 6)
        Me.lblMainLabel.Name = "lblMainLabel"
        Me.lblMainLabel.Size = New System.Drawing.Size(207, 20)
        Me.lblMainLabel.TabIndex = 1
        Me.lblMainLabel.Text = "Communicating..."
        Me.lblMainLabel.UseWaitCursor = True
        '
        'lblSubMessage
        '
        Me.lblSubMessage.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSubMessage.Location = New System.Drawing.Point(122, 36)
        Me.lblSubMessage.Name = "lblSubMessage"
        Me.lblSubMessage.Size = New System.Drawing.Size(304, 105)
        Me.lblSubMessage.TabIndex = 2
        Me.lblSubMessage.Text = "The server is now being queried. Any individual operation will time out if it fai" & _
            "ls to complete in "
        Me.lblSubMessage.UseWaitCursor = True
        '
        'lblCurrentTask
        '
        Me.lblCurrentTask.Location = New System.Drawing.Point(125, 111)
        Me.lblCurrentTask.Name = "lblCurrentTask"
        Me.lblCurrentTask.Size = New System.Drawing.Size(301, 36)
        Me.lblCurrentTask.TabIndex = 3
        Me.lblCurrentTask.Text = "Current Task: waiting for the programmer to enter text (dynamically set)"
        Me.lblCurrentTask.UseWaitCursor = True
        '
        'frmSynchronousWait
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(438, 153)
        Me.ControlBox = False
        Me.Controls.Add(Me.lblCurrentTask)
        Me.Controls.Add(Me.lblSubMessage)
        Me.Controls.Add(Me.lblMainLabel)
        Me.Controls.Add(Me.PictureBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmSynchronousWait"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Please Wait..."
        Me.UseWaitCursor = True
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Public WithEvents lblMainLabel As System.Windows.Forms.Label
    Public WithEvents lblSubMessage As System.Windows.Forms.Label
    Friend WithEvents lblCurrentTask As System.Windows.Forms.Label
End Class
