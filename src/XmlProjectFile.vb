Imports System.Globalization
Imports System.Reflection
Imports System.Xml

''' <summary>
''' Keeps the program's configuration between runs: the options through AppOptions.Save (the INI
''' file), and the rest (e-mail settings, the options the INI does not hold, the GPS logging
''' settings, the forwarding lists, the beacons and the GPS units) in config.xml in the per-user data folder.
''' </summary>
Public Class XmlProjectFile

    ''' <summary>AppOptions settings that AppOptions.Save does not write to the INI file.</summary>
    Private Shared ReadOnly ExtraOptions() As String = {"pAutoSave", "pAutoSaveFreq", "pAutoBackup", "pAutoBackupFreq", "pSelectionBuffer", "GridFont", "GridFontSize", "GridRounding", "GratRounding", "ShowDegreesMinutes", "showDegreesMinutesSeconds", "LogMessages", "LogMissBrief"}

    ''' <summary>The program's per-user data folder, created when missing.</summary>
    Public Shared Function GetApplicationDataDir() As String
        Dim dir As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "AlteDor")
        ' CreateDirectory does nothing when the folder already exists, so every call returns a
        ' folder that is there.
        IO.Directory.CreateDirectory(dir)
        Return dir
    End Function

    Private Shared ReadOnly Property ConfigPath As String
        Get
            ' The path is rebuilt on each read, so the data folder is created again if it was
            ' removed between calls.
            Return IO.Path.Combine(GetApplicationDataDir(), "config.xml")
        End Get
    End Property

    Public Sub SaveConfig()
        ' The INI part is written first; config.xml then holds only what the INI does not.
        Options.Save()
        Dim settings As New XmlWriterSettings With {.Indent = True}
        ' XmlWriter.Create replaces any existing config.xml, and the Using block closes the file
        ' when writing ends.
        Using w As XmlWriter = XmlWriter.Create(ConfigPath, settings)
            w.WriteStartElement("Config")
            ' AppInfo is a Module, so its fields are Shared and Nothing stands as the target
            ' object for GetValue.
            WriteFields(w, "AppInfo", GetType(AppInfo).GetFields(BindingFlags.Public Or BindingFlags.Static), Nothing)
            ' Each ExtraOptions name is looked up with GetField, which matches case-sensitively,
            ' so a name must match a public Shared field of AppOptions exactly.
            WriteFields(w, "Options", ExtraOptions.Select(Function(n) GetType(AppOptions).GetField(n)), Nothing)
            WriteFields(w, "GpsSettings", GetType(GpsSettings).GetFields(), g_Settings)
            WriteList(w, "BeaconEmails", pBeaconEmailsCol)
            WriteList(w, "MessageEmails", pMessageEmailsCol)
            ' One Beacon element is written per beacon, in collection order, and LoadConfig
            ' rebuilds the collection in that order.
            For Each pSpot As clsSpot In pSpotBeaconsCol
                WriteFields(w, "Beacon", GetType(clsSpot).GetFields(), pSpot)
            Next
            For Each pGps As clsGpsMic In pGpsUnitsCol
                WriteFields(w, "GpsUnit", GetType(clsGpsMic).GetFields(), pGps)
            Next
            w.WriteEndElement()
        End Using
    End Sub

    ''' <summary>Reads back what SaveConfig wrote, in place of the beacons and GPS units held; nothing happens when there is no file yet.</summary>
    Public Sub LoadConfig()
        ' With no file, nothing is cleared or changed.
        If Not IO.File.Exists(ConfigPath) Then Exit Sub
        Dim doc As New XmlDocument
        doc.Load(ConfigPath)
        ' Beacons and GPS units are cleared first, so loading twice does not duplicate them;
        ' settings missing from the file keep their current values.
        pSpotBeaconsCol.Clear()
        pGpsUnitsCol.Clear()
        For Each node As XmlElement In doc.DocumentElement.ChildNodes
            ' An element name not listed here is ignored.
            Select Case node.Name
                Case "AppInfo" : ReadFields(node, GetType(AppInfo), Nothing)
                Case "Options" : ReadFields(node, GetType(AppOptions), Nothing)
                Case "GpsSettings" : ReadFields(node, GetType(GpsSettings), g_Settings)
                Case "BeaconEmails", "MessageEmails"
                    ' One branch serves both lists; the element's name chooses which collection is
                    ' refilled.
                    Dim col As Collection = If(node.Name = "BeaconEmails", pBeaconEmailsCol, pMessageEmailsCol)
                    col.Clear()
                    For Each item As XmlElement In node.ChildNodes
                        col.Add(item.InnerText)
                    Next
                Case "Beacon"
                    Dim pSpot As New clsSpot
                    ReadFields(node, GetType(clsSpot), pSpot)
                    pSpotBeaconsCol.Add(pSpot)
                Case "GpsUnit"
                    Dim pGps As New clsGpsMic
                    ReadFields(node, GetType(clsGpsMic), pGps)
                    pGpsUnitsCol.Add(pGps)
            End Select
        Next
    End Sub

    Private Shared Sub WriteFields(ByVal w As XmlWriter, ByVal Name As String, ByVal Fields As IEnumerable(Of FieldInfo), ByVal Obj As Object)
        w.WriteStartElement(Name)
        For Each f In Fields
            ' Only primitives, String and Date are written; other field types are skipped. The
            ' invariant culture writes a Double 1.5 as "1.5" on any machine, matching how
            ' ReadFields parses it back.
            If f.FieldType.IsPrimitive OrElse f.FieldType Is GetType(String) OrElse f.FieldType Is GetType(Date) Then
                w.WriteElementString(f.Name, Convert.ToString(f.GetValue(Obj), CultureInfo.InvariantCulture))
            End If
        Next
        w.WriteEndElement()
    End Sub

    Private Shared Sub ReadFields(ByVal Node As XmlElement, ByVal T As Type, ByVal Obj As Object)
        For Each item As XmlElement In Node.ChildNodes
            ' An element whose name matches no field of T is skipped, so a field that has been
            ' renamed or removed is ignored on load.
            Dim f As FieldInfo = T.GetField(item.Name)
            ' Convert.ChangeType parses the text into the field's type, for example "True" into a
            ' Boolean or "12" into an Integer; text that cannot be parsed throws out of
            ' LoadConfig.
            If f IsNot Nothing Then f.SetValue(Obj, Convert.ChangeType(item.InnerText, f.FieldType, CultureInfo.InvariantCulture))
        Next
    End Sub

    Private Shared Sub WriteList(ByVal w As XmlWriter, ByVal Name As String, ByVal Items As Collection)
        w.WriteStartElement(Name)
        For Each item In Items
            ' Each entry becomes an Address element; LoadConfig reads only the InnerText of each
            ' child, whatever its name.
            w.WriteElementString("Address", CStr(item))
        Next
        w.WriteEndElement()
    End Sub
End Class
