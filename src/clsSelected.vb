''' <summary>
''' Pairs a selected feature object with its name, index and ID.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsSelected_NET.clsSelected")> _
Public Class clsSelected
	Public Feature As Object
	Public Name As String
	Public Index As Short
	Public ID As Integer
End Class
