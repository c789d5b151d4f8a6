''' <summary>
''' A SPOT satellite beacon: its call sign, IDs, parsing rule and how it is shown on the map.
''' </summary>
Public Class clsSpot
    Public ICCallSign As String
    Public Description As String
    Public EmailAddress As String
    Public SpotID As String
    Public UnitID As String
    Public ParsingRule As String
    Public SpotCharFont As String
    Public pColor As Integer
    Public SpotCharSize As Integer
    Public Visible As Boolean
    Public ShowCallSign As Boolean
    Public LogMessages As Boolean
    Public SpotChar As Short
End Class
