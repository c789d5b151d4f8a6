''' <summary>
''' Holds a font name and a character number as public fields with no logic, and carries a COM
''' ProgId.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsFontSymbol_NET.clsFontSymbol")> Public Class clsFontSymbol
    Public CharNumber As Short
    Public FontName As String
End Class
