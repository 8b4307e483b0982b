' Keeps playlists and tracks in PlayLists.xml and Tracks.xml under the startup folder, and holds
' program-wide state for the current playlists, sync, recording and demo mode. Each read loads a
' file into a new DataSet, and when the file yields no table it adds an empty schema table so
' callers can use Tables(0). Each add reads the file again, appends one row with its deleted flag
' at "0" and writes the whole set back. The remove routines only delete rows from a DataSet in
' memory. RegCodeCheck derives a number from a key code and a password and compares it with a
' registration code.
Imports System.Xml
Imports System.IO
Imports System.Data.OleDb
Module ModuleXML
    Public CurrentPlayList As ClassPlayList
    ''' <summary>
    ''' This field is declared without a type, so it is an Object. Both XML file paths are built by
    ''' appending a file name to it.
    ''' </summary>
    Public FilePath = Application.StartupPath
    Public PlayList1, PlayList2 As ClassPlayList
    Public PlayList1Track, PlayList2Track As Integer
    Public SyncOn As Boolean = True
    Public Record As Boolean = False
    Public Recorded As ClassRecorder
    Public DemoMode As Boolean = True

#Region " PlayList XML procedues"

    ''' <summary>
    ''' Builds the PLAYLIST table with untyped columns, which default to String. Rows are filled and
    ''' filtered by position, so PLAYLISTNAME must stay at 0 and DELETED at 2.
    ''' </summary>
    Sub CreatePlayListTable(ByRef XMLDataSet As DataSet)
        Dim DataTable As New DataTable
        Dim DataColumn As DataColumn

        DataTable.TableName = "PLAYLIST"

        DataColumn = New DataColumn
        DataColumn.ColumnName = "PLAYLISTNAME"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "PLAYLISTSHOW"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "DELETED"
        DataTable.Columns.Add(DataColumn)

        XMLDataSet.Tables.Add(DataTable)

    End Sub

    Function XMLReadPlayLists()
        Dim Dataset As New DataSet
        ' ReadXml raises an exception if the file is missing. A file written from an empty table
        ' holds no rows, so reading it back yields no table, hence the check below.
        Dataset.ReadXml(FilePath & "\PlayLists.xml")

        If Dataset.Tables.Count = 0 Then
            CreatePlayListTable(Dataset)
        End If
        XMLReadPlayLists = Dataset
    End Function

    Sub XMLAddToPlayLists(ByVal PlayListName As String, ByVal PlayListShow As String)
        Dim XMLData1 As DataSet = XMLReadPlayLists()
        ' Rows.Add maps array positions to columns, so these three elements must follow the column
        ' order of CreatePlayListTable.
        Dim NewRecord(2) As String

        NewRecord(0) = PlayListName
        NewRecord(1) = PlayListShow
        NewRecord(2) = "0"
        XMLData1.Tables(0).Rows.Add(NewRecord)

        ' Writes the whole DataSet over the file, so the file also gains the PLAYLIST table when
        ' that table was just created.
        XMLData1.WriteXml(FilePath & "\PlayLists.xml")

    End Sub

#End Region

