' Holds one text item's content, styling, x,y position and overlay name as public fields, with no
' behaviour.
Option Strict Off
Option Explicit On
Public Class clsText
    Public TextID As Integer
    Public Text As String
    Public Color As Integer
    Public Font As String
    Public size As Integer
    Public x As Double
    Public y As Double
    Public Overlay As String
End Class
