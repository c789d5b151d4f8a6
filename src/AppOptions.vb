' Holds application settings in shared fields and moves them to and from the "Options" section
' through SetValue and GetValue, while an instance property names the settings file. Save writes
' each value as a string, and Load reads them back and replaces zero readings with defaults. Both
' methods also keep a font symbol list in FontSymbols.txt beside the executable, one
' "font,character" line per entry. The option fields are shared, so every instance reads and
' writes the same values, and only the file name belongs to an instance. Both methods report a
' failure in a message box instead of raising it.
Option Strict Off
Option Explicit On

Friend Class AppOptions

    Public Shared AddLayerPath As String
    Public Shared ShadeAreas As Short
    Public Shared ValueByte As Short
    Public Shared ColorByte As Short

    Private mIniName As String


    Public Shared ShowLatLonGrid As Boolean


    Public Shared ShowUTMGrid As Boolean

    Public Shared UseMetric As Boolean

    Public Shared UTMGridColor As Integer

    Public Shared UTMGridWidth As Integer

    Public Shared LatLonGridColor As Integer

    Public Shared LatLonGridWidthDeg As Integer

    Public Shared LatLonGridWidthMin As Integer

    Public Shared CallSignProjection As Integer

    Public Shared GPSProjection As Integer

    Public Shared MakeGridVertical As Boolean

    Public Shared MakeGridHorizontal As Boolean

    Public Shared MakeGridUserDefined As Boolean

    Public Shared ShowDecimalDegrees As Boolean

    Public Shared ShowDegreesMinutes As Boolean

    Public Shared showDegreesMinutesSeconds As Boolean

    Public Shared CallSignUpdateInterval As Double

    Public Shared ScaleBarVisible As Boolean = False

    Public Shared ScaleBarEnabled As Boolean = False

    Public Shared ScaleBarUnits As String = "Meters"

    Public Shared ScaleBarPosition As String = "Lower Right"

    Public Shared ScaleBarForecolor As Color = Color.Navy

    Public Shared ScaleBarBackcolor As Color = Color.White

    Public Shared LogMessages As Boolean

    Public Shared LogMissBrief As Boolean

    Public Shared MsgLogStartDateTime As Date

    Public Shared GridFont As String

    Public Shared GridFontSize As Integer
    Public Shared GridRounding As Integer
    Public Shared GratRounding As Integer

    Public Shared pAutoBackup As Boolean
    Public Shared pAutoSave As Boolean
    Public Shared pAutoSaveFreq As Double
    Public Shared pAutoBackupFreq As Double

    ' Configurable selection buffer.
    Public Shared pSelectionBuffer As Integer = 8

    Public Property IniName() As String
        Get
            IniName = mIniName
        End Get
        Set(ByVal Value As String)
            mIniName = Value
            ' Setting the name also assigns the shared IniPath, so the two always hold the same
            ' text after a set.
            IniPath = mIniName
        End Set
    End Property


    Public Sub Save()
        On Error GoTo ErrorHandler

        SetValue("Options", "AddLayerPath", AddLayerPath)
        SetValue("Options", "ShadeAreas", CStr(ShadeAreas))
        SetValue("Options", "ValueByte", CStr(ValueByte))
        SetValue("Options", "ColorByte", CStr(ColorByte))

        SetValue("Options", "ScaleBarUnits", ScaleBarUnits)
        ' Booleans go through BoolToString, and Load reads them back with ToBoolean.
        SetValue("Options", "ScaleBarVisible", BoolToString(ScaleBarVisible))

        SetValue("Options", "ShowLatLonGrid", BoolToString(ShowLatLonGrid))
        SetValue("Options", "ShowUTMGrid", BoolToString(ShowUTMGrid))
        SetValue("Options", "UseMetric", BoolToString(UseMetric))
        SetValue("Options", "UTMGridColor", CStr(UTMGridColor))
        SetValue("Options", "UTMGridWidth", CStr(UTMGridWidth))
        SetValue("Options", "LatLonGridColor", CStr(LatLonGridColor))
        SetValue("Options", "LatLonGridWidthDeg", CStr(LatLonGridWidthDeg))
        SetValue("Options", "LatLonGridWidthMin", CStr(LatLonGridWidthMin))

        SetValue("Options", "CallSignProjection", CStr(CallSignProjection))
        SetValue("Options", "GPSProjection", CStr(GPSProjection))
        SetValue("Options", "MakeGridVertical", BoolToString(MakeGridVertical))
        SetValue("Options", "MakeGridHorizontal", BoolToString(MakeGridHorizontal))
        SetValue("Options", "MakeGridUserDefined", BoolToString(MakeGridUserDefined))
        SetValue("Options", "ShowDecimalDegrees", BoolToString(ShowDecimalDegrees))
        SetValue("Options", "CallSignUpdateInterval", CStr(CallSignUpdateInterval))

        ' KLUDGY TO WRITE OUT FONT SYMBOLS TO A TEXT
        ' FILE SO THAT THEY ARE SAVED BETWEEN STARTUPS

        If Not FontSymbols Is Nothing Then
            If FontSymbols.Count > 0 Then

                Dim mFontSymbol As clsFontSymbol

                ' Output mode creates or truncates the file, so when Count is 1 to 4 the loop
                ' writes nothing and the file is left empty.
                FileOpen(1, My.Application.Info.DirectoryPath & "\FontSymbols.txt", OpenMode.Output)

                ' Only items from index 5 on are written, and Load appends the file's entries
                ' after whatever FontSymbols already holds.
                For I As Short = 5 To FontSymbols.Count
                    mFontSymbol = FontSymbols.Item(I)
                    ' The comma is the separator that Load splits on.
                    PrintLine(1, mFontSymbol.FontName & "," & mFontSymbol.CharNumber)
                Next

                FileClose(1)
            End If
        End If

        Exit Sub