#Region " Track File XML Procedures"

    ''' <summary>
    ''' The positions of these ten columns are relied on elsewhere: XMLFindTrack reads 0 for the
    ''' name, 2 for the playlist and 9 for DELETED.
    ''' </summary>
    Sub CreateTrackTable(ByRef XMLDataSet As DataSet)
        Dim DataTable As New DataTable
        Dim DataColumn As DataColumn

        DataTable.TableName = "TRACK"

        DataColumn = New DataColumn
        DataColumn.ColumnName = "TRACKNAME"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "TRACKFILE"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "PLAYLIST"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "LEVEL"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "CUE"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "PAGE"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "ORDER"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "INPOINT"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "OUTPOINT"
        DataTable.Columns.Add(DataColumn)

        DataColumn = New DataColumn
        DataColumn.ColumnName = "DELETED"
        DataTable.Columns.Add(DataColumn)

        XMLDataSet.Tables.Add(DataTable)

    End Sub

    Function XMLReadTracks()
        Dim DataSet As New DataSet

        DataSet.ReadXml(FilePath & "\Tracks.xml")

        If DataSet.Tables.Count = 0 Then
            CreateTrackTable(DataSet)
        End If

        XMLReadTracks = DataSet

    End Function

    Sub XMLAddToTracks(ByVal TrackName As String, ByVal Track As String, ByVal PlayList As String, _
                        ByVal Level As String, ByVal Cue As String, ByVal PageNumber As String, _
                        ByVal TrackOrder As String, ByVal InPoint As Integer, ByVal OutPoint As Integer)

        Dim XMLData1 As DataSet = XMLReadTracks()

        Dim NewRecord(9) As String
        NewRecord(0) = TrackName
        NewRecord(1) = Track
        NewRecord(2) = PlayList
        NewRecord(3) = Level
        NewRecord(4) = Cue
        NewRecord(5) = PageNumber
        NewRecord(6) = TrackOrder
        ' InPoint and OutPoint are Integers stored into a String array, so they are written as
        ' text, such as "125".
        NewRecord(7) = InPoint
        NewRecord(8) = OutPoint
        ' The integer 0 becomes the string "0", the value that XMLFindTrack matches and
        ' XMLRemoveDeleted keeps.
        NewRecord(9) = 0

        XMLData1.Tables(0).Rows.Add(NewRecord)
        XMLData1.WriteXml(FilePath & "\Tracks.xml")
    End Sub

    ''' <summary>
    ''' Works like XMLRemoveNonePlaylists but tests column 2, PLAYLIST, so only the tracks of the
    ''' named playlist remain. The parameter hides the module field of the same name.
    ''' </summary>
    Sub XMLRemoveNonePlaylistTracks(ByRef XMLDataSet As DataSet, ByVal CurrentPlayList As String)

        Dim Count1 As Integer
        Dim DataRow As DataRow

        Do While Count1 < XMLDataSet.Tables(0).Rows.Count

            DataRow = XMLDataSet.Tables(0).Rows(Count1)
            If DataRow(2) <> CurrentPlayList Then
                XMLDataSet.Tables(0).Rows(Count1).Delete()
            Else
                Count1 += 1
            End If

        Loop
    End Sub

#End Region

#Region " Generic XML Procedures"

    ''' <summary>
    ''' Tests column 0, PLAYLISTNAME, so only the rows of the named playlist remain. Nothing is
    ''' written back to the file.
    ''' </summary>
    Sub XMLRemoveNonePlaylists(ByRef XMLDataSet As DataSet, ByVal CurrentPlayList As String)

        Dim Count1 As Integer
        Dim DataRow As DataRow

        ' The index advances only past kept rows, so a deleted row leaves Rows and the next row
        ' takes its index.
        Do While Count1 < XMLDataSet.Tables(0).Rows.Count

            DataRow = XMLDataSet.Tables(0).Rows(Count1)
            If DataRow(0) <> CurrentPlayList Then
                XMLDataSet.Tables(0).Rows(Count1).Delete()
            Else
                Count1 += 1
            End If
        Loop
    End Sub

    ''' <summary>
    ''' With the layouts above, DeletedColumn is 2 for the playlist table and 9 for the track table.
    ''' Rows flagged "1" are removed, and all others stay.
    ''' </summary>
    Sub XMLRemoveDeleted(ByRef XMLDataSet As DataSet, ByVal DeletedColumn As Integer)

        Dim Count1 As Integer
        Dim DataRow As DataRow

        Do While Count1 < XMLDataSet.Tables(0).Rows.Count

            DataRow = XMLDataSet.Tables(0).Rows(Count1)
            If DataRow.Item(DeletedColumn) = "1" Then
                XMLDataSet.Tables(0).Rows(Count1).Delete()
            Else
                Count1 += 1
            End If

        Loop
    End Sub
