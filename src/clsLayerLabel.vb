''' <summary>
''' Plain holder of label settings as public fields, with no logic of its own.
''' </summary>
Public Class clsLayerLabel
    Public Name As String
    ''' <summary>
    ''' The only field given a default; the others start as Nothing or zero.
    ''' </summary>
    Public State As String = "Hide"
    Public FontFamily As String
    Public Color As Integer
    Public Size As Integer
    Public Justification As String
    Public Position As String
    Public LabelField As Integer

End Class
