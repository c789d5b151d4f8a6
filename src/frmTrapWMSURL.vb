''' <summary>
''' Its only control is the multiline text box, exposed as Friend.
''' </summary>
Public Class frmTrapWMSURL

#Region "Constructors etc"

    Public Sub New()

        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

#End Region


End Class
