''' <summary>
''' Holds the quiz program's shared state (database connection string, current player, current
''' question properties, sound flag) plus cursor helpers, converters between empty values and
''' DBNull, and saving of the player's score into a high-score table kept to ten rows.
''' SaveCurrentPlayerScore opens the sorted High_Scores table, decides whether the score qualifies,
''' and calls AddScoreOfCurrentPlayer to append and commit the row before closing the table.
''' </summary>
Module Module1

    ''' <summary>
    ''' The "\..\" after the executable's full path steps past the exe file name, so the database
    ''' resolves to the Data folder beside the executable.
    ''' </summary>
    Private strPathDB As String = Application.ExecutablePath & "\..\Data\QuizBase.mdb"

    Public strAppPath As String = Application.ExecutablePath & "\..\"

    Public strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0; " & _
                               "Data Source=" & strPathDB & ";" & _
                               "Jet OLEDB:Database Password=YOUR_DB_PASSWORD"

    Public CurrentPlayer As New clsPlayer("Άγνωστος")

    Public CurrentQuestionProperties As New clsQuestionProperties

    Public SoundsOn As Boolean = True

    Public Sub SetWaitCursor()
        Cursor.Current = Cursors.WaitCursor
    End Sub

    Public Sub SetDefaultCursor()
        Cursor.Current = Cursors.Default
    End Sub

    ''' <summary>
    ''' Empty strings become DBNull so blank fields are stored as null rather than as zero-length
    ''' text.
    ''' </summary>
    Public Function SetDBValue(ByVal value As String) As Object
        If value.Length = 0 Then
            Return DBNull.Value
        Else
            Return value
        End If
    End Function

    Public Function GetDBValue(ByVal value As Object) As Object
        If Convert.IsDBNull(value) Then
            Return ""
        Else
            Return value
        End If
    End Function

    ''' <summary>
    ''' Null numeric columns read as 0, so score comparisons never see DBNull.
    ''' </summary>
    Public Function GetDBValueForNumeric(ByVal value As Object) As Object
        If Convert.IsDBNull(value) Then
            Return 0
        Else
            Return value
        End If
    End Function

    Public Function GetDBValueForDate(ByVal value As Object) As Object
        If Convert.IsDBNull(value) Then
            Return "1/1/1900"
        Else
            Return value
        End If
    End Function

    Public Function GetDateForSQL(ByVal dt As DateTime) As String
        ' επισtρέφει την ημερομηνία σε σαφώς καθορισμένη μορφή έτσι όπως
        ' αναμένεται από την SQL ...
        Return Format(dt, "MM/dd/yyyy")
    End Function

    Public Sub SaveCurrentPlayerScore()

        ' αποθηκεύουμε το σκορ του παίκτη εδώ

        Dim DatScores As New clsDataManager.clsDataManager

        ' Sorting by Points descending puts the lowest score last, so row i - 1 is the one to
        ' beat.
        If DatScores.Open(strConn, "Select * from High_Scores order by Points DESC,PlayerName ASC", CommandType.Text) = False Then
            MsgBox("Δεν μπορώ να ανοίξω τον πίνακα των High Scores", MsgBoxStyle.Critical, "Αποθήκευση score")
        Else
            ' A score of zero or less is never saved.
            If CurrentPlayer.Pontoi > 0 Then
                Dim i As Integer = DatScores.RsCount
                If i = 0 Then
                    ' δεν υπάρχει τίποτε στον πίνακα .....
                    AddScoreOfCurrentPlayer(DatScores)
                ElseIf i >= 10 Then
                    ' ελέγχουμε εάν το σκορ του παίκτη είναι μεγαλύτερο από το τελευταίο του πίνακα
                    ' και στην περίπωση αυτή το σβήνουμε και βάζουμε το νέο.
                    If CurrentPlayer.Pontoi > GetDBValueForNumeric(DatScores.objDataView(i - 1).Item("Points")) Then
                        ' With ten or more rows, only the single lowest row is removed, and only
                        ' when the new score is strictly higher; a tie keeps the old entry.
                        DatScores.objDataView(i - 1).Delete()
                        ' Add current player score
                        AddScoreOfCurrentPlayer(DatScores)
                    End If
                Else
                    ' Add current player score
                    AddScoreOfCurrentPlayer(DatScores)
                End If
            End If
            DatScores.Close()
        End If
        DatScores = Nothing

    End Sub

    Private Sub AddScoreOfCurrentPlayer(ByRef DatScores As clsDataManager.clsDataManager)
        ' προσθέτουμε το score του παίκτη
        With DatScores.RsAddNewRow()
            .Item("PlayerName") = SetDBValue(CurrentPlayer.Onoma)
            .Item("Points") = SetDBValue(CType(CurrentPlayer.Pontoi, String))
            .EndEdit()
        End With
        ' Commits the new row, and any deletion made in the same view, before the caller closes
        ' the table.
        DatScores.RsUpdate(False)
    End Sub

End Module
