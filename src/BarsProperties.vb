''' <summary>
''' Holds docking and hiding flags for a bar; each flag defaults to False.
''' </summary>
Friend Class BarsProperties
    Friend CanUndock As Boolean
    Public CanDockRight As Boolean
    Public CanDockLeft As Boolean
    Public CanHide As Boolean
End Class
