''' -----------------------------------------------------------------------------
''' <summary>
''' Creates a ColorPickerColumn type column
''' </summary>
''' <remarks>
''' This class is derived from the standard datagridviewbuttoncolumn.
''' </remarks>
''' -----------------------------------------------------------------------------
Public Class ColorPickerColumn
    Inherits DataGridViewButtonColumn

    ''' <summary>
    ''' Adds nothing to the base constructor, so cells and painting are those of
    ''' DataGridViewButtonColumn.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

End Class
