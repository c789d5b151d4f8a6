''' <summary>
''' A waiting form that shows its timeout in seconds and remembers its screen bounds for the current
''' user across runs. The constructor converts the timeout. Load appends it to the sub-message label
''' and restores location and size from four registry values named after the form plus _x, _y, _w
''' and _h. Move and Resize write the same four values back, but only once Load has set the loaded
''' flag and while the form is visible and not minimized.
''' </summary>
Public Class frmSynchronousWait
    Private m_TimeoutLength As Integer
    ' Mono raises Move before Load; bounds are stored only once Load has read the stored ones.
    Private m_Loaded As Boolean

    Public Sub New(ByVal TimeoutLength As Integer)
        InitializeComponent()

        ' The `/` operator yields a Double, and assigning it to an Integer rounds half to even, so
        ' 2500 becomes 2 and 3500 becomes 4.
        m_TimeoutLength = TimeoutLength / 1000
    End Sub

    Private Sub frmSynchronousWait_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim regKey As Microsoft.Win32.RegistryKey
        Me.lblSubMessage.Text += m_TimeoutLength.ToString & " seconds."
        Try
            regKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\\AlteDorODP", False)
            ' `And` does not short-circuit, so all four values are read. A missing key or value
            ' throws on `ToString`, the empty Catch swallows it, and the designer bounds stay.
            If regKey.GetValue(Me.Name & "_x").ToString <> "" _
                And regKey.GetValue(Me.Name & "_y").ToString <> "" _
                And regKey.GetValue(Me.Name & "_w").ToString <> "" _
                And regKey.GetValue(Me.Name & "_h").ToString <> "" Then
                ' Values are written as integers and parsed invariantly, so saved bounds read
                ' back unchanged. Manual keeps the centred start position from replacing them.
                Me.StartPosition = FormStartPosition.Manual
                Me.Location = New System.Drawing.Point(Double.Parse(regKey.GetValue(Me.Name & "_x").ToString, System.Globalization.CultureInfo.InvariantCulture()), Double.Parse(regKey.GetValue(Me.Name & "_y").ToString, System.Globalization.CultureInfo.InvariantCulture()))
                Me.Size = New System.Drawing.Size(Double.Parse(regKey.GetValue(Me.Name & "_w").ToString, System.Globalization.CultureInfo.InvariantCulture()), Double.Parse(regKey.GetValue(Me.Name & "_h").ToString, System.Globalization.CultureInfo.InvariantCulture()))
            End If
            regKey.Close()
        Catch
        End Try
        ' This is set outside the Try, so saving starts even when restoring failed.
        m_Loaded = True
    End Sub

    Private Sub form_Move(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Move
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\\AlteDorODP")
        ' All four values are written on every event, so the set Load requires is always complete.
        If m_Loaded And Me.Visible = True And Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
            regKey.SetValue(Me.Name & "_x", Me.Location.X)
            regKey.SetValue(Me.Name & "_y", Me.Location.Y)
            regKey.SetValue(Me.Name & "_w", Me.Size.Width)
            regKey.SetValue(Me.Name & "_h", Me.Size.Height)
        End If
        regKey.Close()
    End Sub

    Private Sub form_Resize(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Resize
        Dim regKey As Microsoft.Win32.RegistryKey
        regKey = Microsoft.Win32.Registry.CurrentUser.CreateSubKey("Software\\AlteDorODP")
        If m_Loaded And Me.Visible = True And Me.WindowState <> System.Windows.Forms.FormWindowState.Minimized Then
            regKey.SetValue(Me.Name & "_x", Me.Location.X)
            regKey.SetValue(Me.Name & "_y", Me.Location.Y)
            regKey.SetValue(Me.Name & "_w", Me.Size.Width)
            regKey.SetValue(Me.Name & "_h", Me.Size.Height)
        End If
        regKey.Close()
    End Sub
End Class
