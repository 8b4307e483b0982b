''' <summary>
''' Linear searches over a DataSet's Tables(0) return the index of the first matching row, or -1
''' when no row matches. XMLSort reorders that table by overwriting row values through ItemArray, so
''' the DataRow objects stay at their positions while their contents move between them.
''' </summary>
Module ModuleSortandFind
    Function XMLFindTrack(ByRef FindData As DataSet, ByVal PlayList As String, ByVal TrackName As String) As Integer

        Dim Count As Integer
        Dim foundrow As Integer = -1
        Dim FindRow As DataRow

        ' The loop runs to Rows.Count inclusive, but the check below exits before that index is
        ' read, so an empty table returns -1.
        For Count = 0 To FindData.Tables(0).Rows.Count

            If Count >= FindData.Tables(0).Rows.Count Then
                Exit For
            End If

            If foundrow <> -1 Then
                Exit For
            End If

            FindRow = FindData.Tables(0).Rows(Count)

            ' Columns 0, 2 and 9 are the name, playlist and DELETED columns of the track table, so
            ' a track whose flag is not 0 never matches.
            If FindRow.Item(0) = TrackName And FindRow.Item(2) = PlayList And FindRow.Item(9) = 0 Then
                foundrow = Count
            End If

        Next
        XMLFindTrack = foundrow
    End Function

    Function XMLFind(ByRef FindData As DataSet, ByVal TableColumn As Integer, ByVal SearchString As String) As Integer

        Dim Count As Integer
        Dim foundrow As Integer = -1
        Dim FindRow As DataRow

        For Count = 0 To FindData.Tables(0).Rows.Count - 1

            If Count >= FindData.Tables(0).Rows.Count Then
                Exit For
            End If

            If foundrow <> -1 Then
                Exit For
            End If

            FindRow = FindData.Tables(0).Rows(Count)

            If FindRow.Item(TableColumn) = SearchString Then
                foundrow = Count
            End If

        Next
        XMLFind = foundrow
    End Function

    Sub XMLSort(ByRef XMLDataSet As DataSet, ByVal SortColumn As Integer, ByVal Columns As Integer)

        Dim Count1, Count2 As Integer
        Dim TextField As String
        Dim DataTable As DataTable

        DataTable = XMLDataSet.Tables(0)

        ' An insertion sort of whole rows: each row is held, the rows before it that sort after it
        ' move down one, and the held row goes into the gap.
        For Count1 = 1 To DataTable.Rows.Count - 1
            TextField = DataTable.Rows(Count1)(SortColumn)
            Dim HeldRow As Object() = DataTable.Rows(Count1).ItemArray
            For Count2 = Count1 To 1 Step (-1)
                ' Keys compare as text, so "10" sorts before "9". Equal keys stop the shifting,
                ' which keeps their original order.
                If (TextField < DataTable.Rows(Count2 - 1)(SortColumn)) = True Then
                    DataTable.Rows(Count2).ItemArray = DataTable.Rows(Count2 - 1).ItemArray
                Else
                    Exit For
                End If
            Next
            ' Count2 is the index where shifting stopped, or 0 when the loop ran out. For example,
            ' keys B, C, A put A at row 0 and move B and C to rows 1 and 2.
            DataTable.Rows(Count2).ItemArray = HeldRow
        Next

        DataTable = Nothing

    End Sub
End Module
