' Holds the program-wide shared state for a MapWinGIS mapping application, together with the
' helper routines that work on that state. The state covers collections of map objects (trails,
' areas, call assignments, GPS units), PROJ.4 coordinate-system definitions, paths, flags and
' options. The helpers merge collections, convert strings to numbers and booleans, read and write
' the INI file at IniPath, open or create shapefiles with a fixed attribute schema, and reproject
' shapes between LatDisplay and WorldDisplay. Set Options, IniPath, LatDisplay and WorldDisplay
' before calling the routines that read them. Many routines catch errors, show a message box and
' return Nothing or a default value rather than raising the error.
Option Strict Off
Option Explicit On

Imports MapWinGIS
Imports VB = Microsoft.VisualBasic
Imports System.IO
Imports ADODB

Module Module1

    ''' <summary>
    ''' Short codes for distance units, one value each from 0 to 3.
    ''' </summary>
    Public Const suMiles As Short = 0
    Public Const suFeet As Short = 1
    Public Const suMeters As Short = 2
    Public Const suKm As Short = 3
    Public oLayerPosStart As Integer
    Public oLayerGroupStart As Integer

    Public cnn1 As ADODB.Connection
    Public SerialPortReceiving As Boolean = False


    ''' <summary>
    ''' Collections declared without New start as Nothing and must be created before the helpers
    ''' read them. GetAllAreas reads pAreasCol and pDefaultAreasCol, and GetAllTrails reads
    ''' pTrailsCol whenever Mission is above zero.
    ''' </summary>
    Public pAreasCol As Collection 'collection of areas
    Public pTrailsCol As Collection 'collection of trails
    Public pConRingCol As Collection 'collection of containment rings
    Public pConRingBehavCol As Collection 'collection of containment ring behaviors
    Public pCapturedSpotCol As Collection 'collection of captured spot units
    Public pBearingCol As Collection 'collection of bearing lines
    Public pPntIntCol As Collection 'collection of points of intersection
    Public pTextCol As Collection
    Public pArcCol As Collection
    Public pPolyCol As Collection
    Public pSectorAngleCol As Collection 'collection of sectors
    ''' <summary>
    ''' GetCallAss searches this collection in order and returns the first item whose CallName
    ''' matches, so with duplicate names only the earliest is ever found.
    ''' </summary>
    Public pCallAssCol As Collection 'collection of call assignments
    Public pDefaultAreasCol As Collection 'collection of default areas
    Public pDefaultAreas_Deleted As Collection
    Public pMissionAreas_Deleted As Collection
    Public pDefaultRoutes_Deleted As Collection
    Public pMissionRoutes_Deleted As Collection
    ''' <summary>
    ''' Created with New, so GetAllTrails can take its Count even before any trail has been added.
    ''' </summary>
    Public pDefaultTrailsCol As New Collection 'collection of default trails
    Public pTransmittedUnitsCurrent As New Collection
    Public pBeaconsCurrent As New Collection
    Public pBeaconEmailsCol As New Collection
    Public pMessageEmailsCol As New Collection
    Public pRingCol As New Collection
    Public pGpsPointsCol As Collection 'collection of real-time GPS marker symbols
    Public pTrackingUnitsCol As Collection 'collection of real-time GPS tracking units
    Public GpsStale As Integer
    Public GpsAged As Integer
    Public pGridLinesX As Collection
    Public pGridLinesY As Collection
    Public pGridPointsX As Collection
    Public pGridPointsY As Collection
    Public pGridTextX As Collection
    Public pGridTextY As Collection
    Public pUTMLines As Collection
    Public pLatLonLines As Collection
    Public pKMLEmailsCol As New Collection
    Public pMsgEmailsCol As New Collection
    Public FontList As Collection ' snapit mod
    Public pWMSLayers As Collection
    Public pReceivedMessages As Collection
    Public pDefaultReceivedMessages As Collection
    Public pMissionReceivedMessages As Collection
    Public pSpotReceivedMessages As Collection
    Public pMsgReceiveDuration As Long
    Public pGpsUnitsCol As Collection
    Public setExt As Boolean = False
    Public PntMoveCounter As Integer = 0
    Public DataDisplayDlg As frmDataCon
    Public Day_Renamed As Short

    Public UTMDisplay As String 'these variables store the current coordinate system
    Public WorldDisplay As String 'these variables store the current coordinate system
    ''' <summary>
    ''' LatDisplay is the source definition for GetProjShape and GetUTMShape and the target for
    ''' GetLatLonShape, while WorldDisplay is the other side of each of those projections. Both must
    ''' hold valid PROJ.4 strings before any shape is reprojected.
    ''' </summary>
    Public LatDisplay As String
    ''' <summary>
    ''' SetCallSignCoordSys and SetGPSCoordSys fill these two from the EPSG codes in Options,
    ''' falling back to a UTM zone 10 NAD83 definition.
    ''' </summary>
    Public CallSignDisplay As String
    Public GPSDisplay As String
    Public CallSignDefProjNumber As Integer
    Public GPSDefProjNumber As Integer

    Public MapDatum As String 'this stores the current map datum (NAD27 or NAD83)

    Public ProgramPath As String 'stores the path of the currently executing EXE
    Public MissionMapPath As String
    Public DefaultMapPath As String
    Public CurrentMapPath As String
    Public CurrentMapName As String 'name of current AlteDor map (no extension)
    Public CurrentOverlayPath As String
    Public MapType As String 'stores "OVERLAY" or "BASE"
    Public MapSaved As Boolean
    Public CurrentMap As String

    Public MissionName As String
    Public MissionTitle As String

    Public Mission As Short 'if 0 then no mission, else the number if the module item

    ''' <summary>
    ''' GetValue and SetValue pass this path on every call, so it has to be set before either of
    ''' them runs.
    ''' </summary>
    Public IniPath As String
    ''' <summary>
    ''' SetCallSignCoordSys and SetGPSCoordSys read CallSignProjection and GPSProjection from this
    ''' object, so it must be assigned before they run.
    ''' </summary>
    Public Options As AppOptions ' MapWinIO mod
    Public SelectedObj As clsSelected ' MapWinIO mod

    Public GeoCoordsysNumbers() As Integer ' snapit mod
    Public GeoCoordsysNames() As String ' snapit mod
    Public ProjCoordsysNumbers() As String ' snapit mod
    Public ProjCoordsysNames() As String ' snapit mod

    Public CallSignsSkipped As Boolean

    Public Panning As Boolean

    Public DefaultZone As Short

    Public ShowRoutes As Boolean
    Public ShowAreas As Boolean
    Public ShowCallSigns As Boolean

    Public MaxPOA As Single
    Public MinPOA As Single
    Public MaxPDEN As Single
    Public MinPDEN As Single

    Public DebugLine As String

    Public LatLongProjection As String
    Public UTMProjection As String

    Public UnitsTracking As Integer
    Public TrackingLicenses As Integer
    Public BeaconsTracking As Integer = 0
    Public ForwardingEnabled As Boolean = False

    Public BufferArea As String
    Public BufferLength As String
    Public BufferLengthNaut As String
    Public BufferWidth As String
    Public BufferTitle As String

    Public NewTrack As Boolean = True
    Public NewTrackFile As Boolean = True
    Public EmailConnectAttempts As Integer = 0
    Public EmailLoginAttempts As Integer = 0

    Public GpsConfigFile As String 'path to GPS mapping config file

    Public thr As System.Threading.Thread

    ''' <summary>
    ''' Builds a new Collection holding references to the trails of exactly one source: the mission
    ''' trails when a mission is open, otherwise the default trails.
    ''' </summary>
    Public Function GetAllTrails() As Collection
        'RETURNS:   collection of clsTrail objects
        'PURPOSE:   returns all trails in mission and/or 72-hr collections

        Dim i As Short
        Dim pTrail As clsTrail
        Dim EmptyColl As New Collection

        ' Mission holds 0 when no mission is open, so any positive value selects pTrailsCol, which
        ' must already exist.
        If Mission > 0 Then
            'HAVE A MISSION SO CHECK MISSION TRAIL COLLECTION
            For i = 1 To pTrailsCol.Count
                pTrail = pTrailsCol.Item(i)
                EmptyColl.Add(pTrail)
            Next
        Else
            'NO MISSION SO CHECK DEFAULT TRAIL COLLECTION
            For i = 1 To pDefaultTrailsCol.Count
                pTrail = pDefaultTrailsCol.Item(i)
                EmptyColl.Add(pTrail)
            Next
        End If

        ' The result is a separate Collection holding the same trail objects. Adding or removing
        ' items in it leaves the source collection untouched, but edits made to a trail are
        ' shared.
        GetAllTrails = EmptyColl

    End Function

    ''' <summary>
    ''' Unlike GetAllTrails, ignores Mission and always joins both collections, mission areas first.
    ''' For example, 2 mission areas and 3 default areas give 5 items, where items 1 and 2 are the
    ''' mission areas.
    ''' </summary>
    Public Function GetAllAreas() As Collection
        'RETURNS:   collection of clsArea objects
        'PURPOSE:   returns all areas in mission and/or 72-hr collections

        Dim i As Short
        Dim pAreaTmp As clsArea
        Dim EmptyColl As New Collection

        'check if we have mission areas
        For i = 1 To pAreasCol.Count
            pAreaTmp = pAreasCol.Item(i)
            EmptyColl.Add(pAreaTmp)
        Next

        For i = 1 To pDefaultAreasCol.Count
            pAreaTmp = pDefaultAreasCol.Item(i)
            EmptyColl.Add(pAreaTmp)
        Next

        GetAllAreas = EmptyColl

    End Function

    ''' <summary>
    ''' Has no error handler, so a failed EPSG lookup raises to the caller and leaves
    ''' CallSignDisplay unchanged.
    ''' </summary>
    Public Sub SetCallSignCoordSys()
        Dim p2ProjList As New clsA2ProjectionList

        If Options.CallSignProjection <> 0 Then
            ' Element 5 of the array returned for the EPSG code is stored as the display
            ' definition.
            CallSignDisplay = p2ProjList.GetProjInfoFromEPSG(Options.CallSignProjection)(5)
        Else
            ' A code of 0 means no projection was chosen, so the built-in UTM zone 10 GRS80/NAD83
            ' definition in metres is used.
            CallSignDisplay = "+proj=utm +zone=10 +ellps=GRS80 +datum=NAD83 +units=m +no_defs "
        End If

    End Sub

    ''' <summary>
    ''' Works the same way as SetCallSignCoordSys, but for GPSDisplay and Options.GPSProjection, and
    ''' catches errors.
    ''' </summary>
    Public Sub SetGPSCoordSys()
        'save current coordinate system
        On Error GoTo errHand

        Dim p2ProjList As New clsA2ProjectionList

        If Options.GPSProjection <> 0 Then
            GPSDisplay = p2ProjList.GetProjInfoFromEPSG(Options.GPSProjection)(5)
        Else
            GPSDisplay = "+proj=utm +zone=10 +ellps=GRS80 +datum=NAD83 +units=m +no_defs "
        End If
        Exit Sub

' On failure only a message is shown, and GPSDisplay keeps whatever value it had before.
errHand:
        MsgBox("SetGPSCoordSys: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Sub

    ''' <summary>
    ''' Delegates the lookup to clsA2ProjectionList.GetCRSType. An empty answer still returns ""
    ''' after a warning box. An exception shows a message and leaves the result as Nothing.
    ''' </summary>
    Public Function GetCoordSysType(ByVal Code As Integer) As String
        'RETURNS:   STRING
        'PURPOSE:   RETURNS COORDINATE SYSTEM TYPE (UTM, LATLONG, USERDEFINED, UNREFERENCED)

        'This function accepts a projection code and returns the corresponding coord sys type

        On Error GoTo errHand

        Dim sCode As String

        ' The string form of the code is used only in the warning text.
        sCode = CStr(Code)
        Dim p2ProjList As New clsA2ProjectionList

        GetCoordSysType = p2ProjList.GetCRSType(Code)

        If GetCoordSysType = "" Then MsgBox("Could not determine coordinate system type for: " & sCode, MsgBoxStyle.OkOnly, "GIS Module")
        Exit Function

errHand:
        MsgBox("Error in GetCoordSysType: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Function

    ''' <summary>
    ''' Splits on commas, trims each piece and drops empty pieces. For example, "a, b,,c" yields a,
    ''' b and c: the commas at positions 2, 5 and 6 close "a", " b" and an empty piece, and the
    ''' final "c" is added when the last character is reached.
    ''' </summary>
    Public Function ParseText(ByVal Text As String) As Collection
        'RETURNS:   Collection
        'PURPOSE:   RETURN A COLLECTION OF STRINGS BASED ON THE PASSED STRING DELIMITED BY COMMAS

        On Error GoTo errHand

        Dim sChar As String
        Dim n As Short
        Dim nOld As Short
        Dim nComma As Short
        Dim i As Short
        Dim TextTmp As String

        Dim pCol As New Collection

        Text = Trim(Text)
        ' Blank or all-space input returns Nothing rather than an empty Collection, so callers
        ' must test for Nothing before using Count.
        If Text = "" Then Exit Function

        ' nOld holds the position of the previous comma, or 0 at the start, so each piece runs
        ' from nOld + 1 up to the character before the current comma.
        nOld = 0
        For n = 1 To Len(Text)
            sChar = Mid(Text, n, 1)
            If sChar = "," Then
                nComma = n
            Else
                nComma = 0
            End If
            If nComma > 0 Then
                TextTmp = Trim(Mid(Text, nOld + 1, nComma - (nOld + 1)))
                If TextTmp <> "" Then
                    pCol.Add(TextTmp)
                End If
                nOld = nComma
            End If
            ' The last piece has no closing comma, so a virtual comma one past the end closes it.
            ' If the text ends in a comma, that comma has already closed the last piece.
            If n = Len(Text) Then
                If sChar <> "," Then
                    nComma = Len(Text) + 1
                    TextTmp = Trim(Mid(Text, nOld + 1, nComma - (nOld + 1)))
                    If TextTmp <> "" Then
                        pCol.Add(TextTmp)
                    End If
                End If
            End If
        Next

        ParseText = pCol
        Exit Function

