''' <summary>
''' A form that holds only a picture box filling the whole client area.
''' </summary>
Public Class frmImageTest

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

End Class
