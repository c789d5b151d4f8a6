''' <summary>
''' Unit helpers for the map.
''' </summary>
Public Class clsUtilities
    ''' <summary>Metres along the earth's surface per degree of latitude or longitude at the equator.</summary>
    Public Const MetersPerDegree As Double = 111319.49079327357

    ''' <summary>
    ''' A distance in metres as a distance in the map's units (frmMain.Project.MapUnits): decimal
    ''' degrees when the map is in degrees, otherwise the map's linear unit.
    ''' </summary>
    Public Function Meters2DD(ByVal Meters As Double) As Double
        Select Case MapWinGeoProc.UnitConverter.StringToUOM(frmMain.Project.MapUnits)
            Case MapWinGeoProc.UnitOfMeasure.DecimalDegrees : Return Meters / MetersPerDegree
            Case MapWinGeoProc.UnitOfMeasure.Feet : Return Meters / 0.3048
            Case MapWinGeoProc.UnitOfMeasure.Kilometers : Return Meters / 1000
            Case MapWinGeoProc.UnitOfMeasure.Miles : Return Meters / 1609.344
            Case Else : Return Meters
        End Select
    End Function
End Class