errHand:
        MsgBox("Error in ParseText: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Function

    ''' <summary>
    ''' Passes the section, the key, an empty default, a 255 size and IniPath to GetProfileString,
    ''' using the function's own result variable as the receiving argument. Exceptions are reported
    ''' with their stack trace, and the result is left as it stands.
    ''' </summary>
    Public Function GetValue(ByVal Section As String, ByVal KeyName As String) As String
        'RETURNS:   STRING
        'PURPOSE:   RETURNS VALUE FOR AN INI FILE

        Dim NewSection As String

        Try
            NewSection = Section
            GetProfileString(NewSection, KeyName, "", GetValue, 255, IniPath)
        Catch ex As Exception
            MsgBox("Error in GetValue: " & vbCrLf & ex.Message & vbCrLf & ex.StackTrace)
        End Try
    End Function

    ''' <summary>
    ''' The status returned by WriteProfileString is stored in Temp and not checked, so only raised
    ''' errors reach the message box.
    ''' </summary>
    Public Sub SetValue(ByVal Section As String, ByVal KeyName As String, ByVal Value As String)
        'RETURNS:   N/A
        'PURPOSE:   UPDATES AN INI FILE WITH A PASSED VALUE

        Dim Temp As Integer
        Dim NewSection As String

        On Error GoTo errHand
        NewSection = Section
        ' IniPath must be set before this runs.
        Temp = WriteProfileString(NewSection, KeyName, Value, IniPath)
        Exit Sub

errHand:
        MsgBox("Error in SetValue: " & Err.Description, , "GIS Module")
    End Sub

    ''' <summary>
    ''' Expects a list entry with the code in square brackets. For example, "NAD83 / UTM zone 10N
    ''' [26910]" gives "26910", because Mid starts after "[" and takes posEnd - posStart - 1
    ''' characters. Entries without both brackets in that order do not fit this calculation.
    ''' </summary>
    Public Function StripProjCode(ByRef ProjString As String) As String
        'RETURNS:   STRING
        'PURPOSE:   RETURNS THE PJ CODE FROM A SELECTED PROJECTION IN THE LISTBOX

        Dim posEnd As Short
        Dim posStart As Short
        posEnd = InStr(ProjString, "]")
        posStart = InStr(ProjString, "[")

        StripProjCode = Trim(Mid(ProjString, posStart + 1, posEnd - posStart - 1))
    End Function

    ''' <summary>
    ''' Returns the trimmed text before the first "[". For example, "NAD83 / UTM zone 10N [26910]"
    ''' gives "NAD83 / UTM zone 10N". The entry must contain "[".
    ''' </summary>
    Public Function StripProjDesc(ByRef ProjString As String) As String
        'RETURNS:   STRING
        'PURPOSE:   RETURNS THE PROJ DESCRIPTION FROM A SELECTED PROJECTION IN THE LISTBOX

        Dim posStart As Short

        posStart = InStr(ProjString, "[")

        StripProjDesc = Trim(VB.Left(ProjString, posStart - 1))
    End Function

    ''' <summary>
    ''' CDbl parses with the current culture's number format. Any conversion error, including empty
    ''' or non-numeric text, returns Default_Renamed instead of raising.
    ''' </summary>
    Public Function ToDouble(ByVal sValue As String, ByVal Default_Renamed As Double) As Double
        'RETURNS:   DOUBLE
        'PURPOSE:   RETURNS DOUBLE PRESICION VERSION OF PASSED STRING

        On Error GoTo errHand

        ToDouble = CDbl(sValue)

        Exit Function
errHand:
        ToDouble = Default_Renamed
    End Function

    ''' <summary>
    ''' CInt rounds half to even, so "2.5" gives 2 and "3.5" gives 4. Empty, non-numeric or
    ''' out-of-range text returns 0, which cannot be told apart from a real "0".
    ''' </summary>
    Public Function ToInteger(ByVal sValue As String) As Integer
        'RETURNS:   INTEGER
        'PURPOSE:   RETURNS INTEGER VERSION OF PASSED STRING
        On Error GoTo errHand

        ToInteger = CInt(sValue)

        Exit Function

errHand:
        ToInteger = 0
    End Function

    ''' <summary>
    ''' Blank or all-space text returns bDefault. Any other text is True only when it reads "true"
    ''' in any letter case, so "1", "yes" or "True " with a trailing space all give False.
    ''' </summary>
    Public Function ToBoolean(ByVal sValue As String, ByVal bDefault As Boolean) As Boolean
        'RETURNS:   BOOLEAN
        'PURPOSE:   RETURNS BOOLEAN VERSION OF PASSED STRING
        On Error GoTo errHand

        If Trim(sValue) = "" Then
            ToBoolean = bDefault
            Exit Function
        End If

        ' sValue is lowercased but not trimmed here, which is why surrounding spaces make the
        ' comparison fail.
        If LCase(sValue) = "true" Then
            ToBoolean = True
        Else
            ToBoolean = False
        End If

        Exit Function

errHand:
        ToBoolean = False
    End Function

    ''' <summary>
    ''' Produces exactly the "True" and "False" spellings that ToBoolean reads back, so values saved
    ''' this way round-trip through SetValue and GetValue.
    ''' </summary>
    Public Function BoolToString(ByVal bValue As Boolean) As String
        If bValue = True Then
            BoolToString = "True"
        Else
            BoolToString = "False"
        End If
    End Function

    ''' <summary>
    ''' Linear search over pCallAssCol that returns the first exact CallName match. It returns
    ''' Nothing when there is no match, and pCallAssCol must already exist.
    ''' </summary>
    Public Function GetCallAss(ByVal CallName As String) As clsCallAss
        'RETURNS:   clsCallAss object
        'PURPOSE:   RETURNS A CALL ASSIGNMENT OBJECT BY PASSING THE CALL NAME

        Dim n As Short
        Dim pCallAssTmp As clsCallAss

        'LOOP THROUGH COLLECTION OF CALL ASSIGNOBJECTS
        For n = 1 To pCallAssCol.Count
            pCallAssTmp = pCallAssCol.Item(n)
            If pCallAssTmp.CallName = CallName Then
                GetCallAss = pCallAssTmp
                Exit Function
            End If
        Next

        GetCallAss = Nothing

    End Function

    ''' <summary>
    ''' Opens Path\Name.shp with a MainControl callback. When that file is missing and the name ends
    ''' in a recognised type suffix, it instead creates a new empty shapefile through CreateShape.
    ''' Errors show a message and return Nothing.
    ''' </summary>
    Public Function OpenShapefile(ByRef Path As String, ByRef Name As String) As MapWinGIS.ShapefileClass
        On Error GoTo errHand

        Dim pShp As New MapWinGIS.Shapefile
        Dim pFType As MapWinGIS.ShpfileType
        Dim nPos As Short
        Dim FType As String
        Dim FullPath As String
        Dim pCallBack As MainControl

        FType = ""

        'the file type is the suffix after the last underscore of the name
        nPos = InStrRev(Name, "_")
        ' The suffix is taken after the last underscore. For example, "Mission_Routes_LN" gives
        ' "LN", and a name with no underscore leaves FType empty.
        If nPos > 0 Then
            FType = Mid(Name, nPos + 1, Len(Name) - nPos)
        End If

        FullPath = Path & "\" & Name & ".shp"

        ' Creation happens only when the .shp is absent and the suffix, compared in upper case, is
        ' PNT, LN or PLY. Any other case falls through to Open on the full path. A failed
        ' CreateShape makes this function return Nothing.
        If Len(Dir(FullPath)) = 0 AndAlso FType <> "" Then
            If UCase(FType) = "PNT" Then
                pFType = MapWinGIS.ShpfileType.SHP_POINT
                Return CreateShape(Path, Name, pFType)
            End If
            If UCase(FType) = "LN" Then
                pFType = MapWinGIS.ShpfileType.SHP_POLYLINE
                Return CreateShape(Path, Name, pFType)
            End If
            If UCase(FType) = "PLY" Then
                pFType = MapWinGIS.ShpfileType.SHP_POLYGON
                Return CreateShape(Path, Name, pFType)
            End If
        End If

        ' Reached for existing files and for missing files whose suffix is unrecognised or absent.
        pShp = New MapWinGIS.Shapefile
        pCallBack = New MainControl
        pShp.Open(FullPath, pCallBack)

        OpenShapefile = pShp

        Exit Function
errHand:
        MsgBox("Error: " & Err.Description)
    End Function

    ''' <summary>
    ''' Checks with Dir for the .shp, .dbf and .shx files under the same base name and returns True
    ''' only when all three exist. Any error from Dir returns False.
    ''' </summary>
    Private Function ExistsShapefile(ByRef Path As String, ByRef Name As String) As Boolean
        On Error GoTo errHand

        Dim FullPath As String
        Dim DBFPath As String
        Dim SHXPath As String
        Dim NewShapeBln As Boolean

        ExistsShapefile = False

        FullPath = Path & "\" & Name & ".shp"
        DBFPath = Path & "\" & Name & ".dbf"
        SHXPath = Path & "\" & Name & ".shx"

        ' And does not short-circuit, so all three Dir calls run even after one comes back empty.
        If (Dir(FullPath) <> "") And (Dir(DBFPath) <> "") And (Dir(SHXPath) <> "") Then
            ExistsShapefile = True
        End If

        Exit Function

errHand:
        ExistsShapefile = False
    End Function

    ''' <summary>
    ''' Creates a new shapefile of the given type with a fixed attribute layout. Every type gets
    ''' fields 0 to 10. Polylines add elevation fields 11 to 14, and polygons add shading and
    ''' probability fields 11 to 16.
    ''' </summary>
    Private Function CreateShape(ByRef Path As String, ByRef Name As String, ByRef FeatureType As MapWinGIS.ShpfileType) As MapWinGIS.ShapefileClass
        Dim pFld As MapWinGIS.Field
        Dim bln As Boolean

        Dim FullPath As String

        FullPath = Path & "\" & Name & ".shp"

        CreateShape = Nothing

        'create New shapefile
        Dim Shapefile1 As New MapWinGIS.Shapefile
        With Shapefile1
            ' If CreateNew fails, no fields are added and the function returns Nothing.
            If .CreateNew(FullPath, FeatureType) = True Then

                'add fields name, color, IDRec, ID, desc, overlay, radius, other desc, other color, line width, line style
                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "Name"
                    .Type = MapWinGIS.FieldType.STRING_FIELD
                    .Width = 60
                End With
                ' Fields are inserted at consecutive indexes starting at 0, so each field's
                ' position is fixed by the order of these blocks. The boolean results are not
                ' checked.
                bln = .EditInsertField(pFld, 0)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "Color"
                    .Type = MapWinGIS.FieldType.STRING_FIELD
                    .Width = 20
                End With
                bln = .EditInsertField(pFld, 1)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "IDRec"
                    .Type = MapWinGIS.FieldType.INTEGER_FIELD
                    .Width = 10
                End With
                bln = .EditInsertField(pFld, 2)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "ID"
                    .Type = MapWinGIS.FieldType.INTEGER_FIELD
                    .Width = 10
                End With
                bln = .EditInsertField(pFld, 3)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "Desc"
                    .Type = MapWinGIS.FieldType.STRING_FIELD
                    .Width = 60
                End With
                bln = .EditInsertField(pFld, 4)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "Overlay"
                    .Type = MapWinGIS.FieldType.STRING_FIELD
                    .Width = 60
                End With
                bln = .EditInsertField(pFld, 5)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "Radius"
                    .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                    .Width = 10
                End With
                bln = .EditInsertField(pFld, 6)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "OtherDesc"
                    .Type = MapWinGIS.FieldType.STRING_FIELD
                    .Width = 60
                End With
                bln = .EditInsertField(pFld, 7)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "OtherColor"
                    .Type = MapWinGIS.FieldType.STRING_FIELD
                    .Width = 20
                End With
                bln = .EditInsertField(pFld, 8)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "LineWidth"
                    .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                    .Width = 10
                End With
                bln = .EditInsertField(pFld, 9)

                pFld = New MapWinGIS.FieldClass
                With pFld
                    .Name = "LineStyle"
                    .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                    .Width = 10
                End With
                bln = .EditInsertField(pFld, 10)

                'These are the field specific for route type shapefiles:
                If FeatureType = MapWinGIS.ShpfileType.SHP_POLYLINE Then

                    ' Polyline-only fields continue the numbering at index 11, straight after
                    ' LineStyle at index 10.
                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "StartElev"
                        .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 11)

                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "EndElev"
                        .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 12)

                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "DescElev"
                        .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 13)

                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "AscElev"
                        .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 14)

                End If
                'These are specific to area type shapefiles
                If FeatureType = MapWinGIS.ShpfileType.SHP_POLYGON Then

                    ' Polygon-only fields also start at 11. Polylines and polygons therefore share
                    ' index numbers for different fields, and points stop at index 10.
                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "ShadeType"
                        .Type = MapWinGIS.FieldType.INTEGER_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 11)

                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "ShadeColor"
                        .Type = MapWinGIS.FieldType.INTEGER_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 12)

                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "Shading"
                        .Type = MapWinGIS.FieldType.STRING_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 13)

                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "POD"
                        .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 14)

                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "PDEN"
                        .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 15)

                    pFld = New MapWinGIS.FieldClass
                    With pFld
                        .Name = "POS"
                        .Type = MapWinGIS.FieldType.DOUBLE_FIELD
                        .Width = 20
                    End With
                    bln = .EditInsertField(pFld, 16)

                End If

                CreateShape = Shapefile1
            End If
        End With
    End Function

    ''' <summary>
    ''' Builds a new shape of the same type by projecting each vertex from LatDisplay to
    ''' WorldDisplay. The passed shape is only read. Errors show a message and return Nothing.
    ''' </summary>
    Public Function GetProjShape(ByRef Shape As MapWinGIS.Shape) As MapWinGIS.Shape
        'RETURNS:   MapWin.Shape
        'PURPOSE:   RETURNS A SHAPE IN THE CURRENT ALTEDORS COORD SYSTEM BASED ON THE PASSED LATLONG SHAPE

        On Error GoTo errHand

        Dim pShpNew As New MapWinGIS.Shape
        Dim X As Double
        Dim y As Double
        Dim i As Integer
        Dim TempPnt As MapWinGIS.Point

        ' The point branch rebuilds the single point from X and Y only, so its Z is not carried
        ' over, whereas the loop below copies Z for every vertex.
        If Shape.ShapeType = MapWinGIS.ShpfileType.SHP_POINT Then
            X = Shape.Point(0).X
            y = Shape.Point(0).y
            MapWinGeoProc.SpatialReference.ProjectPoint(X, y, LatDisplay, WorldDisplay)
            pShpNew.ShapeType = Shape.ShapeType
            pShpNew.InsertPoint(New MapWinGIS.Point With {.X = X, .Y = y}, 0)
        Else
            pShpNew.ShapeType = Shape.ShapeType
            For i = 0 To Shape.numPoints - 1
                X = Shape.Point(i).X
                y = Shape.Point(i).y
                MapWinGeoProc.SpatialReference.ProjectPoint(X, y, LatDisplay, WorldDisplay)
                TempPnt = New MapWinGIS.Point
                TempPnt.X = X
                TempPnt.y = y
                TempPnt.Z = Shape.Point(i).Z
                pShpNew.InsertPoint(TempPnt, i)
            Next
        End If

        GetProjShape = pShpNew

        Exit Function

