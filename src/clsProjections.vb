' Defines a nested record for one map projection: its main category, category, name and PROJ4
' definition string.
Imports Microsoft.VisualBasic.Compatibility

Partial Public Class clsProjections
   Public Class clsProjection
      Public MainCateg As String
      Public Category As String
      Public Name As String
      Public PROJ4 As String
      Public Sub New(ByVal iMainCateg As String, ByVal iCategory As String, ByVal iName As String, ByVal iPROJ4 As String, ByVal iESRIWKT As String, ByVal iSTDWKT As String)
         MainCateg = iMainCateg
         Category = iCategory
         Name = iName
         PROJ4 = iPROJ4
      End Sub
      ''' <summary>
      ''' Leaves every field Nothing, so callers must assign each one individually.
      ''' </summary>
      Public Sub New()
      End Sub
   End Class
End Class
