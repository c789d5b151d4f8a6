<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmKmlAction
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
        Me.btnGoogleEarth = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.btnKmlLocation = New System.Windows.Forms.Button
        Me.btnKmlEmail = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'btnGoogleEarth
        '
        Me.btnGoogleEarth.Image = GlobalResource.network_36
        Me.btnGoogleEarth.Location = New System.Drawing.Point(20, 12)
        Me.btnGoogleEarth.Name = "btnGoogleEarth"
        Me.btnGoogleEarth.Size = New System.Drawing.Size(47, 45)
        Me.btnGoogleEarth.TabIndex = 0
        Me.btnGoogleEarth.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(73, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(152, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Open this Map in Google Earth"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(73, 83)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(108, 13)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "Open kml file location"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(73, 138)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(164, 13)
        Me.Label3.TabIndex = 5
        Me.Label3.Text = "Email this Map as kml attachment"
        '
        'btnKmlLocation
        '
        Me.btnKmlLocation.Image = GlobalResource.kmlfolder_36
        Me.btnKmlLocation.Location = New System.Drawing.Point(20, 67)
        Me.btnKmlLocation.Name = "btnKmlLocation"
        Me.btnKmlLocation.Size = New System.Drawing.Size(47, 45)
        Me.btnKmlLocation.TabIndex = 6
        Me.btnKmlLocation.UseVisualStyleBackColor = True
        '
        'btnKmlEmail
        '
        Me.btnKmlEmail.Image = GlobalResource.kmlemail_36
        Me.btnKmlEmail.Location = New System.Drawing.Point(20, 122)
        Me.btnKmlEmail.Name = "btnKmlEmail"
        Me.btnKmlEmail.Size = New System.Drawing.Size(47, 45)
        Me.btnKmlEmail.TabIndex = 7
        Me.btnKmlEmail.UseVisualStyleBackColor = True
        '
        'frmKmlAction
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(261, 179)
        Me.Controls.Add(Me.btnKmlEmail)
        Me.Controls.Add(Me.btnKmlLocation)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnGoogleEarth)
        Me.Name = "frmKmlAction"
        Me.Text = "KML Actions"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnGoogleEarth As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents btnKmlLocation As System.Windows.Forms.Button
    Friend WithEvents btnKmlEmail As System.Windows.Forms.Button
End Class