errHand:
        MsgBox("Error in GetProjShape: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Function

    ''' <summary>
    ''' The inverse of GetProjShape, projecting from WorldDisplay to LatDisplay. Shape is late-bound
    ''' Object, which Option Strict Off allows, so it must expose ShapeType, Point and numPoints at
    ''' run time.
    ''' </summary>
    Public Function GetLatLonShape(ByRef Shape As Object) As Object 'Shape
        'RETURNS:   Object
        'PURPOSE:   RETURNS A LATLONG SHAPE BASED ON THE PASSED SHAPE IN THE CURRENT ALTEDORS COORD SYSTEM

        On Error GoTo errHand

        Dim pShpNew As New MapWinGIS.Shape
        Dim X As Double
        Dim y As Double
        Dim i As Integer
        Dim TmpPnt As MapWinGIS.Point

        ' As in GetProjShape, a point keeps only X and Y, while multi-vertex shapes keep each
        ' vertex's Z.
        If Shape.ShapeType = MapWinGIS.ShpfileType.SHP_POINT Then
            X = Shape.Point(0).X
            y = Shape.Point(0).y
            MapWinGeoProc.SpatialReference.ProjectPoint(X, y, WorldDisplay, LatDisplay)
            pShpNew.ShapeType = Shape.ShapeType
            pShpNew.InsertPoint(New MapWinGIS.Point With {.X = X, .Y = y}, 0)

        Else

            pShpNew.ShapeType = Shape.ShapeType
            For i = 0 To Shape.numPoints - 1
                X = Shape.Point(i).X
                y = Shape.Point(i).y
                MapWinGeoProc.SpatialReference.ProjectPoint(X, y, WorldDisplay, LatDisplay)
                TmpPnt = New MapWinGIS.Point
                TmpPnt.X = X
                TmpPnt.y = y
                TmpPnt.Z = Shape.Point(i).Z
                pShpNew.InsertPoint(TmpPnt, i)
            Next
        End If

        GetLatLonShape = pShpNew

        Exit Function

errHand:
        MsgBox("Error in GetLatLonShape: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Function

    ''' <summary>
    ''' Projects from WorldDisplay to geographic coordinates on the named datum. The datum is chosen
    ''' by an exact, case-sensitive match on "NAD83", "NAD27", "WGS84" or "WGS72", and any other
    ''' string returns Nothing.
    ''' </summary>
    Public Function GetLatLonShape2(ByRef Shape As Object, ByRef Datum As String) As Object 'Shape
        'RETURNS:   Object
        'PURPOSE:   RETURNS A LATLONG SHAPE IN THE PASSED DATUM BASED ON THE PASSED SHAPE IN THE CURRENT ALTEDORS COORD SYSTEM

        On Error GoTo errHand

        Dim pShpNew As MapWinGIS.Shape
        Dim X As Double
        Dim y As Double
        Dim i As Integer
        Dim TempPnt As MapWinGIS.Point

        ' Every branch walks all vertices through the same loop, so points keep Z here too. The
        ' branches differ only in the target PROJ.4 string.
        If Datum = "NAD83" Then

            pShpNew = New MapWinGIS.Shape
            pShpNew.ShapeType = Shape.ShapeType
            For i = 0 To Shape.numPoints - 1
                X = Shape.Point(i).X
                y = Shape.Point(i).y
                MapWinGeoProc.SpatialReference.ProjectPoint(X, y, WorldDisplay, "+proj=longlat +ellps=GRS80 +towgs84=0,0,0,0,0,0,0 +no_defs")

                TempPnt = New MapWinGIS.Point
                TempPnt.X = X
                TempPnt.y = y
                TempPnt.Z = Shape.Point(i).Z
                pShpNew.InsertPoint(TempPnt, i)
            Next
            Return pShpNew

        ElseIf Datum = "NAD27" Then

            pShpNew = New MapWinGIS.Shape
            pShpNew.ShapeType = Shape.ShapeType
            For i = 0 To Shape.numPoints - 1
                X = Shape.Point(i).X
                y = Shape.Point(i).y
                MapWinGeoProc.SpatialReference.ProjectPoint(X, y, WorldDisplay, "+proj=longlat +ellps=clrk66 +datum=NAD27 +no_defs  ")

                TempPnt = New MapWinGIS.Point
                TempPnt.X = X
                TempPnt.y = y
                TempPnt.Z = Shape.Point(i).Z
                pShpNew.InsertPoint(TempPnt, i)
            Next
            Return pShpNew

        ElseIf Datum = "WGS84" Then

            pShpNew = New MapWinGIS.Shape
            pShpNew.ShapeType = Shape.ShapeType
            For i = 0 To Shape.numPoints - 1
                X = Shape.Point(i).X
                y = Shape.Point(i).y
                MapWinGeoProc.SpatialReference.ProjectPoint(X, y, WorldDisplay, "+proj=longlat +ellps=WGS84 +datum=WGS84 +no_defs ")

                TempPnt = New MapWinGIS.Point
                TempPnt.X = X
                TempPnt.y = y
                TempPnt.Z = Shape.Point(i).Z
                pShpNew.InsertPoint(TempPnt, i)
            Next
            Return pShpNew
        ElseIf Datum = "WGS72" Then

            pShpNew = New MapWinGIS.Shape
            pShpNew.ShapeType = Shape.ShapeType
            For i = 0 To Shape.numPoints - 1
                X = Shape.Point(i).X
                y = Shape.Point(i).y
                MapWinGeoProc.SpatialReference.ProjectPoint(X, y, WorldDisplay, "+proj=longlat +ellps=WGS72 +no_defs ")

                TempPnt = New MapWinGIS.Point
                TempPnt.X = X
                TempPnt.y = y
                TempPnt.Z = Shape.Point(i).Z
                pShpNew.InsertPoint(TempPnt, i)
            Next
            Return pShpNew
        Else
            Return Nothing
        End If

        Exit Function

errHand:
        MsgBox("Error in GetLatLonShape2: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Function

    ''' <summary>
    ''' Produces the same projection as GetProjShape, from LatDisplay to WorldDisplay. A point comes
    ''' back as a new SHP_POINT shape without Z, and other types copy Z for each vertex.
    ''' </summary>
    Public Function GetUTMShape(ByRef Shape As MapWinGIS.Shape) As MapWinGIS.Shape
        'RETURNS:   MapWin.Shape
        'PURPOSE:   RETURNS A SHAPE IN THE CURRENT ALTEDORS COORD SYSTEM BASED ON THE PASSED LATLONG SHAPE

        On Error GoTo errHand

        Dim pShpNew As New MapWinGIS.Shape

        Dim pExtents As New MapWinGIS.Point
        Dim iZone As Integer

        Dim i As Integer

        pExtents.X = Shape.Extents.xMin + ((Shape.Extents.xMax - Shape.Extents.xMin) / 2)
        pExtents.y = Shape.Extents.yMin + ((Shape.Extents.yMax - Shape.Extents.yMin) / 2)

        iZone = MapWinGeoProc.SpatialReference.GetUTMZone(pExtents.X)

        Dim X As Double
        Dim y As Double

        If Shape.ShapeType = MapWinGIS.ShpfileType.SHP_POINT Then

            X = Shape.Point(0).X
            y = Shape.Point(0).y
            MapWinGeoProc.SpatialReference.ProjectPoint(X, y, LatDisplay, WorldDisplay)

            Dim pShape As MapWinGIS.Shape
            pShape = New MapWinGIS.Shape
            pShape.ShapeType = MapWinGIS.ShpfileType.SHP_POINT

            Dim pPoint As New MapWinGIS.Point
            pPoint.X = X
            pPoint.y = y
            pShape.InsertPoint(pPoint, 0)

            GetUTMShape = pShape
            Exit Function

        Else
            pShpNew = New MapWinGIS.Shape

            pShpNew.ShapeType = Shape.ShapeType
            For i = 0 To Shape.numPoints - 1
                X = Shape.Point(i).X
                y = Shape.Point(i).y
                MapWinGeoProc.SpatialReference.ProjectPoint(X, y, LatDisplay, WorldDisplay)

                Dim TempPnt As New MapWinGIS.Point
                TempPnt.X = X
                TempPnt.y = y
                TempPnt.Z = Shape.Point(i).Z

                pShpNew.InsertPoint(TempPnt, i)
            Next
        End If

        GetUTMShape = pShpNew

        Exit Function

errHand:
        MsgBox("Error in GetUTMShape: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Function

    ''' <summary>
    ''' Appends one line to c:\temp\debug.txt when the c:\temp folder exists, and does nothing when
    ''' it does not. It opens and closes file number 1 within the call, so an already open file
    ''' number 1 ends in the error message.
    ''' </summary>
    Public Sub DebugText(ByRef Text As String)
        On Error GoTo errHand

        If Len(Dir("c:\temp", FileAttribute.Directory)) = 0 Then Exit Sub

        ' Output mode creates the file on the first write, and Append adds to it on later calls.
        If Len(Dir("c:\temp\debug.txt")) = 0 Then
            FileOpen(1, "c:\temp\debug.txt", OpenMode.Output)
        Else
            FileOpen(1, "c:\temp\debug.txt", OpenMode.Append)
        End If

        PrintLine(1, Text)

        FileClose(1)

        Exit Sub
errHand:
        MsgBox("Error in DebugText: " & Err.Description, MsgBoxStyle.OkOnly, "GIS Module")
    End Sub

    ''' <summary>
    ''' Shifts the longitude by 180, divides by 6 and adds 1. For example, -122 becomes 58, then
    ''' 9.67, then 10.67, and Int gives zone 10. Because InLatLong is ByRef, the caller's variable
    ''' is left holding the divided value.
    ''' </summary>
    Public Function CalcZone(ByRef InLatLong As Double) As Byte
        'RETURNS:   BYTE
        'PURPOSE:   CALCULATES THE UTM ZONE NUMBER FROM A PASSED LONGITUDE

        CalcZone = 0
        InLatLong = InLatLong + 180.0#
        ' The bounds are exclusive, so exactly -180 or 180 and anything outside that range return
        ' 0, which is not a valid zone number.
        If InLatLong > 0.0# And InLatLong < 360.0# Then
            InLatLong = InLatLong / 6.0#
            CalcZone = CByte(Int(InLatLong + 1.0#))
        End If
    End Function

    ''' <summary>
    ''' The VB bound 100 is the upper index, so the array holds 101 elements, indexes 0 to 100.
    ''' </summary>
    Public LayerDefs(100) As LayerDef
    Public FontSymbols As New Collection 'Groups of  available symbols1
    Public SubjectOrder As New Collection 'In case a layer is double assigned to a subjectID
    Public SubjectDesc As New Collection
    Public BaseLayerHandles As New Collection
    Public TrackGroup As Integer = 0
    ''' <summary>
    ''' Created when the module loads, so it exists before any other member of the module is used.
    ''' </summary>
    Public m_MainPlugin As New clsODPMWInterface
    Public HelpMessagesOnly As Boolean = False
    Public KMLSession As String = ""
    Public StartKML As Boolean = False
    Public BackupRunning As Boolean = False
    Public SaveRunning As Boolean = False
    Public pSpotBeaconsCol As New Collection
    Public pSpotBeaconsColTemp As New Collection
    Public pLayerLabelCol As New Collection
    Public beaconFile As String = ""
    Public newBeaconFile As Boolean = True
    Public numSpotRec As Integer = 0
    Public gpsElapsedLate As Integer
    Public gpsElapsedOld As Integer
    Public currentPos As Integer
    Public currentGrp As Integer
End Module
