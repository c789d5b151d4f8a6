''' <summary>
''' The program's start: sets up the state the other files read, then shows the main window.
''' </summary>
Module modMain
    ''' <summary>
    ''' The main window. Its class has another name, so that the files' bare frmMain reaches this
    ''' instance rather than a default instance of a form class.
    ''' </summary>
    Public frmMain As frmGISMain

    Public Sub Main()
        Application.EnableVisualStyles()
        AddHandler Application.ThreadException, AddressOf New clsUnhandledExceptionHandler().OnThreadException
        Setup()
        AddHandler Application.Idle, AddressOf EnableAfterModal
        Application.Run(frmMain)
    End Sub

    ''' <summary>
    ''' Under Mono a modal dialog that ends by hiding itself (as most of the program's dialogs do)
    ''' leaves the window under it disabled. When idle, the topmost visible modal window, or every
    ''' window when none is modal, is enabled again.
    ''' </summary>
    Private Sub EnableAfterModal(ByVal sender As Object, ByVal e As EventArgs)
        Dim top As Form = Application.OpenForms.Cast(Of Form)().LastOrDefault(Function(f) f.Visible AndAlso f.Modal)
        For Each f As Form In Application.OpenForms
            If f.Visible AndAlso Not f.Enabled AndAlso (top Is Nothing OrElse f Is top) Then f.Enabled = True
        Next
    End Sub

    ''' <summary>
    ''' Creates the Module1 collections that are declared without New, puts the four default point
    ''' symbols first in FontSymbols (AppOptions saves the list from the fifth on), loads the options
    ''' from the INI file beside the program and the configuration, sets the call-sign and GPS
    ''' coordinate systems they name, and creates the main window.
    ''' </summary>
    Public Sub Setup()
        pAreasCol = New Collection
        pTrailsCol = New Collection
        pConRingCol = New Collection
        pConRingBehavCol = New Collection
        pCapturedSpotCol = New Collection
        pBearingCol = New Collection
        pPntIntCol = New Collection
        pTextCol = New Collection
        pArcCol = New Collection
        pPolyCol = New Collection
        pSectorAngleCol = New Collection
        pCallAssCol = New Collection
        pDefaultAreasCol = New Collection
        pDefaultAreas_Deleted = New Collection
        pMissionAreas_Deleted = New Collection
        pDefaultRoutes_Deleted = New Collection
        pMissionRoutes_Deleted = New Collection
        pGpsPointsCol = New Collection
        pTrackingUnitsCol = New Collection
        pGridLinesX = New Collection
        pGridLinesY = New Collection
        pGridPointsX = New Collection
        pGridPointsY = New Collection
        pGridTextX = New Collection
        pGridTextY = New Collection
        pUTMLines = New Collection
        pLatLonLines = New Collection
        FontList = New Collection
        pWMSLayers = New Collection
        pReceivedMessages = New Collection
        pDefaultReceivedMessages = New Collection
        pMissionReceivedMessages = New Collection
        pSpotReceivedMessages = New Collection
        pGpsUnitsCol = New Collection

        ProgramPath = My.Application.Info.DirectoryPath
        DefaultMapPath = ProgramPath & "\DefaultMap"
        MapType = "DEFAULT"
        Options = New AppOptions
        Options.IniName = ProgramPath & "\AlteDor.ini"
        For Each ch As Short In New Short() {108, 110, 117, 115}
            FontSymbols.Add(New clsFontSymbol With {.FontName = "D050000L", .CharNumber = ch})
        Next
        Options.Load()
        Dim config As New XmlProjectFile
        config.LoadConfig()
        SetCallSignCoordSys()
        SetGPSCoordSys()

        frmMain = New frmGISMain
    End Sub
End Module
