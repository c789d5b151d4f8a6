Option Strict On
Option Explicit On

Imports System

'''<summary>
'''  A strongly-typed resource class, for looking up localized strings, etc.
'''</summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Resources.Tools.StronglyTypedResourceBuilder", "2.0.0.0"),  _
 System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
Friend Class GlobalResource
    
    Private Shared resourceMan As System.Resources.ResourceManager
    
    Private Shared resourceCulture As System.Globalization.CultureInfo
    
    <System.Diagnostics.CodeAnalysis.SuppressMessageAttribute("Microsoft.Performance", "CA1811:AvoidUncalledPrivateCode")>  _
    Friend Sub New()
        MyBase.New
    End Sub
    
    '''<summary>
    '''  Returns the cached ResourceManager instance used by this class.
    '''</summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared ReadOnly Property ResourceManager() As System.Resources.ResourceManager
        Get
            If Object.ReferenceEquals(resourceMan, Nothing) Then
                Dim temp As System.Resources.ResourceManager = New System.Resources.ResourceManager("AlteDor.GlobalResource", GetType(GlobalResource).Assembly)
                resourceMan = temp
            End If
            Return resourceMan
        End Get
    End Property
    
    '''<summary>
    '''  Overrides the current thread's CurrentUICulture property for all
    '''  resource lookups using this strongly typed resource class.
    '''</summary>
    <System.ComponentModel.EditorBrowsableAttribute(System.ComponentModel.EditorBrowsableState.Advanced)>  _
    Friend Shared Property Culture() As System.Globalization.CultureInfo
        Get
            Return resourceCulture
        End Get
        Set
            resourceCulture = value
        End Set
    End Property
    
    Friend Shared ReadOnly Property _select() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("_select", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property AboutICPro() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("AboutICPro", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property compass10() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("compass10", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ConnectGPS_16x16() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("ConnectGPS_16x16", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property CustomProjection_Text() As String
        Get
            Return ResourceManager.GetString("CustomProjection.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property DisableDynamicVis_Text() As String
        Get
            Return ResourceManager.GetString("DisableDynamicVis.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property google_earth_email() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("google_earth_email", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property google_earth_email_new() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("google_earth_email_new", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property google_earth_icon() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("google_earth_icon", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property GPSInformation4() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("GPSInformation4", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property HelpButtonBlue_16x16() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("HelpButtonBlue_16x16", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoFullExtent() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoFullExtent", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoLayerAdd() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoLayerAdd", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoLayerClear() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoLayerClear", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoLayerRemove() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoLayerRemove", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoNew() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoNew", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoSave() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoSave", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoZoom() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoZoom", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoZoomIn() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoZoomIn", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoZoomLayer() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoZoomLayer", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property icoZoomOut() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("icoZoomOut", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgAbout() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgAbout", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgAdd() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgAdd", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgBookmarkAdd() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgBookmarkAdd", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgBookmarkDelete() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgBookmarkDelete", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgBookmarkView() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgBookmarkView", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgClose() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgClose", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgCollapseAll() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgCollapseAll", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgCopy() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgCopy", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgCopyLegend() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgCopyLegend", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgDelete() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgDelete", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgDown() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgDown", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgExpandAll() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgExpandAll", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgExport() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgExport", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgFlash() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgFlash", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgFolder() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgFolder", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgGroupAdd() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgGroupAdd", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgGroupRemove() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgGroupRemove", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgHelp() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgHelp", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgHistory() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgHistory", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgInfo() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgInfo", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgKeyboard() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgKeyboard", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgLabel() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgLabel", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgLayerAdd() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgLayerAdd", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgLayerClear() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgLayerClear", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgLayerRemove() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgLayerRemove", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgMap() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgMap", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgMapExtents() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgMapExtents", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgMapPreview() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgMapPreview", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgMapScale() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgMapScale", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgMetadata() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgMetadata", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgNew() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgNew", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgOpenGroup() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgOpenGroup", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgPanels() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgPanels", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgPlugin() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgPlugin", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgPluginDisabled() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgPluginDisabled", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgPluginEdit() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgPluginEdit", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgPluginSub() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgPluginSub", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgPrinter() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgPrinter", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgProperties() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgProperties", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgRelabel() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgRelabel", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgSave() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgSave", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgSaveAs() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgSaveAs", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgScale() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgScale", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgScripts() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgScripts", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgSettings() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgSettings", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgTableEditor() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgTableEditor", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgUp() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgUp", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgUpdate() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgUpdate", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgWelcome() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgWelcome", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgZoomExtent() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgZoomExtent", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgZoomIn() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgZoomIn", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgZoomOut() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgZoomOut", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property imgZoomToLayer() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("imgZoomToLayer", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property IncidentCommander_SplashScreen2() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("IncidentCommander_SplashScreen2", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property Inet() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("Inet", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property kmlemail_36() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("kmlemail_36", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property kmlfolder_36() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("kmlfolder_36", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property LegendName_Text() As String
        Get
            Return ResourceManager.GetString("LegendName.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property LogNMEASentences16x16_2() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("LogNMEASentences16x16_2", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property LogTracks16x16_2() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("LogTracks16x16_2", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property mnuLayerAdd() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("mnuLayerAdd", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property mnuLayerClear() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("mnuLayerClear", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property mnuLayerRemove() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("mnuLayerRemove", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property mnuShowScaleBar_Text() As String
        Get
            Return ResourceManager.GetString("mnuShowScaleBar.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgAreaDrawnPolygon_Text() As String
        Get
            Return ResourceManager.GetString("msgAreaDrawnPolygon.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgBadUsernamePassword_Text() As String
        Get
            Return ResourceManager.GetString("msgBadUsernamePassword.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgChangeLanguage_Text() As String
        Get
            Return ResourceManager.GetString("msgChangeLanguage.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgChangeLanguage_Title() As String
        Get
            Return ResourceManager.GetString("msgChangeLanguage.Title", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgClearLayers_Text() As String
        Get
            Return ResourceManager.GetString("msgClearLayers.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgClickNextPoint_Text() As String
        Get
            Return ResourceManager.GetString("msgClickNextPoint.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgCustomProjection_Text() As String
        Get
            Return ResourceManager.GetString("msgCustomProjection.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgDataSubmitted_Text() As String
        Get
            Return ResourceManager.GetString("msgDataSubmitted.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgDistanceStartOver_Text() As String
        Get
            Return ResourceManager.GetString("msgDistanceStartOver.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgDropMissingLayer_Text() As String
        Get
            Return ResourceManager.GetString("msgDropMissingLayer.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgDropMissingLayer_Title() As String
        Get
            Return ResourceManager.GetString("msgDropMissingLayer.Title", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgError_Text() As String
        Get
            Return ResourceManager.GetString("msgError.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgErrorSavingImage_Text() As String
        Get
            Return ResourceManager.GetString("msgErrorSavingImage.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgFileName_Text() As String
        Get
            Return ResourceManager.GetString("msgFileName.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgFindDocumentation_Text() As String
        Get
            Return ResourceManager.GetString("msgFindDocumentation.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgFindTutorials_Text() As String
        Get
            Return ResourceManager.GetString("msgFindTutorials.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgGarbledServerResponse_Text() As String
        Get
            Return ResourceManager.GetString("msgGarbledServerResponse.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgHandleShortcutKeys_Text() As String
        Get
            Return ResourceManager.GetString("msgHandleShortcutKeys.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgHelpfileDoesNotExist_Text() As String
        Get
            Return ResourceManager.GetString("msgHelpfileDoesNotExist.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgHttpStatusCodeElse_Text() As String
        Get
            Return ResourceManager.GetString("msgHttpStatusCodeElse.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgHttpStatusCodeNotFound_Text() As String
        Get
            Return ResourceManager.GetString("msgHttpStatusCodeNotFound.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgHttpStatusCodeRedirect_Text() As String
        Get
            Return ResourceManager.GetString("msgHttpStatusCodeRedirect.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgIgnoreScript_Text() As String
        Get
            Return ResourceManager.GetString("msgIgnoreScript.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgIncomplete_Text() As String
        Get
            Return ResourceManager.GetString("msgIncomplete.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgLegendLayerDoubleClick_Text() As String
        Get
            Return ResourceManager.GetString("msgLegendLayerDoubleClick.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgModuleName_Text() As String
        Get
            Return ResourceManager.GetString("msgModuleName.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgModulesInfo_Text() As String
        Get
            Return ResourceManager.GetString("msgModulesInfo.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgNewLayerProjection_Text() As String
        Get
            Return ResourceManager.GetString("msgNewLayerProjection.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgNoConnection_Text() As String
        Get
            Return ResourceManager.GetString("msgNoConnection.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgOverwriteCurrentlyLoadedScript_Text() As String
        Get
            Return ResourceManager.GetString("msgOverwriteCurrentlyLoadedScript.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgPanelArea_Text() As String
        Get
            Return ResourceManager.GetString("msgPanelArea.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgPanelAreaClick_Text() As String
        Get
            Return ResourceManager.GetString("msgPanelAreaClick.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgPanelDistance_Text() As String
        Get
            Return ResourceManager.GetString("msgPanelDistance.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgPath_Text() As String
        Get
            Return ResourceManager.GetString("msgPath.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgPerformanceInfo_Text() As String
        Get
            Return ResourceManager.GetString("msgPerformanceInfo.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgPrivateMemory_Text() As String
        Get
            Return ResourceManager.GetString("msgPrivateMemory.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgProjectInsufficientAccess_Text() As String
        Get
            Return ResourceManager.GetString("msgProjectInsufficientAccess.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgProjectInsufficientAccess_Title() As String
        Get
            Return ResourceManager.GetString("msgProjectInsufficientAccess.Title", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgProjection_Text() As String
        Get
            Return ResourceManager.GetString("msgProjection.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgProjectProjection_Text() As String
        Get
            Return ResourceManager.GetString("msgProjectProjection.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgProjectReadOnly_Text() As String
        Get
            Return ResourceManager.GetString("msgProjectReadOnly.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgProjectReadOnly_Title() As String
        Get
            Return ResourceManager.GetString("msgProjectReadOnly.Title", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgRemoveGroup_Text() As String
        Get
            Return ResourceManager.GetString("msgRemoveGroup.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgRemoveOverlay_Text() As String
        Get
            Return ResourceManager.GetString("msgRemoveOverlay.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgReprojectedGridDoesNotExists_Text() As String
        Get
            Return ResourceManager.GetString("msgReprojectedGridDoesNotExists.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgSaveCurrentScript_Text() As String
        Get
            Return ResourceManager.GetString("msgSaveCurrentScript.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgSaveInMemoryLayer_Text() As String
        Get
            Return ResourceManager.GetString("msgSaveInMemoryLayer.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgSaveInMemoryLayer_Title() As String
        Get
            Return ResourceManager.GetString("msgSaveInMemoryLayer.Title", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgSaveProject1_Text() As String
        Get
            Return ResourceManager.GetString("msgSaveProject1.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgSaveProject2_Text() As String
        Get
            Return ResourceManager.GetString("msgSaveProject2.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgScriptError_Text() As String
        Get
            Return ResourceManager.GetString("msgScriptError.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgScriptNotExists_Text() As String
        Get
            Return ResourceManager.GetString("msgScriptNotExists.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsArrowDown_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsArrowDown.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsArrowLeft_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsArrowLeft.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsArrowRight_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsArrowRight.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsArrowUp_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsArrowUp.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlArrows_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlArrows.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlC_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlC.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlEnter_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlEnter.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlF4_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlF4.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlH_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlH.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlHome_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlHome.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlI_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlI.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlO_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlO.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlP_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlP.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlS_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlS.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlShiftI_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlShiftI.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlShiftO_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlShiftO.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlShiftP_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlShiftP.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsCtrlSpace_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsCtrlSpace.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsDel_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsDel.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsHome_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsHome.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsIns_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsIns.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsMinus_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsMinus.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsPageDown_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsPageDown.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsPageUp_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsPageUp.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsPlus_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsPlus.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgShortcutsTitle_Text() As String
        Get
            Return ResourceManager.GetString("msgShortcutsTitle.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgSubmittedSuccessfully_Text() As String
        Get
            Return ResourceManager.GetString("msgSubmittedSuccessfully.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgTotalCpuTime_Text() As String
        Get
            Return ResourceManager.GetString("msgTotalCpuTime.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgTotalUserModeCpuTime_Text() As String
        Get
            Return ResourceManager.GetString("msgTotalUserModeCpuTime.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgUpdateToolNotFound_Text() As String
        Get
            Return ResourceManager.GetString("msgUpdateToolNotFound.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgVersion_Text() As String
        Get
            Return ResourceManager.GetString("msgVersion.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property msgVirtualMemory_Text() As String
        Get
            Return ResourceManager.GetString("msgVirtualMemory.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property network_36() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("network_36", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property No_Inet() As System.Drawing.Icon
        Get
            Dim obj As Object = ResourceManager.GetObject("No_Inet", resourceCulture)
            Return CType(obj,System.Drawing.Icon)
        End Get
    End Property
    
    Friend Shared ReadOnly Property OverlayLegend_Text() As String
        Get
            Return ResourceManager.GetString("OverlayLegend.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property pan_16x16() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("pan_16x16", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PluginPropertyAuthor_Text() As String
        Get
            Return ResourceManager.GetString("PluginPropertyAuthor.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PluginPropertyBuildDate_Text() As String
        Get
            Return ResourceManager.GetString("PluginPropertyBuildDate.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PluginPropertyDescription_Text() As String
        Get
            Return ResourceManager.GetString("PluginPropertyDescription.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PluginPropertyName_Text() As String
        Get
            Return ResourceManager.GetString("PluginPropertyName.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property PluginPropertyVersion_Text() As String
        Get
            Return ResourceManager.GetString("PluginPropertyVersion.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property sbContextMenu_ChangeUnits_Text() As String
        Get
            Return ResourceManager.GetString("sbContextMenu_ChangeUnits.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property sbContextMenu_ChooseBackcolor_Text() As String
        Get
            Return ResourceManager.GetString("sbContextMenu_ChooseBackcolor.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property sbContextMenu_ChooseForecolor_Text() As String
        Get
            Return ResourceManager.GetString("sbContextMenu_ChooseForecolor.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property sbContextMenu_LowerLeft_Text() As String
        Get
            Return ResourceManager.GetString("sbContextMenu_LowerLeft.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property sbContextMenu_LowerRight_Text() As String
        Get
            Return ResourceManager.GetString("sbContextMenu_LowerRight.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property sbContextMenu_UpperLeft_Text() As String
        Get
            Return ResourceManager.GetString("sbContextMenu_UpperLeft.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property sbContextMenu_UpperRight_Text() As String
        Get
            Return ResourceManager.GetString("sbContextMenu_UpperRight.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property script_code() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("script_code", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property table_edit() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("table_edit", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property titleClearLayers_Text() As String
        Get
            Return ResourceManager.GetString("titleClearLayers.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property titleNoConnection_Text() As String
        Get
            Return ResourceManager.GetString("titleNoConnection.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property titleRemoveGroup_Text() As String
        Get
            Return ResourceManager.GetString("titleRemoveGroup.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property ToolStripMenuItem6_Text() As String
        Get
            Return ResourceManager.GetString("ToolStripMenuItem6.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property TrackPointer10() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("TrackPointer10", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property UserDefined_Text() As String
        Get
            Return ResourceManager.GetString("UserDefined.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property WarningNoProjectionOnLayer_Text() As String
        Get
            Return ResourceManager.GetString("WarningNoProjectionOnLayer.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property WarningProjectionMismatch_Text() As String
        Get
            Return ResourceManager.GetString("WarningProjectionMismatch.Text", resourceCulture)
        End Get
    End Property
    
    Friend Shared ReadOnly Property zoom() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("zoom", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property zoom_in() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("zoom_in", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property zoom_next() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("zoom_next", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property zoom_out() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("zoom_out", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
    
    Friend Shared ReadOnly Property zoom_preview() As System.Drawing.Bitmap
        Get
            Dim obj As Object = ResourceManager.GetObject("zoom_preview", resourceCulture)
            Return CType(obj,System.Drawing.Bitmap)
        End Get
    End Property
End Class