ErrorHandler:
        MsgBox("AppOptions.Save: " & Err.Description, _
                MsgBoxStyle.OkOnly, _
                "GIS Module")

    End Sub

    Public Sub Load()
        On Error GoTo ErrorHandler

        ' These are the fallbacks used further down when the stored projection reads as 0.
        CallSignDefProjNumber = -1  'nothing

        GPSDefProjNumber = 4617

        AddLayerPath = GetValue("Options", "AddLayerPath")

        ShadeAreas = ToInteger(GetValue("Options", "ShadeAreas"))
        ValueByte = ToInteger(GetValue("Options", "ValueByte"))
        ColorByte = ToInteger(GetValue("Options", "ColorByte"))
        ScaleBarUnits = GetValue("Options", "ScaleBarUnits")
        ScaleBarVisible = ToBoolean(GetValue("Options", "ScaleBarVisible"), False)

        ShowLatLonGrid = ToBoolean(GetValue("Options", "ShowLatLonGrid"), False)
        ShowUTMGrid = ToBoolean(GetValue("Options", "ShowUTMGrid"), False)
        UseMetric = ToBoolean(GetValue("Options", "UseMetric"), True)
        MakeGridVertical = ToBoolean(GetValue("Options", "MakeGridVertical"), True)
        MakeGridHorizontal = ToBoolean(GetValue("Options", "MakeGridHorizontal"), False)
        MakeGridUserDefined = ToBoolean(GetValue("Options", "MakeGridUserDefined"), False)
        ShowDecimalDegrees = ToBoolean(GetValue("Options", "ShowDecimalDegrees"), True)
        ' The second argument differs by key: True for UseMetric, MakeGridVertical and
        ' ShowDecimalDegrees, False for the rest, and 2 for the update interval.
        CallSignUpdateInterval = ToDouble(GetValue("Options", "CallSignUpdateInterval"), 2)

        UTMGridColor = ToInteger(GetValue("Options", "UTMGridColor"))
        UTMGridWidth = ToInteger(GetValue("Options", "UTMGridWidth"))
        LatLonGridColor = ToInteger(GetValue("Options", "LatLonGridColor"))
        LatLonGridWidthDeg = ToInteger(GetValue("Options", "LatLonGridWidthDeg"))
        LatLonGridWidthMin = ToInteger(GetValue("Options", "LatLonGridWidthMin"))

        CallSignProjection = ToInteger(GetValue("Options", "CallSignProjection"))
        GPSProjection = ToInteger(GetValue("Options", "GPSProjection"))

        ' Zero counts as "not set", so CallSignProjection becomes -1 and GPSProjection becomes
        ' 4617.
        If CallSignProjection = 0 Then
            CallSignProjection = CallSignDefProjNumber
        End If

        If GPSProjection = 0 Then
            GPSProjection = GPSDefProjNumber
        End If

        ' ControlDark replaces a stored OLE colour of 0, so black, whose OLE value is 0, cannot be
        ' kept as a grid colour.
        If UTMGridColor = 0 Then UTMGridColor = ColorTranslator.ToOle(SystemColors.ControlDark)
        If LatLonGridColor = 0 Then LatLonGridColor = ColorTranslator.ToOle(SystemColors.ControlDark)
        If UTMGridWidth = 0 Then UTMGridWidth = 1
        ' LatLonGridWidthDeg has no fallback and stays 0 when it was not stored.
        If LatLonGridWidthMin = 0 Then LatLonGridWidthMin = 5

        Dim mIDX As Short
        Dim mName As String
        Dim mValue As String
        Dim mSymbol As clsFontSymbol
        Dim mSymbolNum As Short

        ' LOAD FONT SYMBOL LIST FROM A TEXT FILE
        ' TO MAINTAIN BETWEEN STARTUPS

        If Len(Dir(My.Application.Info.DirectoryPath & "\FontSymbols.txt")) > 0 Then

            FileOpen(1, My.Application.Info.DirectoryPath & "\FontSymbols.txt", OpenMode.Input)

            Do While Not EOF(1)
                Dim mLine As String = LineInput(1)
                ' InStr is 1-based, and 0 means there is no comma, so such a line is skipped.
                mIDX = InStr(mLine, ",")
                If mIDX > 0 Then
                    mName = Trim(Mid(mLine, 1, mIDX - 1))
                    ' For "Wingdings, 74" the comma is at 10, so the name is characters 1 to 9 and
                    ' the value is Mid(line, 11, 13 - 10) = " 74", which trims to "74".
                    mValue = Trim(Mid(mLine, mIDX + 1, Len(mLine) - mIDX))
                    If mName = "" Or mValue = "" Then Continue Do
                    ' A local handler wraps the conversion: if the text is not a number or
                    ' overflows a Short, SymbolNumError sets the result to 0 and resumes at the
                    ' next line, which restores the main handler.
                    On Error GoTo SymbolNumError
                    mSymbolNum = CShort(mValue)
                    On Error GoTo ErrorHandler
                    ' This range check drops converted values outside 1 to 255, such as "300" or a
                    ' failed conversion that became 0.
                    If mSymbolNum > 0 And mSymbolNum <= 255 Then
                        mSymbol = New clsFontSymbol
                        mSymbol.CharNumber = mSymbolNum
                        mSymbol.FontName = mName
                        ' Symbols are appended and nothing is cleared first, so calling Load a
                        ' second time adds the entries again.
                        FontSymbols.Add(mSymbol)
                    End If
                End If
            Loop

            FileClose(1)

        End If

        Exit Sub

SymbolNumError:
        mSymbolNum = 0
        Resume Next

ErrorHandler:
        ' File number 1 is closed before the message appears.
        FileClose(1)
        MsgBox("AppOptions.Load: " & Err.Description, _
                MsgBoxStyle.OkOnly, _
                "GIS Module")

    End Sub

End Class
