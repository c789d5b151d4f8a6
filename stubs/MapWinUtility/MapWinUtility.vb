' Stand-in for MapWindow's MapWinUtility library (not served by any registry): the colour
' conversions and the message logger the program calls.
Imports Microsoft.VisualBasic

Namespace MapWinUtility
    Public Class Colors
        ''' <summary>The colour as R + 256 G + 65536 B.</summary>
        Public Shared Function ColorToInteger(ByVal c As Color) As Integer
            Return CInt(c.R) + 256 * CInt(c.G) + 65536 * CInt(c.B)
        End Function

        Public Shared Function IntegerToColor(ByVal Value As Integer) As Color
            Return Color.FromArgb(255, Value And &HFF, (Value >> 8) And &HFF, (Value >> 16) And &HFF)
        End Function
    End Class

    Public Class Logger
        ''' <summary>Shows the message to the user.</summary>
        Public Shared Function Msg(ByVal Text As String, Optional ByVal Style As MsgBoxStyle = MsgBoxStyle.OkOnly) As MsgBoxResult
            Return MsgBox(Text, Style, "GIS Module")
        End Function
    End Class
End Namespace
