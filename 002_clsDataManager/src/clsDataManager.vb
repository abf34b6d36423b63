' Wraps an OLE DB connection, a data adapter with a command builder, a DataSet holding one table
' named "Recordset", and a DataView over that table, so callers can load a query and then browse,
' sort, filter, search, edit and save its rows. Open has to run first: it releases any earlier
' objects, fills the table and builds the view that the Rs methods read and change. RsUpdate sends
' the edits back through the adapter. The Execute overloads run separate statements, either on a
' temporary connection built from a passed string or on the shared connection. Most public methods
' catch their own exceptions, raise OnDataError with a message, and return a failure value such as
' False, 0, -1 or Nothing instead of throwing.
Imports System.ComponentModel
Imports System.Data.OleDb

<AttributeUsage(AttributeTargets.All)> _
Public Class clsDataManager

    ''' <summary>
    ''' Selects how CompareString matches a string field during RsFind. The constructor sets
    ''' StartsWith as the default.
    ''' </summary>
    Public Enum FindTypeForStringEnum As Integer
        Equal = 1
        StartsWith = 2
        EndsWith = 3
        Contains = 4
    End Enum

    ''' <summary>
    ''' Raised from the catch blocks with a Greek message followed by the exception text, so callers
    ''' learn about failures without handling exceptions themselves.
    ''' </summary>
    Public Event OnDataError(ByVal ErrorMsg As String)

    ''' <summary>
    ''' These objects are public and are replaced by Open. Code that keeps a reference to one of
    ''' them can end up holding an object that Open or Close has already disposed.
    ''' </summary>
    Public objConnection As OleDbConnection
    Public objDataAdapter As OleDbDataAdapter
    Public objCommBuilder As OleDbCommandBuilder
    Public objDataSet As DataSet
    Public objDataView As DataView
    Private _ErrorMsg As String
    Private _AllowAdd As Boolean
    Private _AllowEdit As Boolean
    Private _AllowDelete As Boolean
    Private _SortText As String
    Private _FilterText As String
    Private _FindTypeForString As FindTypeForStringEnum
    Private _MatchCaseForString As Boolean

    <Category("Data"), Description("Επιτρέπει ή όχι την εισαγωγή νέων εγγραφών")> _
    Public Property AllowAdd() As Boolean
        Get
            Return _AllowAdd
        End Get
        Set(ByVal Value As Boolean)
            ' The setter only stores the flag. The view picks it up only in MakeDataView, so a
            ' change made after Open takes effect at the next Open or RsRefresh.
            If _AllowAdd <> Value Then
                _AllowAdd = Value
            End If
        End Set
    End Property

    <Description("Επιτρέπει ή όχι την τροποποίηση των εγγραφών"), Category("Data")> _
    Public Property AllowEdit() As Boolean
        Get
            Return _AllowEdit
        End Get
        Set(ByVal Value As Boolean)
            If _AllowEdit <> Value Then
                _AllowEdit = Value
            End If
        End Set
    End Property

    <Description("Επιτρέπει ή όχι την εισαγωγή νέων εγγραφών"), Category("Data")> _
    Public Property AllowDelete() As Boolean
        Get
            Return _AllowDelete
        End Get
        Set(ByVal Value As Boolean)
            If _AllowDelete <> Value Then
                _AllowDelete = Value
            End If
        End Set
    End Property

    <Browsable(False), Description("Επιστρέφει το αλφαριθμητικό Sort, όπως έχει τεθεί στην RsSort"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
    Public ReadOnly Property SortText() As String
        Get
            Return _SortText
        End Get
    End Property

    <Browsable(False), Description("Επιστρέφει το αλφαριθμητικό Filter, όπως έχει τεθεί στην RsFilter"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
    Public ReadOnly Property FilterText() As String
        Get
            Return _FilterText
        End Get
    End Property

    <Browsable(False), Description("O τύπος εύρεσης, για τη μέθοδο RsFind"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property FindTypeForString() As FindTypeForStringEnum
        Get
            Return _FindTypeForString
        End Get
        Set(ByVal Value As FindTypeForStringEnum)
            _FindTypeForString = Value
        End Set
    End Property

    <Browsable(False), Description("Ταίριασμα πεζών/κεφαλαίων, για τη μέθοδο RsFind"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property MatchCaseForString() As Boolean
        Get
            Return _MatchCaseForString
        End Get
        Set(ByVal Value As Boolean)
            _MatchCaseForString = Value
        End Set
    End Property

    <Category("Data"), Browsable(False), Description("Επιστρέφει το αλφαριθμητικό σύνδεσης με τη Βάση"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
    Public ReadOnly Property ConnectionString() As String
        Get
            ' Returns an empty string when no connection object exists, instead of throwing.
            If Not objConnection Is Nothing Then
                Return objConnection.ConnectionString
            Else
                Return ""
            End If
        End Get
    End Property

    <Category("Data"), Browsable(False), Description("Καθορίζει αν έχει αλλαγές (προσθήκες, μεταβολές, διαγραφές) το Dataset"), _
    EditorBrowsable(EditorBrowsableState.Always)> _
    Public ReadOnly Property HasChanges() As Boolean
        Get
            ' When there is no DataSet, the getter ends without a Return, so it yields the Boolean
            ' default, False.
            If Not objDataSet Is Nothing Then
                Return objDataSet.HasChanges()
            End If
        End Get
    End Property

    Sub New()
        ' Creates empty objects so the members are not Nothing before Open, and sets the defaults:
        ' all edits allowed, and case-sensitive StartsWith matching for RsFind.
        Try
            objConnection = New OleDbConnection
            objDataAdapter = New OleDbDataAdapter
            objCommBuilder = New OleDbCommandBuilder
            objDataSet = New DataSet
            objDataView = New DataView
            _AllowAdd = True
            _AllowEdit = True
            _AllowDelete = True
            _FilterText = ""
            _SortText = ""
            _FindTypeForString = FindTypeForStringEnum.StartsWith
            _MatchCaseForString = True
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να δημιουργήσω object instance" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
        End Try
    End Sub

    Public Function Open(ByVal strConnectionString As String, _
                         ByVal strSelectCommand As String, _
                         ByVal CommandType As CommandType) As Boolean
        Try
            'Κλείσιμο τυχόν προηγούμενης σύνδεσης με τη Βάση
            If Not objConnection Is Nothing Then objConnection.Close()
            ReleaseDataObjects()

            'Δημιουργία και Άνοιγμα σύνδεσης με τη Βάση
            objConnection = New OleDbConnection(strConnectionString)
            objConnection.Open()

            'Δημιουργία αντικειμένου DataAdapter
            objDataAdapter = New OleDbDataAdapter
            With objDataAdapter
                .SelectCommand = New OleDbCommand
                .SelectCommand.Connection = objConnection
                .SelectCommand.CommandType = CommandType
                .SelectCommand.CommandText = strSelectCommand
            End With

            'Δημιουργία αντικειμένου Dataset
            objDataSet = New DataSet
            ' The table name "Recordset" has to match what RsRefresh, RsUpdate and MakeDataView
            ' use. Fill puts the query result into a table with that name.
            objDataAdapter.Fill(objDataSet, "Recordset")

            'Δημιουργία του αντικειμένου OleDbCommandBuilder και Refresh του Schema,
            'στο DataAdapter
            objCommBuilder = New OleDbCommandBuilder(objDataAdapter)
            objCommBuilder.RefreshSchema()

            'Δημιουργία του αντικειμένου DataView
            If MakeDataView() = False Then
                Return False
            End If
            Return True
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να ανοίξω τη σύνδεση με τη Βάση." + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return False
        End Try
    End Function

    Public Function Close() As Boolean
        Try
            If Not objConnection Is Nothing Then objConnection.Close()
            ReleaseDataObjects()
            Return True
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να κλείσω τη σύνδεση με τη Βάση." + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return False
        End Try
    End Function

    Public Function RsCount() As Integer
        Try
            ' Counts only the rows visible through the current RowFilter. Any failure, such as a
            ' missing view, gives 0 and raises no event.
            Return objDataView.Count
        Catch
            Return 0
        End Try
    End Function

    Public Function RsEmpty() As Boolean
        Try
            If objDataView.Count > 0 Then
                Return False
            Else
                Return True
            End If
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να μετρήσω τις εγγραφές" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
        End Try
    End Function

    Public Sub RsRefresh()
        Try
            ' Clear empties the rows but keeps the table and its schema, so Fill loads a fresh
            ' copy of the same query into it. Pending local changes are discarded.
            objDataSet.Clear()
            objDataAdapter.Fill(objDataSet, "Recordset")
            If Not objDataView Is Nothing Then
                objDataView = Nothing
            End If
            ' Rebuilding the view applies the current AllowAdd, AllowEdit and AllowDelete values
            ' again.
            MakeDataView()
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να κάνω την ανανέωση των εγγραφών." + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
        End Try
    End Sub

    Public Function RsUpdate(Optional ByVal MakeRefresh As Boolean = False) As Boolean
        Try
            If objDataSet.HasChanges() Then
                ' Update runs the builder's commands for every added, changed or deleted row of
                ' the "Recordset" table. If it throws, the catch returns False and AcceptChanges
                ' is skipped, so the changes stay pending.
                objDataAdapter.Update(objDataSet, "Recordset")
                'Αποδοχή των αλλαγών
                'πάνω στο Dataset (ώστε να μη έχει πλέον αλλαγές)
                objDataSet.AcceptChanges()
            End If
            ' Setting MakeRefresh reloads the data from the database after saving, for example to
            ' pick up values that the database generated.
            If MakeRefresh = True Then
                RsRefresh()
            End If
            Return True
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να αποθηκεύσω τις αλλαγές στη Βάση" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return False
        End Try
    End Function

    Public Function RsCancelUpdate(Optional ByVal MakeRefresh As Boolean = False) As Boolean
        Try
            If objDataSet.HasChanges() Then
                'Απαλοιφή των αλλαγών πάνω στο DataSet
                objDataSet.RejectChanges()
            End If
            If MakeRefresh = True Then
                RsRefresh()
            End If
            Return True
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να κάνω ακύρωση των αλλαγών" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return False
        End Try
    End Function

    Public Function RsGetMaxValue(ByVal strFieldName As String) As Long
        ' The empty check uses the filtered view, but the search below uses a new view over the
        ' whole table, so the maximum ignores the current filter. If the filter hides every row,
        ' the result is 0.
        If objDataView.Count = 0 Then
            Return 0
        Else
            Dim objDataView2 As DataView = Nothing
            Try
                'Αν θέλω Descending, δε δουλεύει!!!
                objDataView2 = New DataView(objDataSet.Tables(0))
                objDataView2.Sort = strFieldName
                ' Sorting ascending and taking the last row gives the largest value. The value is
                ' then converted to Long, so the field has to hold a number that fits in a Long.
                Return objDataView2(objDataView2.Count - 1).Item(strFieldName)
            Catch e As Exception
                _ErrorMsg = "Δεν μπορώ να βρώ τη μέγιστη καταχωρημένη τιμή του πεδίου " + strFieldName + vbCrLf + vbCrLf + e.Message
                RaiseEvent OnDataError(_ErrorMsg)
                Return -1
            Finally
                objDataView2.Dispose()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Returns each non-null value of the field that appears in more than one row, listed once
    ''' each, or Nothing when there are none. The search runs over the whole table, not the filtered
    ''' view.
    ''' </summary>
    Public Function RsFindDuplicates(ByVal FieldName As String) As Object()
        If objDataView.Count = 0 Then
            Return Nothing
        Else
            Dim objValueArray() As Object
            Dim objDataView2 As DataView = Nothing
            Try
                objDataView2 = New DataView(objDataSet.Tables(0))
                Const DataStartPosition As Integer = 0
                Dim DataEndPosition As Integer
                DataEndPosition = objDataView2.Count
                Dim CurrentPosition As Integer
                Dim CurrentValue As Object
                Dim TestPosition As Integer
                Dim TestValue As Object

                ' A value of -1 means the result array has not been created yet. The Array.IndexOf
                ' checks are guarded by it for that reason.
                Dim DuplicateCounter As Integer = -1
                Dim DuplicateExists As Boolean
                'Για όλες τις εγγραφές
                For CurrentPosition = DataStartPosition To DataEndPosition - 1
                    CurrentValue = objDataView2.Item(CurrentPosition).Item(FieldName)
                    If Not CurrentValue Is DBNull.Value Then
                        DuplicateExists = False
                        'Έλεγχος αν είναι ήδη δηλωμένο διπλότυπο
                        If DuplicateCounter > -1 Then
                            ' Array.IndexOf compares with Equals, so a value already recorded
                            ' skips the inner scan.
                            If Array.IndexOf(objValueArray, CurrentValue) >= 0 Then
                                DuplicateExists = True
                            End If
                        End If
                        If DuplicateExists = False Then
                            'Έλεγχος για τυχόν ύπαρξη ίδιας τιμής σε άλλα πεδία
                            For TestPosition = DataStartPosition To DataEndPosition - 1
                                'Αν μιλάμε για διαφορετικό Position
                                If CurrentPosition <> TestPosition Then
                                    TestValue = objDataView2.Item(TestPosition).Item(FieldName)
                                    If Not TestValue Is DBNull.Value Then
                                        If TestValue = CurrentValue Then
                                            DuplicateExists = False
                                            'Έλεγχος αν είναι ήδη δηλωμένο διπλότυπο
                                            If DuplicateCounter > -1 Then
                                                ' This check runs again inside the inner loop. A
                                                ' value that appears three or more times matches
                                                ' several test rows, but it is stored only once.
                                                If Array.IndexOf(objValueArray, CurrentValue) >= 0 Then
                                                    DuplicateExists = True
                                                End If
                                            End If
                                            If DuplicateExists = False Then
                                                DuplicateCounter += 1
                                                ReDim Preserve objValueArray(DuplicateCounter)
                                                objValueArray(DuplicateCounter) = CurrentValue
                                            End If
                                        End If
                                    End If
                                End If
                            Next
                        End If
                    End If
                Next
                If DuplicateCounter > -1 Then
                    Return objValueArray
                Else
                    Return Nothing
                End If
            Catch e As Exception
                _ErrorMsg = "Δεν μπορώ να βρώ διπλές τιμές για το πεδίο : " + FieldName + vbCrLf + vbCrLf + e.Message
                RaiseEvent OnDataError(_ErrorMsg)
                Return Nothing
            Finally
                objDataView2.Dispose()
            End Try
        End If
    End Function

    ''' <summary>
    ''' Takes field names and search values in alternating order. It returns the index, in the
    ''' current filtered and sorted view, of the first row where every field matches, or -1 when no
    ''' row matches.
    ''' </summary>
    Public Function RsFind(ByVal ParamArray strSearchFieldsAndValues() As Object) As Long
        Dim objValue As Object
        Dim objDataView2 As DataView = Nothing
        Dim i As Integer
        Dim j As Integer = 0
        Dim k As Integer = -1
        Dim s As Integer
        Dim objSearchFields() As Object = Nothing
        Dim objSearchValues() As Object = Nothing
        ' Odd positions are fields and even positions are values, both indexed by k. For example,
        ' RsFind("Name", "Smi", "Age", 30) gives fields (Name, Age), values ("Smi", 30) and k = 1.
        For Each objValue In strSearchFieldsAndValues
            j = j + 1
            If j Mod 2 <> 0 Then
                k = k + 1
                ReDim Preserve objSearchFields(k)
                objSearchFields(k) = objValue
            Else
                ReDim Preserve objSearchValues(k)
                objSearchValues(k) = objValue
            End If
        Next

        Try
            ' The copy has the same table, filter and sort as objDataView, so the row index found
            ' here is also a valid index into objDataView, for example for RsGetRow.
            objDataView2 = New DataView(objDataView.Table)
            objDataView2.RowFilter = objDataView.RowFilter
            objDataView2.Sort = objDataView.Sort
            Dim bFound As Boolean = False
            For i = 0 To objDataView2.Count - 1
                s = i
                Dim TestValidation As Boolean = True
                Dim FieldValueIsString As Boolean = False

                ' A DBNull in any searched field rules the row out at once. String fields go
                ' through CompareString, which follows FindTypeForString and MatchCaseForString.
                ' Other types use VB equality with the given value.
                For j = 0 To k
                    If Not objDataView2(s).Item(objSearchFields(j)) Is DBNull.Value Then
                        FieldValueIsString = True
                        If objDataView2(s).Item(objSearchFields(j)).GetType().ToString = "System.String" Then
                            TestValidation = TestValidation And Me.CompareString(CStr(objDataView2(s).Item(objSearchFields(j))), CStr(objSearchValues(j)))
                        Else
                            TestValidation = TestValidation And (objDataView2(s).Item(objSearchFields(j)) = objSearchValues(j))
                        End If
                    Else
                        TestValidation = False
                        Exit For
                    End If
                Next

                ' FieldValueIsString becomes True once at least one searched field was non-null.
                ' With no arguments the loop does not run, so nothing is found and the result is
                ' -1.
                If TestValidation = True And FieldValueIsString = True Then
                    bFound = True
                    Exit For
                End If
            Next
            Return IIf(bFound = True, s, -1)
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ κάνω την αναζήτηση." + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return -1
        Finally
            objDataView2.Dispose()
        End Try
    End Function

    Public Function RsSort(ByVal ParamArray strKeyFields() As String) As Boolean
        Dim strField As String = ""
        Dim strSort As String = ""
        Try
            ' Joins the arguments with commas in the DataView sort syntax. For example,
            ' RsSort("Name", "Age DESC") gives "Name,Age DESC".
            For Each strField In strKeyFields
                strSort = IIf(strSort = "", strField, strSort & "," & strField)
            Next
            ' With no fields, or only blank ones, the current sort stays as it is and SortText is
            ' not changed, but the result is still True.
            If strSort.Trim.Length > 0 Then
                objDataView.Sort = strSort
                _SortText = strSort
            End If
            Return True
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να ταξινομήσω τις εγγραφές" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return False
        End Try
    End Function

    Public Function RsFilter(ByVal strFilter As String) As Boolean
        Try
            ' The expression uses DataView RowFilter syntax. An invalid expression throws here,
            ' before FilterText is updated, so FilterText keeps the last filter that worked.
            objDataView.RowFilter = strFilter
            _FilterText = strFilter
            Return True
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να φιλτράρω τις εγγραφές" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return False
        End Try
    End Function

    Public Function RsAddNewRow() As DataRowView
        Try
            ' AddNew fails when AllowAdd was False at the time the view was built. The new row
            ' joins the table only after it is ended or edited and committed, and it reaches the
            ' database only through RsUpdate.
            Return objDataView.AddNew
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να εισάγω τη γραμμή" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return Nothing
        End Try
    End Function

    Public Function RsGetRow(ByVal indexRow As Integer) As DataRowView
        Try
            ' The index counts rows in the filtered and sorted view, matching RsFind and RsCount,
            ' not positions in the underlying table.
            Return objDataView.Item(indexRow)
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να επιστρέψω τη γραμμή με index " + CStr(indexRow) + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return Nothing
        End Try
    End Function

    Public Function RsDeleteRow(ByVal index As Integer) As Boolean
        Try
            ' Deleting through the view only marks the row as deleted. RsUpdate sends the delete
            ' and RsCancelUpdate undoes it.
            objDataView.Delete(index)
            Return True
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να διαγράψω την εγγραφή " + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return False
        End Try
    End Function

    Public Function ExecuteCommand(ByVal strCommand As String, ByVal strConnectionString As String) As Integer
        ' This local connection hides the shared field. The statement runs on its own connection,
        ' which is disposed in Finally, so the loaded data is not affected.
        Dim objConnection As New OleDbConnection
        Dim objCommand As OleDbCommand
        Try
            objConnection.ConnectionString = strConnectionString
            objConnection.Open()
            objCommand = New OleDbCommand(strCommand, objConnection)
            ' Returns the number of rows the statement affected. On failure it returns 0, which
            ' looks the same as a statement that matched no rows.
            Return objCommand.ExecuteNonQuery()
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να εκτελέσω το ερώτημα." + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return 0
        Finally
            If Not objCommand Is Nothing Then objCommand.Dispose()
            objConnection.Dispose()
        End Try
    End Function

    Public Function ExecuteCommand(ByVal strCommand As String) As Integer
        Dim objCommand As OleDbCommand
        Try
            ' Uses the shared connection and opens it if needed, but leaves it open afterwards. If
            ' the connection object is Nothing, nothing runs and the result is the default, 0.
            If Not objConnection Is Nothing Then
                If objConnection.State = ConnectionState.Closed Then
                    objConnection.Open()
                End If
                objCommand = New OleDbCommand(strCommand, objConnection)
                Return objCommand.ExecuteNonQuery()
            End If
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να εκτελέσω το ερώτημα." + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return 0
        Finally
            If Not objCommand Is Nothing Then objCommand.Dispose()
        End Try
    End Function

    ''' <summary>
    ''' The connection is not disposed here because the returned reader reads through it; closing
    ''' the reader closes the connection.
    ''' </summary>
    Public Function ExecuteReader(ByVal strSQL As String, ByVal strConnectionString As String) As OleDbDataReader
        Dim objConnection As New OleDbConnection
        Dim objCommand As OleDbCommand
        Try
            objConnection.ConnectionString = strConnectionString
            objConnection.Open()

            objCommand = New OleDbCommand(strSQL, objConnection)
            Return objCommand.ExecuteReader(CommandBehavior.CloseConnection)
        Catch e As Exception
            ' No reader was returned to own the connection, so it is disposed here. Otherwise it
            ' would stay open.
            objConnection.Dispose()
            _ErrorMsg = "Δεν μπορώ να δημιουργήσω το DataReader" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return Nothing
        Finally
            If Not objCommand Is Nothing Then objCommand.Dispose()
        End Try
    End Function

    Public Function ExecuteReader(ByVal strSQL As String) As OleDbDataReader
        Dim objCommand As OleDbCommand
        Try
            ' Runs on the shared connection without opening it, so Open must have left it open.
            ' The reader does not close the connection, and only one open reader per connection is
            ' usually allowed, so callers should close it before the next command.
            objCommand = New OleDbCommand(strSQL, objConnection)
            Return objCommand.ExecuteReader()
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να δημιουργήσω το DataReader" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return Nothing
        Finally
            If Not objCommand Is Nothing Then objCommand.Dispose()
        End Try
    End Function

    Public Function ExecuteScalar(ByVal strAggregateSQL As String, ByVal strConnectionString As String) As Object
        Dim objConnection As New OleDbConnection
        Dim objCommand As OleDbCommand
        Try
            objConnection.ConnectionString = strConnectionString
            objConnection.Open()

            objCommand = New OleDbCommand(strAggregateSQL, objConnection)
            ' Returns the first column of the first row, which suits aggregate queries such as
            ' COUNT or MAX. The temporary connection is disposed in Finally.
            Return objCommand.ExecuteScalar()
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να εκτελέσω το ερώτημα" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return Nothing
        Finally
            If Not objCommand Is Nothing Then objCommand.Dispose()
            objConnection.Dispose()
        End Try
    End Function

    Public Function ExecuteScalar(ByVal strAggregateSQL As String) As Object
        Dim objCommand As OleDbCommand
        Try
            ' Returns Nothing both when there is no connection and on error, the same result as a
            ' query that found no row.
            If Not objConnection Is Nothing Then
                If objConnection.State = ConnectionState.Closed Then
                    objConnection.Open()
                End If
                objCommand = New OleDbCommand(strAggregateSQL, objConnection)
                Return objCommand.ExecuteScalar()
            Else
                Return Nothing
            End If
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να εκτελέσω το ερώτημα" + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return Nothing
        Finally
            If Not objCommand Is Nothing Then objCommand.Dispose()
        End Try
    End Function

    Private Function MakeDataView() As Boolean
        Try
            'Δημιουργία του αντικειμένου DataView (περνάμε στο Dataview την πηγή δεδομένων)
            objDataView = New DataView
            ' The view is the table's DefaultView, so the sort and filter set through objDataView
            ' also apply to anything else bound to that default view.
            objDataView = objDataSet.Tables("Recordset").DefaultView
            ' The Allow flags are copied here only. This is the point where AllowAdd, AllowEdit
            ' and AllowDelete reach the view.
            objDataView.AllowNew = Me.AllowAdd
            objDataView.AllowEdit = Me.AllowEdit
            objDataView.AllowDelete = Me.AllowDelete
            Return True
        Catch e As Exception
            _ErrorMsg = "Δεν μπορώ να δημιουργήσω το DataView." + vbCrLf + vbCrLf + e.Message
            RaiseEvent OnDataError(_ErrorMsg)
            Return False
        End Try
    End Function

    Private Function CompareString(ByVal strFieldValue As String, ByVal strValue As String) As Boolean
        Dim String1 As String
        Dim String2 As String
        Try
            ' When case is ignored, both sides are upper-cased. For example, with StartsWith,
            ' "Smith" and "sm" become "SMITH" and "SM", which match.
            If _MatchCaseForString = True Then
                String1 = strFieldValue
                String2 = strValue
            Else
                String1 = strFieldValue.ToUpper
                String2 = strValue.ToUpper
            End If

            Select Case _FindTypeForString
                Case FindTypeForStringEnum.Equal
                    Return (String1 = String2)
                Case FindTypeForStringEnum.StartsWith
                    Return String1.StartsWith(String2)
                Case FindTypeForStringEnum.EndsWith
                    Return String1.EndsWith(String2)
                Case FindTypeForStringEnum.Contains
                    ' InStr is 1-based and returns 0 when String2 is not found. Any other result
                    ' means String1 contains it.
                    Return IIf(InStr(1, String1, String2) = 0, False, True)
            End Select

        Catch
            Return False
        End Try
    End Function

    Private Sub ReleaseDataObjects()
        ' Lets each disposal run even when an earlier one fails. For example, after the
        ' constructor the adapter has no SelectCommand, so its Dispose call fails and the rest
        ' still run.
        On Error Resume Next
        objDataView.Dispose()
        objDataAdapter.SelectCommand.Dispose()
        objCommBuilder.Dispose()
        objDataAdapter.Dispose()
        objDataSet.Dispose()
        objConnection.Dispose()
    End Sub

End Class