#End Region

    Function RegCodeCheck(ByVal KeyCode As String, ByVal Password As String, ByVal RegCode As String) As Boolean

        Dim Count1, Count2 As Integer
        Dim TextChar As String
        Dim CodeTotal As Long = 0
        Dim PasswordTotal As Long = 1


        ' KeyCode is not upper-cased, so only digits and capital A to F add their hex value, and
        ' any other character adds nothing.
        For Count1 = 0 To KeyCode.Length - 1
            TextChar = KeyCode.Chars(Count1)
            Select Case TextChar
                Case "0" : CodeTotal += 0
                Case "1" : CodeTotal += 1
                Case "2" : CodeTotal += 2
                Case "3" : CodeTotal += 3
                Case "4" : CodeTotal += 4
                Case "5" : CodeTotal += 5
                Case "6" : CodeTotal += 6
                Case "7" : CodeTotal += 7
                Case "8" : CodeTotal += 8
                Case "9" : CodeTotal += 9
                Case "A" : CodeTotal += 10
                Case "B" : CodeTotal += 11
                Case "C" : CodeTotal += 12
                Case "D" : CodeTotal += 13
                Case "E" : CodeTotal += 14
                Case "F" : CodeTotal += 15
            End Select
        Next

        ' Dividing the Long by 4 gives a Double that is rounded back into the Long, with halves
        ' going to the even number: 11 gives 3, and 10 gives 2.
        CodeTotal = CodeTotal / 4
        CodeTotal = CodeTotal * Password.Length

        ' Each upper-cased password character adds its score: digits 0 to 9 add 1 to 10, letters A
        ' to Z add 11 to 36, and others add nothing. For example, KeyCode "1A" gives 11, which
        ' becomes 3; password "ab" then gives 3×2=6 and 1+11+12=24.
        For Count2 = 0 To Password.Length - 1
            TextChar = Password.Chars(Count2)
            TextChar = TextChar.ToUpper
            Select Case TextChar
                Case "0" : PasswordTotal += 1
                Case "1" : PasswordTotal += 2
                Case "2" : PasswordTotal += 3
                Case "3" : PasswordTotal += 4
                Case "4" : PasswordTotal += 5
                Case "5" : PasswordTotal += 6
                Case "6" : PasswordTotal += 7
                Case "7" : PasswordTotal += 8
                Case "8" : PasswordTotal += 9
                Case "9" : PasswordTotal += 10
                Case "A" : PasswordTotal += 11
                Case "B" : PasswordTotal += 12
                Case "C" : PasswordTotal += 13
                Case "D" : PasswordTotal += 14
                Case "E" : PasswordTotal += 15
                Case "F" : PasswordTotal += 16
                Case "G" : PasswordTotal += 17
                Case "H" : PasswordTotal += 18
                Case "I" : PasswordTotal += 19
                Case "J" : PasswordTotal += 20
                Case "K" : PasswordTotal += 21
                Case "L" : PasswordTotal += 22
                Case "M" : PasswordTotal += 23
                Case "N" : PasswordTotal += 24
                Case "O" : PasswordTotal += 25
                Case "P" : PasswordTotal += 26
                Case "Q" : PasswordTotal += 27
                Case "R" : PasswordTotal += 28
                Case "S" : PasswordTotal += 29
                Case "T" : PasswordTotal += 30
                Case "U" : PasswordTotal += 31
                Case "V" : PasswordTotal += 32
                Case "W" : PasswordTotal += 33
                Case "X" : PasswordTotal += 34
                Case "Y" : PasswordTotal += 35
                Case "Z" : PasswordTotal += 36
            End Select
        Next

        ' Continuing the example, 6×24=144, so RegCode must be "144".
        CodeTotal = CodeTotal * PasswordTotal

        ' The product is compared as decimal text, so a RegCode with leading zeros or spaces does
        ' not match.
        If CodeTotal.ToString = RegCode Then
            RegCodeCheck = True
        Else
            RegCodeCheck = False
        End If

    End Function

End Module
