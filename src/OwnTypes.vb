''' <summary>
''' Types that Module1 and TempSelect name but use no member of.
''' </summary>
Public Class LayerDef
End Class

Public Class clsODPMWInterface
End Class

''' <summary>Progress callback handed to Shapefile.Open.</summary>
Public Class MainControl
End Class

Public Class clsPntInt
End Class
