' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.RadioButtonArray (the VB6 compatibility
' library is not to be had here): a control array of radio buttons reached by index.
Namespace Microsoft.VisualBasic.Compatibility.VB6
    Public Class RadioButtonArray
        Inherits System.ComponentModel.Component

        Private ReadOnly m_items As New Dictionary(Of Short, RadioButton)

        Public Sub New(ByVal Container As System.ComponentModel.IContainer)
            If Container IsNot Nothing Then Container.Add(Me)
        End Sub

        Public Sub SetIndex(ByVal o As RadioButton, ByVal Index As Short)
            m_items(Index) = o
        End Sub

        Default Public ReadOnly Property Item(ByVal Index As Short) As RadioButton
            Get
                Return m_items(Index)
            End Get
        End Property
    End Class
End Namespace
