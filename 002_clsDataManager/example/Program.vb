' Example of clsDataManager: a database of its own, one table opened through the library, and its
' rows added, found, filtered, sorted, updated and deleted.
Imports System.IO

Module Program

    Sub Main()
        ' The database file sits in the temp folder under a fixed name, so each run writes over
        ' the file left by the last one.
        Dim file As String = Path.Combine(Path.GetTempPath(), "clsDataManagerExample.mdb")
        IO.File.WriteAllBytes(file, New Byte() {})
        Dim conn As String = "Provider=Microsoft.Jet.OLEDB.4.0; Data Source=" & file & ";"
        Dim dm As New clsDataManager.clsDataManager
        ' Errors from the library arrive through this event, so a failing step is printed to the
        ' console instead of being thrown here.
        AddHandler dm.OnDataError, Sub(msg) Console.WriteLine("OnDataError: " & msg)

        dm.ExecuteCommand("CREATE TABLE Players (ID INTEGER PRIMARY KEY, Name TEXT, Points INTEGER)", conn)
        dm.Open(conn, "Select * from Players", CommandType.Text)
        ' Each entry is a name and its points joined by a colon; for example "Άννα:20" splits into
        ' Name Άννα and Points 20.
        For Each player In {"Ελένη:30", "Νίκος:10", "Άννα:20", "Κώστας:40"}
            With dm.RsAddNewRow()
                .Item("ID") = dm.RsCount
                .Item("Name") = player.Split(":"c)(0)
                .Item("Points") = CInt(player.Split(":"c)(1))
                .EndEdit()
            End With
        Next
        ' The four rows added above are written to the file only here, in this one call.
        dm.RsUpdate(True)
        Show("added", dm)

        Console.WriteLine("RsFind(""Name"", ""Άν"") = " & dm.RsFind("Name", "Άν"))
        dm.RsSort("Points DESC")
        Show("sorted by Points DESC", dm)
        dm.RsFilter("Points >= 20")
        Show("filtered Points >= 20", dm)
        ' An empty filter brings back every row, so the lookups by name below can find any player.
        dm.RsFilter("")

        dm.RsGetRow(dm.RsFind("Name", "Νίκος")).Item("Points") = 50
        dm.RsDeleteRow(dm.RsFind("Name", "Κώστας"))
        dm.RsUpdate(True)
        Show("Νίκος updated, Κώστας deleted", dm)
        ' Close ends the table opened through the library. The reader and the scalar below each
        ' take the connection string again.
        dm.Close()

        ' The rows are read back from the file itself, so the output shows what RsUpdate saved
        ' rather than what the library holds in memory.
        Dim reader = dm.ExecuteReader("select Name, Points from Players order by Name", conn)
        Console.WriteLine("read back from the file:")
        While reader.Read()
            Console.WriteLine("  " & reader("Name") & " " & reader("Points"))
        End While
        reader.Close()
        Console.WriteLine("max ID: " & dm.ExecuteScalar("select max(ID) from Players", conn).ToString)
    End Sub

    ''' <summary>
    ''' Show walks positions 0 to RsCount - 1 through RsGetRow, so it prints whatever those two give
    ''' after the latest sort or filter.
    ''' </summary>
    Private Sub Show(ByVal title As String, ByVal dm As clsDataManager.clsDataManager)
        Console.WriteLine(title & ":")
        For i As Integer = 0 To dm.RsCount - 1
            Console.WriteLine("  " & dm.RsGetRow(i).Item("ID") & " " & dm.RsGetRow(i).Item("Name") & " " & dm.RsGetRow(i).Item("Points"))
        Next
    End Sub

End Module
