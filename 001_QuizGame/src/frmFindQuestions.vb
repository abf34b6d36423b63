Public Class frmFindQuestions

    Private _ErrorAssign As Boolean = False
    Private _DatFCategories As DataView
    Private _DatFLevels As DataView
    Private _FilterRow As String = ""

    Public WriteOnly Property DatFCategories() As DataView
        Set(ByVal Value As DataView)
            'Set the DataView object of Categories to our (local) variable
            Try
                _DatFCategories = Value
                FillComboCategories()
            Catch
                _ErrorAssign = True
            End Try
        End Set
    End Property

    Public WriteOnly Property DatFLevels() As DataView
        Set(ByVal Value As DataView)
            'Set the DataView object of Levels to our (local) variable
            Try
                _DatFLevels = Value
                FillComboLevels()
            Catch
                _ErrorAssign = True
            End Try
        End Set
    End Property

    Public ReadOnly Property FilterRow() As String
        Get
            Return _FilterRow
        End Get
    End Property

    Public Sub New(ByVal objCategories As DataView, ByVal objLevels As DataView)
        MyBase.New()

        'This call is required by the designer.
        InitializeComponent()

        'A Categories DataView object is the parameter of this form
        DatFCategories = objCategories

        'A Levels DataView object is the parameter of this form
        DatFLevels = objLevels

    End Sub

    Private Sub frmFindQuestions_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            If _ErrorAssign Then
                Me.Close()
            End If
        Catch
        Finally
            SetDefaultCursor()
        End Try
    End Sub

    Private Sub FillComboCategories()
        Try
            ' If the view is Nothing this throws and is swallowed, leaving the combo empty with
            ' SelectedIndex -1, which Find treats as no category condition.
            Dim nCount As Integer = _DatFCategories.Count
            Dim intPos As Integer
            With Me.cboCategories.Items
                .Clear()
                ' Index 0 is the "all" entry, so combo index i maps to row i-1 of the view; the
                ' view's rows must keep their order between filling and Find.
                .Add("'Ολες")
                For intPos = 0 To nCount - 1
                    .Add(_DatFCategories.Item(intPos)("Category"))
                Next
            End With
            Me.cboCategories.SelectedIndex = 0
        Catch
        End Try
    End Sub

    Private Sub FillComboLevels()
        Try
            Dim nCount As Integer = _DatFLevels.Count
            Dim intPos As Integer
            With Me.cboLevels.Items
                .Clear()
                .Add("'Ολα")
                For intPos = 0 To nCount - 1
                    .Add(_DatFLevels.Item(intPos)("Level_Descr"))
                Next
            End With
            Me.cboLevels.SelectedIndex = 0
        Catch
        End Try
    End Sub

    Private Sub LbtnFind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LbtnFind.Click
        'Find the Filter Expression of the form and assign it to the public property FilterRow
        Try
            Dim IDCat, IDLev As Long
            Dim strRow As String = ""
            'Find the ID_Category that has been chosen from the combobox
            If Me.cboCategories.SelectedIndex > 0 Then
                IDCat = CLng(_DatFCategories.Item(Me.cboCategories.SelectedIndex - 1)("ID_Category"))
            Else
                ' -1 means no condition; the checks below test > -1, so real IDs must be zero or
                ' more to be filtered on.
                IDCat = -1
            End If
            'Find the ID_Level that has been chosen from the combobox
            If Me.cboLevels.SelectedIndex > 0 Then
                IDLev = CLng(_DatFLevels.Item(Me.cboLevels.SelectedIndex - 1)("ID_Level"))
            Else
                IDLev = -1
            End If
            If IDCat > -1 Then
                strRow = "Category_ID=" & CStr(IDCat)
            End If
            If IDLev > -1 Then
                ' Conditions are joined with AND, e.g. category 2 and level 3 give "Category_ID=2
                ' AND Level_ID=3".
                strRow = IIf(strRow.Length = 0, "Level_ID=" & CStr(IDLev), strRow & " AND Level_ID=" & CStr(IDLev))
            End If
            If Me.txtQuestionPart.Text.Length > 0 Then
                'For filtering, double the ' characters of the text
                Dim strRow1 As String = "Question LIKE '%" & Me.txtQuestionPart.Text.Replace("'", "''") & "%'"
                ' Example: category 2 and text O'Neil give "Category_ID=2 AND Question LIKE
                ' '%O''Neil%'".
                strRow = IIf(strRow.Length = 0, strRow1, strRow & " AND " & strRow1)
            End If
            _FilterRow = strRow
        Catch ex As Exception
            MsgBox("Πρόβλημα στη δημιουργία του φίλτρου" & vbCrLf & ex.Message, MsgBoxStyle.Exclamation, "Αναζήτηση/Φίλτρο ερωτήσεων")
            ' On any error, as when nothing is chosen, the caller gets an empty filter string.
            _FilterRow = ""
        End Try
    End Sub

End Class
