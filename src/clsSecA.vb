''' <summary>
''' Holds one sector's public fields (colour, ID, subject type, overlay, selection flag and map
''' point) and three collections for lines, angles and types, which the constructor creates empty.
''' </summary>
<System.Runtime.InteropServices.ProgId("clsSecA_NET.clsSecA")> _
Public Class clsSecA
	Public SecColor As Integer
	Public SectorLines As Collection
	Public SectorAngles As Collection
	Public SectorTypes As Collection
	Public Overlay As String
	Public SectorID As Short
	Public SubjectType As String
	Public Selected As Boolean
	Public MapPnt As MapWinGIS.Point
	Private Sub Class_Initialize_Renamed()
		SectorLines = New Collection
		SectorAngles = New Collection
		SectorTypes = New Collection
	End Sub
	Public Sub New()
		MyBase.New()
		Class_Initialize_Renamed()
	End Sub
End Class
