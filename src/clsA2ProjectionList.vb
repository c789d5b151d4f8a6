' Looks up coordinate reference systems in a Jet database file, projection_info.mdb, that sits
' beside the running assembly, reading the srid, srtext (WKT) and proj4text columns of
' public_spatial_ref_sys. Each querying method opens its own connection, fills a fresh DataSet,
' disposes the connection objects in Finally and then works on Tables(0), so there is no shared
' connection and no required call order. Most results come from splitting the WKT on double quotes
' and taking the piece after a keyword piece such as ",DATUM[", packed into seven-slot string
' arrays: name, srid, datum, spheroid, unit, proj4 text and projection. The only shared state is
' the Shared ProjType field, written by the two lookups that return one record's details.
Imports System.IO
Imports System.Data.OleDb
Imports System.Reflection.Assembly

''' <summary>
''' Holds no instance fields, so any instance can serve any call; the query setup is repeated inside
''' each querying method rather than shared.
''' </summary>
Public Class clsA2ProjectionList
    ''' <summary>
    ''' Shared across all instances: GetProjInfoFromEPSG and GetProjInfoFromProj4 set it to
    ''' "Projected" or "Geographic" from the last row they handle, and it keeps its previous value
    ''' when a lookup finds no PROJCS or GEOGCS row, so read it straight after one of those calls.
    ''' </summary>
    Public Shared ProjType As String

    ''' <summary>
    ''' Returns an Object holding a String(6, n) array with one column per geographic row, in srtext
    ''' order: slot 0 name, 1 srid, 2 datum, 3 spheroid, 4 unit name, 5 proj4 text; slot 6 is never
    ''' filled here.
    ''' </summary>
    Public Function GetGCSProjections()
        'Build DataSet
        Dim myDataSet As New DataSet
        ' Field index comes first and row index second because ReDim Preserve may only resize the
        ' last dimension; the starting bound of 1 matters only when the query yields no rows, in
        ' which case a 7 by 2 array of Nothing is returned.
        Dim tmpDuplicates(6, 1) As String
        Dim myDataRow As DataRow
        Dim myParamArr() As String
        Dim myProjName As String
        ' Location is the full path of the running assembly file and GetDirectoryName strips the
        ' file name, so the database must be in that folder, not in the current working directory.
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"

        ' The Jet 4.0 OLE DB provider opens the .mdb file; that provider exists only as a 32-bit
        ' component, so the host process must run as 32-bit for Open to succeed.
        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        ' The LIKE prefix keeps only WKT beginning with GEOGCS, and since every kept text starts
        ' the same way, sorting on srtext sorts by the quoted name that follows, which is the
        ' order callers see.
        sqlCmd = "SELECT srid,srtext,proj4text FROM public_spatial_ref_sys WHERE srtext LIKE 'GEOGCS%' ORDER BY srtext"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        ' The adapter is given the SQL text and builds its own select command on the same
        ' connection; Fill runs that command, not myOleDbCmd.
        myOleDbDataAdapter = New OleDbDataAdapter(sqlCmd, myOleDb)

        Try
            myOleDb.Open()
            ' The table name given to Fill is only a label; everything after the Try reaches the
            ' table as Tables(0) of this fresh DataSet.
            myOleDbDataAdapter.Fill(myDataSet, "Geographic Records")
            myOleDb.Close()

        Catch oledbEx As OleDbException
        Catch ex As Exception
            ' An OleDbException is swallowed silently while any other exception is shown in a
            ' message box; either way execution goes on, and if no table was created, Tables(0)
            ' below throws IndexOutOfRangeException to the caller.
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            ' Runs on success and failure alike; on failure the Close inside the Try is skipped,
            ' so this Dispose is what releases the connection then.
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        ' Next column to write; after the loop it equals the number of rows copied.
        Dim dataRowIdx As Integer = 0

        For Each myDataRow In myDataSet.Tables(0).Rows
            ' Keeps earlier columns while adding column dataRowIdx; on the first row this shrinks
            ' the initial two columns to one, so the result has exactly one column per row.
            ReDim Preserve tmpDuplicates(6, dataRowIdx)
            ' Splitting on the double-quote character alternates syntax and quoted names, e.g.
            ' GEOGCS["GCS_WGS_1984",DATUM["D_WGS_1984",SPHEROID["WGS_1984",... gives the pieces
            ' GEOGCS[, GCS_WGS_1984, ,DATUM[, D_WGS_1984, ,SPHEROID[, WGS_1984 and so on, so each
            ' name sits right after its keyword piece.
            myParamArr = Split(myDataRow("srtext"), """")
            ' Piece 1 is the text inside the first pair of quotes, the system's own name; a srtext
            ' with no quote makes this index throw.
            myProjName = myParamArr(1)
            tmpDuplicates(0, dataRowIdx) = myProjName
            ' The numeric srid is stored in string form through implicit conversion, e.g. 2000
            ' becomes "2000".
            tmpDuplicates(1, dataRowIdx) = myDataRow("srid")
            Dim k As Integer
            ' Each scan covers every piece and overwrites on each match, so if a keyword occurred
            ' twice the later name would be kept; with no match the slot stays Nothing.
            For k = 0 To UBound(myParamArr)
                If myParamArr(k) = ",DATUM[" Then
                    tmpDuplicates(2, dataRowIdx) = myParamArr(k + 1)
                End If
            Next
            For k = 0 To UBound(myParamArr)
                If myParamArr(k) = ",SPHEROID[" Then
                    tmpDuplicates(3, dataRowIdx) = myParamArr(k + 1)
                End If
            Next
            For k = 0 To UBound(myParamArr)
                ' Only a piece that equals "]],UNIT[" exactly counts, meaning the UNIT keyword
                ' directly after two closing brackets; text where UNIT follows anything else, such
                ' as a PRIMEM value, leaves slot 4 as Nothing.
                If myParamArr(k) = "]],UNIT[" Then
                    tmpDuplicates(4, dataRowIdx) = myParamArr(k + 1)
                End If
            Next
            ' proj4text is copied unchanged, so each column pairs the parsed WKT names with the
            ' proj4 definition of the same row.
            tmpDuplicates(5, dataRowIdx) = myDataRow("proj4text")
            dataRowIdx += 1
        Next

        ' Assigning to the function name sets the return value; with no As clause the function
        ' returns Object, so callers must cast it back to a two-dimensional String array.
        GetGCSProjections = tmpDuplicates

    End Function

    ''' <summary>
    ''' Same array shape and query pattern as GetGCSProjections but for srtext starting with PROJ,
    ''' and slot 4 takes the name after the second piece containing UNIT; for the sample WKT in this
    ''' class that is Foot_US, the unit after the parameters, not Degree.
    ''' </summary>
    Public Function GetGridProjections()
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6, 1) As String
        Dim myDataRow As DataRow
        Dim myParamArr() As String
        Dim myProjName As String
        ' Counts, within one WKT, the pieces that contain UNIT.
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        ' PROJ% is a prefix match, so it accepts PROJCS text and any other srtext that begins with
        ' those four letters.
        sqlCmd = "SELECT srid,srtext,proj4text FROM public_spatial_ref_sys WHERE srtext LIKE 'PROJ%' ORDER BY srtext"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbDataAdapter = New OleDbDataAdapter(sqlCmd, myOleDb)
        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "Projected Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        Dim dataRowIdx As Integer = 0

        For Each myDataRow In myDataSet.Tables(0).Rows
            ReDim Preserve tmpDuplicates(6, dataRowIdx)
            myParamArr = Split(myDataRow("srtext"), """")
            myProjName = myParamArr(1)
            tmpDuplicates(0, dataRowIdx) = myProjName
            tmpDuplicates(1, dataRowIdx) = myDataRow("srid")
            Dim k As Integer
            For k = 0 To UBound(myParamArr)
                If myParamArr(k) = ",DATUM[" Then
                    tmpDuplicates(2, dataRowIdx) = myParamArr(k + 1)
                End If
            Next
            For k = 0 To UBound(myParamArr)
                If myParamArr(k) = ",SPHEROID[" Then
                    tmpDuplicates(3, dataRowIdx) = myParamArr(k + 1)
                End If
            Next
            For k = 0 To UBound(myParamArr)
                ' InStr returns a position and nonzero counts as True. For the sample WKT the
                ' first hit is ",0],UNIT[" before Degree (count 0, skipped) and the second is
                ' ",0],UNIT[" before Foot_US (count 1, stored). The search is case-sensitive and
                ' any piece containing UNIT counts, a quoted name included.
                If InStr(myParamArr(k), "UNIT") Then
                    If secondaryUnitIdx = 1 Then
                        tmpDuplicates(4, dataRowIdx) = myParamArr(k + 1)
                    End If
                    secondaryUnitIdx += 1
                End If
            Next
            tmpDuplicates(5, dataRowIdx) = myDataRow("proj4text")
            dataRowIdx += 1
            ' Without this reset the count would carry into the next row, and that WKT's second
            ' UNIT would no longer be found at count 1.
            secondaryUnitIdx = 0
        Next

        ' One column per PROJ row, in srtext order, returned as Object.
        GetGridProjections = tmpDuplicates

    End Function

    ''' <summary>
    ''' With no access modifier a Function in a class is Public. Reads every row sorted by srtext
    ''' and keeps only PROJCS and GEOGCS rows, parsing each as GetGridProjections or
    ''' GetGCSProjections does, into one String(6, n) array; since GEOGCS sorts before PROJCS,
    ''' geographic columns come first.
    ''' </summary>
    Function GetAllProjections()
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6, 1) As String
        Dim myDataRow As DataRow
        Dim myParamArr() As String
        Dim myProjName As String
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String

        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        ' SELECT * brings every column; only srid, srtext and proj4text are read below.
        sqlCmd = "SELECT * FROM public_spatial_ref_sys ORDER BY srtext;"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbDataAdapter = New OleDbDataAdapter(sqlCmd, myOleDb)
        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "All Records")
            myOleDb.Close()

        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        Dim dataRowIdx As Integer = 0

        For Each myDataRow In myDataSet.Tables(0).Rows
            ' Left takes the first six characters to choose the branch; rows with any other prefix
            ' are skipped without using a column, because dataRowIdx advances only inside the two
            ' branches.
            If Left(myDataRow("srtext"), 6) = "PROJCS" Then
                ReDim Preserve tmpDuplicates(6, dataRowIdx)
                myParamArr = Split(myDataRow("srtext"), """")
                myProjName = myParamArr(1)
                tmpDuplicates(0, dataRowIdx) = myProjName
                tmpDuplicates(1, dataRowIdx) = myDataRow("srid")
                Dim k As Integer
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",DATUM[" Then
                        tmpDuplicates(2, dataRowIdx) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",SPHEROID[" Then
                        tmpDuplicates(3, dataRowIdx) = myParamArr(k + 1)
                    End If
                Next
                ' Projected rows use the second-UNIT rule of GetGridProjections for slot 4.
                For k = 0 To UBound(myParamArr)
                    If InStr(myParamArr(k), "UNIT") Then
                        If secondaryUnitIdx = 1 Then
                            tmpDuplicates(4, dataRowIdx) = myParamArr(k + 1)
                        End If
                        secondaryUnitIdx += 1
                    End If
                Next
                tmpDuplicates(5, dataRowIdx) = myDataRow("proj4text")
                dataRowIdx += 1
                ' secondaryUnitIdx is reset only here; the GEOGCS branch never changes it, so it
                ' is zero whenever a PROJCS row starts.
                secondaryUnitIdx = 0
            ElseIf Left(myDataRow("srtext"), 6) = "GEOGCS" Then
                ' Geographic rows use the exact "]],UNIT[" test of GetGCSProjections for slot 4.
                ReDim Preserve tmpDuplicates(6, dataRowIdx)
                myParamArr = Split(myDataRow("srtext"), """")
                myProjName = myParamArr(1)
                tmpDuplicates(0, dataRowIdx) = myProjName
                tmpDuplicates(1, dataRowIdx) = myDataRow("srid")
                Dim k As Integer
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",DATUM[" Then
                        tmpDuplicates(2, dataRowIdx) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",SPHEROID[" Then
                        tmpDuplicates(3, dataRowIdx) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = "]],UNIT[" Then
                        tmpDuplicates(4, dataRowIdx) = myParamArr(k + 1)
                    End If
                Next
                tmpDuplicates(5, dataRowIdx) = myDataRow("proj4text")
                dataRowIdx += 1
            End If
        Next

        GetAllProjections = tmpDuplicates

    End Function


    ''' <summary>
    ''' Fills a one-dimensional String(6) for the given srid with the same slot meanings as the list
    ''' methods, plus slot 6 for the projection name of a PROJCS row, and sets ProjType. If several
    ''' rows match, each overwrites the array and the last wins; with none, all slots stay Nothing
    ''' and ProjType is left as it was.
    ''' </summary>
    Public Function GetProjInfoFromEPSG(ByVal epsg As Integer)
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6) As String
        Dim myDataRow As DataRow
        Dim myParamArr() As String
        Dim myProjName As String
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        ' The Integer argument is concatenated into the SQL, so the text holds only its digits and
        ' sign, e.g. epsg 2000 gives WHERE srid = 2000;.
        sqlCmd = "SELECT * FROM public_spatial_ref_sys WHERE srid = " & epsg & ";"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbDataAdapter = New OleDbDataAdapter(sqlCmd, myOleDb)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "All Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        Dim dataRowIdx As Integer = 0
        For Each myDataRow In myDataSet.Tables(0).Rows
            'Proj4 text " wkt text example. wkt is a cleaned up esriWkt
            '" PROJCS["NAD_1983_StatePlane_Alabama_East_FIPS_0101_Feet",GEOGCS["GCS_North_American_1983",DATUM["D_North_American_1983",SPHEROID["GRS_1980",6378137,298.257222101]],PRIMEM["Greenwich",0],UNIT["Degree",0.017453292519943295]],PROJECTION["Transverse_Mercator"],PARAMETER["Central_Meridian",-85.83333333333333],PARAMETER["Latitude_Of_Origin",30.5],PARAMETER["Scale_Factor",0.99996],PARAMETER["False_Easting",656166.6666666666],PARAMETER["False_Northing",0],UNIT["Foot_US",0.30480060960121924]] '" 
            If Left(myDataRow("srtext"), 6) = "PROJCS" Then
                ' The bound is already 6, so this ReDim leaves the size and contents unchanged.
                ReDim Preserve tmpDuplicates(6)
                ' Set before parsing, so ProjType changes even if a later step in this branch
                ' throws.
                ProjType = "Projected"

                myParamArr = Split(myDataRow("srtext"), """")
                myProjName = myParamArr(1)
                tmpDuplicates(0) = myProjName
                tmpDuplicates(1) = myDataRow("srid")
                Dim k As Integer
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",DATUM[" Then
                        tmpDuplicates(2) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",SPHEROID[" Then
                        tmpDuplicates(3) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If InStr(myParamArr(k), "UNIT") Then
                        If secondaryUnitIdx = 1 Then
                            tmpDuplicates(4) = myParamArr(k + 1)
                        End If
                        secondaryUnitIdx += 1
                    End If
                Next
                tmpDuplicates(5) = myDataRow("proj4text")
                For k = 0 To UBound(myParamArr)
                    ' Slot 6 is set only when a piece equals ",PROJECTION[" exactly, the keyword
                    ' directly after a comma; otherwise it stays Nothing.
                    If myParamArr(k) = ",PROJECTION[" Then
                        tmpDuplicates(6) = myParamArr(k + 1)
                    End If
                Next
                Dim parameters() As String
                parameters = Split(myDataRow("srtext"), "],PARAMETER[")
                Dim tmpWkt As String
                For p As Integer = 0 To UBound(parameters)
                    ReDim Preserve myParamArr(UBound(myParamArr) + p)
                    If p < UBound(parameters) Then
                        myParamArr(UBound(myParamArr)) = parameters(p)
                    Else
                        tmpWkt = Left(parameters(p), Len(parameters(p)) - 1)
                        myParamArr(UBound(myParamArr)) = tmpWkt
                    End If

                Next

                dataRowIdx += 1
                secondaryUnitIdx = 0
            ElseIf Left(myDataRow("srtext"), 6) = "GEOGCS" Then
                ReDim Preserve tmpDuplicates(6)
                ProjType = "Geographic"
                myParamArr = Split(myDataRow("srtext"), """")
                myProjName = myParamArr(1)
                tmpDuplicates(0) = myProjName
                tmpDuplicates(1) = myDataRow("srid")
                Dim k As Integer
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",DATUM[" Then
                        tmpDuplicates(2) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",SPHEROID[" Then
                        tmpDuplicates(3) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = "]],UNIT[" Then
                        tmpDuplicates(4) = myParamArr(k + 1)
                    End If
                Next
                tmpDuplicates(5) = myDataRow("proj4text")
                dataRowIdx += 1
            End If
        Next

        GetProjInfoFromEPSG = tmpDuplicates

    End Function

    ''' <summary>
    ''' Finds rows whose WKT contains the given text anywhere, so a fragment can also hit a datum,
    ''' spheroid or parameter name, and parses only the first row into the String(6) layout, leaving
    ''' slot 6 and ProjType untouched. With no ORDER BY, which matching row comes first is up to the
    ''' provider.
    ''' </summary>
    Public Function GetProjInfoFromName(ByVal name As String)
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6) As String
        Dim myDataRow As DataRow
        Dim myParamArr() As String
        Dim myProjName As String
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String

        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT * FROM public_spatial_ref_sys WHERE srtext LIKE ?;"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        ' OLE DB binds ? placeholders by position, so "@name" is only a label. Wrapping the text
        ' in % makes LIKE match it as a substring; because it is a bound value, quotes in the name
        ' need no escaping, but a % or _ inside it still acts as a wildcard.
        myOleDbCmd.Parameters.AddWithValue("@name", "%" & name & "%")
        ' Built from the parameterised command so the bound value travels with the query.
        myOleDbDataAdapter = New OleDbDataAdapter(myOleDbCmd)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "All Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)

        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        Dim dataRowIdx As Integer = 0
        ' Only the first row is used; with no match Rows(0) throws IndexOutOfRangeException to the
        ' caller, since this line is outside any Try.
        myDataRow = myDataSet.Tables(0).Rows(0)
        'Proj4 text " wkt text example. wkt is a cleaned up esriWkt
        '" PROJCS["NAD_1983_StatePlane_Alabama_East_FIPS_0101_Feet",GEOGCS["GCS_North_American_1983",DATUM["D_North_American_1983",SPHEROID["GRS_1980",6378137,298.257222101]],PRIMEM["Greenwich",0],UNIT["Degree",0.017453292519943295]],PROJECTION["Transverse_Mercator"],PARAMETER["Central_Meridian",-85.83333333333333],PARAMETER["Latitude_Of_Origin",30.5],PARAMETER["Scale_Factor",0.99996],PARAMETER["False_Easting",656166.6666666666],PARAMETER["False_Northing",0],UNIT["Foot_US",0.30480060960121924]] '" 

        If Left(myDataRow("srtext"), 6) = "PROJCS" Then
            ' Parsing follows GetGridProjections for PROJCS text and GetGCSProjections for GEOGCS
            ' text, but writes the single-record array.
            ReDim Preserve tmpDuplicates(6)
            myParamArr = Split(myDataRow("srtext"), """")
            myProjName = myParamArr(1)
            tmpDuplicates(0) = myProjName
            tmpDuplicates(1) = myDataRow("srid")
            Dim k As Integer
            For k = 0 To UBound(myParamArr)
                If myParamArr(k) = ",DATUM[" Then
                    tmpDuplicates(2) = myParamArr(k + 1)
                End If
            Next
            For k = 0 To UBound(myParamArr)
                If myParamArr(k) = ",SPHEROID[" Then
                    tmpDuplicates(3) = myParamArr(k + 1)
                End If
            Next
            For k = 0 To UBound(myParamArr)
                If InStr(myParamArr(k), "UNIT") Then
                    If secondaryUnitIdx = 1 Then
                        tmpDuplicates(4) = myParamArr(k + 1)
                    End If
                    secondaryUnitIdx += 1
                End If
            Next
            tmpDuplicates(5) = myDataRow("proj4text")
            dataRowIdx += 1
            secondaryUnitIdx = 0
        ElseIf Left(myDataRow("srtext"), 6) = "GEOGCS" Then
            ReDim Preserve tmpDuplicates(6)
            myParamArr = Split(myDataRow("srtext"), """")
            myProjName = myParamArr(1)
            tmpDuplicates(0) = myProjName
            tmpDuplicates(1) = myDataRow("srid")
            Dim k As Integer
            For k = 0 To UBound(myParamArr)
                If myParamArr(k) = ",DATUM[" Then
                    tmpDuplicates(2) = myParamArr(k + 1)
                End If
            Next
            For k = 0 To UBound(myParamArr)
                If myParamArr(k) = ",SPHEROID[" Then
                    tmpDuplicates(3) = myParamArr(k + 1)
                End If
            Next
            For k = 0 To UBound(myParamArr)
                If myParamArr(k) = "]],UNIT[" Then
                    tmpDuplicates(4) = myParamArr(k + 1)
                End If
            Next
            tmpDuplicates(5) = myDataRow("proj4text")
            dataRowIdx += 1
        End If

        GetProjInfoFromName = tmpDuplicates

    End Function


    ''' <summary>
    ''' Returns the projection parameters of the PROJCS system with the given srid as an Object
    ''' holding a String(n, 1) array: row i has the name in column 0 and the value text in column 1,
    ''' and row 0 stays Nothing. A GEOGCS or other row gives Nothing; no matching row makes Rows(0)
    ''' throw.
    ''' </summary>
    Public Function GetParameters(ByVal epsg As Integer)
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6) As String
        Dim myDataRow As DataRow
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT * FROM public_spatial_ref_sys WHERE srid = " & epsg & ";"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbDataAdapter = New OleDbDataAdapter(sqlCmd, myOleDb)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "All Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        ' Starts with one empty row, left unused as row 0 so that row i matches the i-th
        ' PARAMETER.
        Dim p(0, 1) As String
        myDataRow = myDataSet.Tables(0).Rows(0)
        'Proj4 text " wkt text example. wkt is a cleaned up esriWkt
        '" PROJCS["NAD_1983_StatePlane_Alabama_East_FIPS_0101_Feet",GEOGCS["GCS_North_American_1983",DATUM["D_North_American_1983",SPHEROID["GRS_1980",6378137,298.257222101]],PRIMEM["Greenwich",0],UNIT["Degree",0.017453292519943295]],PROJECTION["Transverse_Mercator"],PARAMETER["Central_Meridian",-85.83333333333333],PARAMETER["Latitude_Of_Origin",30.5],PARAMETER["Scale_Factor",0.99996],PARAMETER["False_Easting",656166.6666666666],PARAMETER["False_Northing",0],UNIT["Foot_US",0.30480060960121924]] '" 
        If Left(myDataRow("srtext"), 6) = "PROJCS" Then
            Dim parameters() As String
            ' Splitting on "],PARAMETER[" leaves the header up to the projection name in element 0
            ' and one parameter per later element; for the sample WKT element 1 is
            ' "Central_Meridian",-85.83333333333333 with its quotes, and element 5 is
            ' "False_Northing",0],UNIT["Foot_US",0.30480060960121924]].
            parameters = Split(myDataRow("srtext"), "],PARAMETER[")
            Dim s() As String
            Dim tmpParam As String
            For i As Integer = 1 To UBound(parameters)
                ' ReDim Preserve cannot change the first dimension, so a new array one row larger
                ' is made and the old rows are copied in by hand; five parameters mean five copies
                ' ending with bounds (5, 1).
                Dim grownP(i, 1) As String
                For row As Integer = 0 To UBound(p, 1)
                    grownP(row, 0) = p(row, 0)
                    grownP(row, 1) = p(row, 1)
                Next
                p = grownP
                ' Splitting on commas puts the quoted name in s(0) and the value in s(1); text
                ' after the last parameter, such as the trailing UNIT, lands in s(2) and later and
                ' is ignored. A parameter without a comma would make s(1) throw.
                s = Split(parameters(i), ",")
                tmpParam = s(0).Replace("[", "")
                tmpParam = tmpParam.Replace("]", "")
                p(i, 0) = tmpParam.Replace("""", "").Trim
                tmpParam = s(1).Replace("[", "")
                tmpParam = tmpParam.Replace("]", "")
                ' Stripping brackets is what turns the last parameter's 0] into 0; the value is
                ' kept as text, not parsed as a number.
                p(i, 1) = tmpParam.Replace("""", "").Trim
            Next
            secondaryUnitIdx = 0
            ' A PROJCS row with no PARAMETER skips the loop and returns just the empty row 0.
            Return p
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Looks up rows whose proj4text equals the argument exactly. A PROJCS row yields a String(1,
    ''' n) array with names in row 0 and values in row 1, indexed from 1, transposed relative to
    ''' GetParameters; a GEOGCS row yields a String(2) of name, datum and spheroid; anything else
    ''' yields Nothing, so callers must check which shape came back.
    ''' </summary>
    Public Function GetParametersFromProj4(ByVal proj4 As String)
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6) As String
        Dim myDataRow As DataRow
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT * FROM public_spatial_ref_sys WHERE proj4text = ?;"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        ' If(proj4, "") sends an empty string in place of Nothing, so the parameter always carries
        ' a string to compare with proj4text.
        myOleDbCmd.Parameters.AddWithValue("@proj4", If(proj4, ""))
        myOleDbDataAdapter = New OleDbDataAdapter(myOleDbCmd)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "All Records")
            myOleDb.Close()

        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        ' Field index (0 name, 1 value) comes first so ReDim Preserve can extend the last
        ' dimension once per parameter; column 0 is never written.
        Dim p(1, 1) As String
        Dim j As Integer
        ' When several systems share one proj4 string the user picks one in a modal frmPickProj
        ' dialog; with exactly one row, j keeps its default of 0.
        If myDataSet.Tables(0).Rows.Count > 1 Then
            Dim frmPick As New frmPickProj

            For i As Integer = 0 To myDataSet.Tables(0).Rows.Count - 1
                ' Items are added in row order, so a list position maps straight to a row index;
                ' Chr(34) is the double quote, so RowParts(1) is the quoted name.
                Dim RowParts() As String = Split(CStr(myDataSet.Tables(0).Rows(i)("srtext")), Chr(34))
                frmPick.lstProjections.Items.Add(RowParts(1))
            Next
            frmPick.ShowDialog()
            ' Closing without OK falls back to the first row, so a result is produced either way
            ' once the dialog was shown.
            If frmPick.OkSelected Then
                j = frmPick.Idx
            Else
                j = 0
            End If
            ' ShowDialog leaves the form alive, which is why OkSelected and Idx can still be read
            ' above before it is disposed here.
            frmPick.Dispose()
        End If
        ' With zero rows Rows(j) throws IndexOutOfRangeException here, outside any Try.
        myDataRow = myDataSet.Tables(0).Rows(j)
        'Proj4 text " wkt text example. wkt is a cleaned up esriWkt
        '" PROJCS["NAD_1983_StatePlane_Alabama_East_FIPS_0101_Feet",GEOGCS["GCS_North_American_1983",DATUM["D_North_American_1983",SPHEROID["GRS_1980",6378137,298.257222101]],PRIMEM["Greenwich",0],UNIT["Degree",0.017453292519943295]],PROJECTION["Transverse_Mercator"],PARAMETER["Central_Meridian",-85.83333333333333],PARAMETER["Latitude_Of_Origin",30.5],PARAMETER["Scale_Factor",0.99996],PARAMETER["False_Easting",656166.6666666666],PARAMETER["False_Northing",0],UNIT["Foot_US",0.30480060960121924]] '" 
        If Left(myDataRow("srtext"), 6) = "PROJCS" Then
            Dim parameters() As String
            parameters = Split(myDataRow("srtext"), "],PARAMETER[")
            Dim s() As String
            Dim tmpParam As String
            For i As Integer = 1 To UBound(parameters)
                ' Grows the last dimension by one each pass; the first pass keeps bounds (1, 1),
                ' and five parameters end at (1, 5).
                ReDim Preserve p(1, i)
                s = Split(parameters(i), ",")
                tmpParam = s(0).Replace("[", "")
                tmpParam = tmpParam.Replace("]", "")
                p(0, i) = tmpParam.Replace("""", "").Trim
                tmpParam = s(1).Replace("[", "")
                tmpParam = tmpParam.Replace("]", "")
                ' Same stripping as GetParameters, e.g. p(0, 1) = Central_Meridian and p(1, 1) =
                ' -85.83333333333333 for the sample WKT.
                p(1, i) = tmpParam.Replace("""", "").Trim
            Next
            secondaryUnitIdx = 0
            Return p
        ElseIf Left(myDataRow("srtext"), 6) = "GEOGCS" Then
            ' For text like GEOGCS["GCS_WGS_1984",DATUM["D_WGS_1984",SPHEROID["WGS_1984",...
            ' quote-split pieces 1, 3 and 5 are the system, datum and spheroid names; this relies
            ' on that fixed order with nothing quoted in between.
            Dim p2(2) As String
            Dim temp() As String
            temp = Split(myDataRow("srtext"), """")
            p2(0) = temp(1)
            p2(1) = temp(3)
            p2(2) = temp(5)

            Return p2
        Else
            Return Nothing
        End If

    End Function

    ''' <summary>
    ''' Returns the text between the first two double quotes, e.g. the sample WKT gives
    ''' NAD_1983_StatePlane_Alabama_East_FIPS_0101_Feet; a string without a quote makes temp(1)
    ''' throw IndexOutOfRangeException.
    ''' </summary>
    Public Function GetName(ByVal wkt As String) As String
        Dim temp() As String
        temp = Split(wkt, """")
        GetName = temp(1)
    End Function

    ''' <summary>
    ''' Returns the full srtext of the first row whose WKT contains the argument as a substring; the
    ''' argument is passed ByRef but never changed.
    ''' </summary>
    Public Function GetWkt(ByRef contains As String) As String
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6, 1) As String
        Dim myDataRow As DataRow
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"
        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT srtext FROM public_spatial_ref_sys WHERE srtext LIKE ?"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbCmd.Parameters.AddWithValue("@contains", "%" & contains & "%")
        myOleDbDataAdapter = New OleDbDataAdapter(myOleDbCmd)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "Wkt Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        ' With no match Rows(0) throws to the caller, since this is outside any Try.
        myDataRow = myDataSet.Tables(0).Rows(0)
        Dim returnWkt As String = myDataRow("srtext")
        GetWkt = returnWkt
    End Function

    ''' <summary>
    ''' Writes the srtext of the first row whose proj4text equals the wkt argument exactly into a
    ''' .prj file beside datafile. The query, the row read and the write all sit in one Try, so an
    ''' OleDbException is ignored silently and other errors show a message box.
    ''' </summary>
    Public Sub CreateProjFileFromWKT(ByVal datafile As String, ByVal wkt As String)
        ' Replaces the last three characters with prj, so "roads.shp" becomes "roads.prj"; the
        ' path is taken to end in a three-letter extension.
        Dim prjFile As String = Left(datafile, Len(datafile) - 3) & "prj"
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6, 1) As String
        Dim myDataRow As DataRow
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"
        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT srtext FROM public_spatial_ref_sys WHERE proj4text = ?"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbCmd.Parameters.AddWithValue("@proj4", If(wkt, ""))
        myOleDbDataAdapter = New OleDbDataAdapter(myOleDbCmd)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "SR Records")
            myOleDb.Close()
            ' Reading Rows(0) inside the Try means a missing match is caught by the generic
            ' handler and shows a message before any file is created.
            myDataRow = myDataSet.Tables(0).Rows(0)
            ' StreamWriter given only a path overwrites an existing file and writes UTF-8 text;
            ' Close flushes it so the .prj is complete.
            Dim sw As New StreamWriter(prjFile)
            sw.Write(myDataRow("srtext"))
            sw.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try
    End Sub

    ''' <summary>
    ''' Reports "Projected", "Geographic" or "" from the first six characters of the srtext for the
    ''' srid, without touching ProjType; a srid with no row makes Rows(0) throw.
    ''' </summary>
    Public Function GetCRSType(ByVal srid As Integer) As String
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6) As String
        Dim myDataRow As DataRow
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT * FROM public_spatial_ref_sys WHERE srid = " & srid & ";"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbDataAdapter = New OleDbDataAdapter(sqlCmd, myOleDb)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "All Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        Dim dataRowIdx As Integer = 0
        myDataRow = myDataSet.Tables(0).Rows(0)
        If Left(myDataRow("srtext"), 6) = "PROJCS" Then
            Return "Projected"
        ElseIf Left(myDataRow("srtext"), 6) = "GEOGCS" Then
            Return "Geographic"
        Else
            Return ""
        End If

    End Function

    ''' <summary>
    ''' Returns the srid of the first row whose proj4text equals proj exactly, converted to Integer;
    ''' with several matches the first row the provider returns wins, and with none Rows(0) throws.
    ''' </summary>
    Public Function GetEPSGFromProj(ByVal proj As String) As Integer
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6) As String
        Dim myDataRow As DataRow
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT srid FROM public_spatial_ref_sys WHERE proj4text = ?;"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbCmd.Parameters.AddWithValue("@proj4", If(proj, ""))
        myOleDbDataAdapter = New OleDbDataAdapter(myOleDbCmd)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "All Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        Dim dataRowIdx As Integer = 0
        myDataRow = myDataSet.Tables(0).Rows(0)
        Dim srid As Integer = myDataRow("srid")
        GetEPSGFromProj = srid
    End Function

    ''' <summary>
    ''' Same String(6) record and ProjType update as GetProjInfoFromEPSG, but keyed on exact
    ''' proj4text; several rows can share a proj4 string, and since each overwrites the array, the
    ''' last row in the provider's order is what is returned.
    ''' </summary>
    Public Function GetProjInfoFromProj4(ByVal proj4 As String)
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6) As String
        Dim myDataRow As DataRow
        Dim myParamArr() As String
        Dim myProjName As String
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT * FROM public_spatial_ref_sys WHERE proj4text = ?;"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbCmd.Parameters.AddWithValue("@proj4", If(proj4, ""))
        myOleDbDataAdapter = New OleDbDataAdapter(myOleDbCmd)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "All Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        Dim dataRowIdx As Integer = 0

        For Each myDataRow In myDataSet.Tables(0).Rows
            'Proj4 text " wkt text example. wkt is a cleaned up esriWkt
            '" PROJCS["NAD_1983_StatePlane_Alabama_East_FIPS_0101_Feet",GEOGCS["GCS_North_American_1983",DATUM["D_North_American_1983",SPHEROID["GRS_1980",6378137,298.257222101]],PRIMEM["Greenwich",0],UNIT["Degree",0.017453292519943295]],PROJECTION["Transverse_Mercator"],PARAMETER["Central_Meridian",-85.83333333333333],PARAMETER["Latitude_Of_Origin",30.5],PARAMETER["Scale_Factor",0.99996],PARAMETER["False_Easting",656166.6666666666],PARAMETER["False_Northing",0],UNIT["Foot_US",0.30480060960121924]] '" 
            If Left(myDataRow("srtext"), 6) = "PROJCS" Then
                ReDim Preserve tmpDuplicates(6)
                ProjType = "Projected"

                myParamArr = Split(myDataRow("srtext"), """")
                myProjName = myParamArr(1)
                tmpDuplicates(0) = myProjName
                tmpDuplicates(1) = myDataRow("srid")
                Dim k As Integer
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",DATUM[" Then
                        tmpDuplicates(2) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",SPHEROID[" Then
                        tmpDuplicates(3) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If InStr(myParamArr(k), "UNIT") Then
                        If secondaryUnitIdx = 1 Then
                            tmpDuplicates(4) = myParamArr(k + 1)
                        End If
                        secondaryUnitIdx += 1
                    End If
                Next
                tmpDuplicates(5) = myDataRow("proj4text")
                For k = 0 To UBound(myParamArr)
                    ' Unlike GetProjInfoFromEPSG, slot 6 here needs a piece that is exactly
                    ' "]],PROJECTION[", the keyword after two closing brackets; any other layout
                    ' leaves it Nothing.
                    If myParamArr(k) = "]],PROJECTION[" Then
                        tmpDuplicates(6) = myParamArr(k + 1)
                    End If
                Next
                dataRowIdx += 1
                secondaryUnitIdx = 0
            ElseIf Left(myDataRow("srtext"), 6) = "GEOGCS" Then
                ReDim Preserve tmpDuplicates(6)
                ProjType = "Geographic"
                myParamArr = Split(myDataRow("srtext"), """")
                myProjName = myParamArr(1)
                tmpDuplicates(0) = myProjName
                tmpDuplicates(1) = myDataRow("srid")
                Dim k As Integer
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",DATUM[" Then
                        tmpDuplicates(2) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = ",SPHEROID[" Then
                        tmpDuplicates(3) = myParamArr(k + 1)
                    End If
                Next
                For k = 0 To UBound(myParamArr)
                    If myParamArr(k) = "]],UNIT[" Then
                        tmpDuplicates(4) = myParamArr(k + 1)
                    End If
                Next
                tmpDuplicates(5) = myDataRow("proj4text")
                dataRowIdx += 1
            End If
        Next

        GetProjInfoFromProj4 = tmpDuplicates

    End Function

    ''' <summary>
    ''' Builds a LIKE pattern from the three arguments and returns the proj4text of the first
    ''' matching row, or "" when nothing matches.
    ''' </summary>
    Public Function GetProj4FromDatumAndZone(ByVal datum As String, ByVal zone As String, ByVal hemi As String) As String
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpString As String = ""
        Dim tmpDuplicates(6) As String
        Dim myDataRow As DataRow
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"

        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT * FROM public_spatial_ref_sys WHERE srtext LIKE ?;"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        ' Example: datum "WGS 84", zone "33" and hemi "N" give the pattern %WGS 84 / UTM zone
        ' 33N%, matched anywhere in srtext; zone is used exactly as passed, so "3" and "03" search
        ' for different text.
        myOleDbCmd.Parameters.AddWithValue("@srtext", "%" & datum & " / UTM zone " & zone & hemi & "%")
        myOleDbDataAdapter = New OleDbDataAdapter(myOleDbCmd)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "All Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try
        ' Reading the row in its own Try turns a missing table or row into "" instead of an
        ' exception.
        Try
            myDataRow = myDataSet.Tables(0).Rows(0)
            tmpString = myDataRow("proj4text")
        Catch
            tmpString = ""
        End Try
        GetProj4FromDatumAndZone = tmpString
    End Function

    Public Function GetUnitsFromProj4(ByVal proj4 As String) As String
        Dim strTemp As String

        If InStr(proj4, "units=m") <> 0 Then
            strTemp = "meters"
        ElseIf InStr(proj4, "to_meter=0.304") <> 0 Then
            strTemp = "feet"
        Else
            strTemp = "lat/long"
        End If

        GetUnitsFromProj4 = ""
    End Function

    ''' <summary>
    ''' Returns the srtext of the first row whose proj4text contains the argument anywhere, so a
    ''' short fragment such as +proj=utm can match many rows and whichever the provider returns
    ''' first is used; no match makes Rows(0) throw.
    ''' </summary>
    Public Function GetSrTextFromProj4(ByVal proj4 As String) As String
        'Build DataSet
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6, 1) As String
        Dim myDataRow As DataRow
        Dim secondaryUnitIdx As Integer = 0
        Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
        Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
        Dim myOleDb As OleDbConnection
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Dim dbPath As String
        Dim connectionString As String
        Dim sqlCmd As String
        dbPath = myAssemblyPath & "\projection_info.mdb"
        connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath
        sqlCmd = "SELECT srtext FROM public_spatial_ref_sys WHERE proj4text LIKE ?"
        myOleDb = New OleDbConnection(connectionString)
        myOleDbCmd = New OleDbCommand(sqlCmd, myOleDb)
        myOleDbCmd.Parameters.AddWithValue("@proj4", "%" & proj4 & "%")
        myOleDbDataAdapter = New OleDbDataAdapter(myOleDbCmd)

        Try
            myOleDb.Open()
            myOleDbDataAdapter.Fill(myDataSet, "Wkt Records")
            myOleDb.Close()
        Catch oledbEx As OleDbException
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        Finally
            If myOleDb IsNot Nothing Then
                myOleDb.Dispose()
            End If
            myOleDb = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try

        myDataRow = myDataSet.Tables(0).Rows(0)
        Dim returnWkt As String = myDataRow("srtext")
        GetSrTextFromProj4 = returnWkt

    End Function

    ''' <summary>
    ''' Derives a srid from x and y, looks it up and returns its proj4text. x is used as a longitude
    ''' in degrees to get a 6-degree zone number and the sign of y chooses the prefix 326 or 327;
    ''' both arguments are ByRef but never changed.
    ''' </summary>
    Public Function GetWGSUTMProj(ByRef x As Double, ByRef y As Double) As String
        Dim myDataSet As New DataSet
        Dim tmpDuplicates(6, 1) As String
        Dim secondaryUnitIdx As Integer = 0
        Dim zoneIdx As Integer
        Dim zoneIdxStr As String
        Dim zoneIdxStr2 As String = ""
        Dim connectionString As String

        Try
            Dim myAssembly As String = System.Reflection.Assembly.GetExecutingAssembly.Location
            Dim myAssemblyPath As String = System.IO.Path.GetDirectoryName(myAssembly)
            Dim dbPath As String = myAssemblyPath & "\projection_info.mdb"
            connectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & dbPath

            ' Zone = floor((180 + x) / 6) + 1, e.g. x = 10 gives floor(31.67) + 1 = 32 and x = 180
            ' gives 61; Math.Floor returns a Double that is converted to Integer.
            If x >= 0 Then
                zoneIdx = Math.Floor((180 + x) / 6) + 1
            Else
                ' For negative x, Abs(-180 - x) equals 180 + x whenever x is at least -180, so
                ' this gives the same zone as the other branch: x = -85.8 yields floor(94.2 / 6) +
                ' 1 = 16.
                zoneIdx = Math.Floor(Math.Abs(-180 - x) / 6) + 1
            End If

            zoneIdxStr2 = ""

            ' Pads one-digit zones to two digits so the srid always has five digits, e.g. zone 5
            ' becomes "05".
            If Len(CStr(zoneIdx)) = 1 Then
                zoneIdxStr2 = "0" & zoneIdx
            Else
                zoneIdxStr2 = zoneIdx
            End If
            ' y of zero or more takes 326, negative y takes 327; x = -85.8 with y = 34 gives
            ' "32616", and with y = -34 gives "32716".
            If y >= 0 Then
                zoneIdxStr = "326" & zoneIdxStr2
            Else
                zoneIdxStr = "327" & zoneIdxStr2
            End If

        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
        Dim sqlCmd As String
        Dim myOleDbCmd As OleDbCommand
        Dim myOleDbConnection As OleDbConnection
        Dim myOleDbDataAdapter As OleDbDataAdapter
        Try
            ' zoneIdxStr holds only the digits built above and is placed in the SQL text directly.
            sqlCmd = "SELECT * FROM public_spatial_ref_sys WHERE srid = " & zoneIdxStr
            myOleDbConnection = New OleDbConnection(connectionString)
            myOleDbCmd = New OleDbCommand(sqlCmd, myOleDbConnection)
            myOleDbDataAdapter = New OleDbDataAdapter(sqlCmd, myOleDbConnection)
        Catch ex As Exception
            MsgBox(ex.Message & vbCrLf & ex.StackTrace)
        End Try
        Try
            myOleDbConnection.Open()
            If myOleDbDataAdapter IsNot Nothing Then
                ' Fill without a table name creates a table called "Table", still reached as
                ' Tables(0) below.
                myOleDbDataAdapter.Fill(myDataSet)
            Else
                MsgBox("dat is NOTHING")
            End If

            myOleDbConnection.Close()

        Catch oledbEx As OleDbException
            ' Here an OleDbException is shown to the user; other exceptions are not caught in this
            ' Try, so they reach the caller after Finally disposes the objects.
            MsgBox(oledbEx.Message & vbCrLf & oledbEx.StackTrace)
        Finally
            If myOleDbConnection IsNot Nothing Then
                myOleDbConnection.Dispose()
            End If
            myOleDbConnection = Nothing
            If myOleDbCmd IsNot Nothing Then
                myOleDbCmd.Dispose()
            End If
            myOleDbCmd = Nothing
            If myOleDbDataAdapter IsNot Nothing Then
                myOleDbDataAdapter.Dispose()
            End If
            myOleDbDataAdapter = Nothing
        End Try
        Dim tmpDataRow As DataRow
        ' If no row has the computed srid, Rows(0) throws IndexOutOfRangeException to the caller.
        tmpDataRow = myDataSet.Tables(0).Rows(0)
        Dim proj4 As String = tmpDataRow("proj4text")
        GetWGSUTMProj = proj4
    End Function
End Class
