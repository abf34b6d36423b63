Imports System.ComponentModel

''' <summary>
''' A user control that checks typed credentials and reports the outcome only through OnSucceed,
''' OnFailed and OnCancelPressed.
''' </summary>
<System.AttributeUsageAttribute(AttributeTargets.All And Not AttributeTargets.GenericParameter)> _
<System.ComponentModel.DefaultEvent("OnSucceed"), System.ComponentModel.DefaultProperty("")> _
Public Class LoginControl
    Inherits System.Windows.Forms.UserControl

    ''' <summary>
    ''' The designer layout must exist before the appearance properties run, since each setter
    ''' writes straight to a child control.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Initialize data
        With Me
            ' These are captured before LabelPasswordWidth, set below, moves txtPassword, so they
            ' hold the designer positions.
            ._OrigLocationLabelPassword = LblPassword.Location ' Save original position for later use
            ._OrigLocationTextPassword = txtPassword.Location ' Save original position for later use
        End With

        Dim clr1 As Color = Color.FromKnownColor(KnownColor.Control)
        Dim clr2 As Color = Color.FromKnownColor(KnownColor.ControlText)
        Dim fnt As New Font(Me.LblUsername.Font.FontFamily, Me.LblUsername.Font.Size, Me.LblUsername.Font.Style)
        Me.BackColorLabelUsername = clr1
        Me.BackColorLabelPassword = clr1
        Me.BackColorButtonOK = clr1
        Me.BackColorButtonCancel = clr1
        Me.ForeColorLabelUsername = clr2
        Me.ForeColorLabelPassword = clr2
        Me.ForeColorTextUsername = clr2
        Me.ForeColorTextPassword = clr2
        Me.ForeColorButtonOK = clr2
        Me.ForeColorButtonCancel = clr2
        Me.FontLabels = fnt
        Me.FontTextboxes = fnt
        Me.FontButtons = fnt
        ' Each font property below makes its own copies, so the temporary font can be disposed
        ' once they are set.
        fnt.Dispose()
        ' The backing fields are seeded from the designer text so the getters return what is shown
        ' before any property is set.
        Me.LabelUsername = LblUsername.Text
        Me.LabelPassword = LblPassword.Text
        Me.ButtonOKText = "Είσοδος"
        Me.ButtonCancelText = "Ακύρωση"
        Me.LabelUsernameWidth = LblUsername.Width
        Me.LabelPasswordWidth = LblPassword.Width
        Me.ButtonsWidth = btnOK.Width
        Me.Username = ""
        Me.Password = ""
        Me.Tries = 3
        Me.ErrorText = "Τα στοιχεία εισόδου δεν είναι έγκυρα. Προσπαθήστε πάλι"
        Me.ErrorTitle = "Είσοδος"
        Me.VisibleUsername = True
        Me.PasswordMode = PasswordModeEnum.Simple
        _strAbout = "LoginControl Ver 1.2 - By SoldeRex"
    End Sub

    Private _OrigLocationLabelPassword As Point
    Private _OrigLocationTextPassword As Point

    ''' <summary>
    ''' This is the 1-based number of the attempt being checked. The click handler compares it to
    ''' Tries, and the outer Else only runs if Tries is lowered below it after counting has started.
    ''' </summary>
    Private _CurrentTry As Integer
    ''' <summary>
    ''' Shadows hides the inherited members from the property grid and IntelliSense. Code holding
    ''' the control as a base-class reference still reaches the inherited ones.
    ''' </summary>
    <EditorBrowsable(EditorBrowsableState.Never)> _
    <Browsable(False)> _
    Public Shadows Event FontChanged(ByVal sender As Object, ByVal e As EventArgs)
    <EditorBrowsable(EditorBrowsableState.Never)> _
    <Browsable(False)> _
    Public Shadows Event ForeColorChanged(ByVal sender As Object, ByVal e As EventArgs)


    '*******************************************************************
    '*******************************************************************
    '*******************************************************************
    '
    '                    COMMON PARAMETERS
    '
    '*******************************************************************
    '*******************************************************************
    '*******************************************************************

    Private _BackColorLabelUsername As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα φόντου του Label Username"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property BackColorLabelUsername() As Color
        Get
            Return _BackColorLabelUsername
        End Get

        Set(ByVal Value As Color)
            _BackColorLabelUsername = Value
            LblUsername.BackColor = Value
        End Set
    End Property

    Private _BackColorLabelPassword As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα φόντου του Label Password"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property BackColorLabelPassword() As Color
        Get
            Return _BackColorLabelPassword
        End Get

        Set(ByVal Value As Color)
            _BackColorLabelPassword = Value
            LblPassword.BackColor = Value
        End Set
    End Property

    Private _BackColorButtonOK As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα φόντου του Button Login"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property BackColorButtonOK() As Color
        Get
            Return _BackColorButtonOK
        End Get

        Set(ByVal Value As Color)
            _BackColorButtonOK = Value
            btnOK.BackColor = Value
        End Set
    End Property

    Private _BackColorButtonCancel As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα φόντου του Button Ακύρωση"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property BackColorButtonCancel() As Color
        Get
            Return _BackColorButtonCancel
        End Get

        Set(ByVal Value As Color)
            _BackColorButtonCancel = Value
            btnCancel.BackColor = Value
        End Set
    End Property

    Private _ForeColorLabelUsername As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα μελάνης του Label Username"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ForeColorLabelUsername() As Color
        Get
            Return _ForeColorLabelUsername
        End Get

        Set(ByVal Value As Color)
            _ForeColorLabelUsername = Value
            Me.LblUsername.ForeColor = Value
        End Set
    End Property

    Private _ForeColorLabelPassword As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα μελάνης του Label Password"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ForeColorLabelPassword() As Color
        Get
            Return _ForeColorLabelPassword
        End Get
        Set(ByVal Value As Color)
            _ForeColorLabelPassword = Value
            LblPassword.ForeColor = Value
        End Set
    End Property

    Private _ForeColorTextUsername As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα μελάνης του Textbox Username"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ForeColorTextUsername() As Color
        Get
            Return _ForeColorTextUsername
        End Get
        Set(ByVal Value As Color)
            _ForeColorTextUsername = Value
            txtUsername.ForeColor = Value
        End Set
    End Property

    Private _ForeColorTextPassword As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα μελάνης του Textbox Password"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ForeColorTextPassword() As Color
        Get
            Return _ForeColorTextPassword
        End Get
        Set(ByVal Value As Color)
            _ForeColorTextPassword = Value
            txtPassword.ForeColor = Value
        End Set
    End Property

    Private _ForeColorButtonOK As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα μελάνης του Button Login"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ForeColorButtonOK() As Color
        Get
            Return _ForeColorButtonOK
        End Get

        Set(ByVal Value As Color)
            _ForeColorButtonOK = Value
            btnOK.ForeColor = Value
        End Set
    End Property

    Private _ForeColorButtonCancel As Color
    <Browsable(True), DescriptionAttribute("Το χρώμα μελάνης του Button Ακύρωση"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ForeColorButtonCancel() As Color
        Get
            Return _ForeColorButtonCancel
        End Get

        Set(ByVal Value As Color)
            _ForeColorButtonCancel = Value
            btnCancel.ForeColor = Value
        End Set
    End Property

    Private _ButtonOKText As String
    <Browsable(True), DescriptionAttribute("Το Label του button OK"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ButtonOKText() As String
        Get
            Return _ButtonOKText
        End Get
        Set(ByVal Value As String)
            _ButtonOKText = Value
            btnOK.Text = Value
        End Set
    End Property

    Private _ButtonCancelText As String
    <Browsable(True), DescriptionAttribute("Το Label του button Ακύρωση"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ButtonCancelText() As String
        Get
            Return _ButtonCancelText
        End Get
        Set(ByVal Value As String)
            _ButtonCancelText = Value
            btnCancel.Text = Value
        End Set
    End Property

    ''' <summary>
    ''' Control widths are Integer, so Single values are rounded when assigned, e.g. 80.6 becomes
    ''' 81.
    ''' </summary>
    Private _ButtonsWidth As Single
    <Browsable(True), DescriptionAttribute("Το πλάτος, σε pixels, των buttons"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ButtonsWidth() As Single
        Get
            ButtonsWidth = _ButtonsWidth
        End Get
        Set(ByVal Value As Single)
            ' A width of zero or less is ignored and nothing moves.
            If Value > 0 Then
                _ButtonsWidth = Value
                btnOK.Width = Value
                btnCancel.Width = Value
                ' The cancel button is placed 5 pixels right of the OK button. The designer values
                ' give 48 + 75 + 5 = 128, which matches its designer location.
                btnCancel.Left = btnOK.Left + Value + 5
            End If
        End Set
    End Property

    Private _FontLabels As Font
    <Browsable(True), DescriptionAttribute("Το Font για τα Labels"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property FontLabels() As Font
        Get
            Return _FontLabels
        End Get
        Set(ByVal Value As Font)
            With Value
                ' The stored font and each label get separate instances. The font passed in is not
                ' kept, so the caller may dispose it.
                _FontLabels = New Font(.FontFamily, .Size, .Style)
                LblUsername.Font = New Font(.FontFamily, .Size, .Style)
                LblPassword.Font = New Font(.FontFamily, .Size, .Style)
            End With
        End Set
    End Property

    Private _FontTextboxes As Font
    <Browsable(True), DescriptionAttribute("Το Font για τα Textboxes"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property FontTextboxes() As Font
        Get
            Return _FontTextboxes
        End Get
        Set(ByVal Value As Font)
            With Value
                _FontTextboxes = New Font(.FontFamily, .Size, .Style)
                txtUsername.Font = New Font(.FontFamily, .Size, .Style)
                txtPassword.Font = New Font(.FontFamily, .Size, .Style)
            End With
        End Set
    End Property

    Private _FontButtons As Font
    <Browsable(True), DescriptionAttribute("Το Font για τα Labels"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property FontButtons() As Font
        Get
            Return _FontButtons
        End Get
        Set(ByVal Value As Font)
            With Value
                _FontButtons = New Font(.FontFamily, .Size, .Style)
                btnOK.Font = New Font(.FontFamily, .Size, .Style)
                btnCancel.Font = New Font(.FontFamily, .Size, .Style)
            End With
        End Set
    End Property

    Private _LabelUsername As String
    <Browsable(True), DescriptionAttribute("Το Label για το Username"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property LabelUsername() As String
        Get
            Return _LabelUsername
        End Get

        Set(ByVal Value As String)
            _LabelUsername = Value
            LblUsername.Text = Value
        End Set
    End Property

    Private _LabelPassword As String
    <Browsable(True), DescriptionAttribute("Το Label για το Password"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property LabelPassword() As String
        Get
            Return _LabelPassword
        End Get

        Set(ByVal Value As String)
            _LabelPassword = Value
            Me.LblPassword.Text = Value
        End Set
    End Property

    Private _LabelUsernameWidth As Single
    <Browsable(True), DescriptionAttribute("Το πλάτος, σε pixels, του Label για το Username"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property LabelUsernameWidth() As Single
        Get
            LabelUsernameWidth = _LabelUsernameWidth
        End Get
        Set(ByVal Value As Single)
            If Value > 0 Then
                _LabelUsernameWidth = Value
                LblUsername.Width = Value
                ' The textbox starts 3 pixels right of the label. At construction this gives 8 +
                ' 96 + 3 = 107, moving txtUsername from its designer Left of 112.
                txtUsername.Left = LblUsername.Left + Value + 3
            End If
        End Set
    End Property
    Private _LabelPasswordWidth As Single
    <Browsable(True), DescriptionAttribute("Το πλάτος, σε pixels, του Label για το Password"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property LabelPasswordWidth() As Single
        Get
            LabelPasswordWidth = _LabelPasswordWidth
        End Get
        Set(ByVal Value As Single)
            If Value > 0 Then
                _LabelPasswordWidth = Value
                LblPassword.Width = Value
                ' The same rule applies to the password row, so both textboxes line up only when
                ' both label widths are equal.
                txtPassword.Left = LblPassword.Left + Value + 3
            End If
        End Set
    End Property

    Private _VisibleUsername As Boolean
    <Browsable(True), DescriptionAttribute("Να είναι ορατό το Username; "), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property VisibleUsername() As Boolean
        Get
            VisibleUsername = _VisibleUsername
        End Get
        Set(ByVal Value As Boolean)
            ' Besides hiding both controls, this switches btnOK_Click to password-only checking.
            _VisibleUsername = Value
            Me.LblUsername.Visible = Value
            Me.txtUsername.Visible = Value
        End Set
    End Property

    Private _Username As String
    <Browsable(True), DescriptionAttribute("Η τιμή για το Username"), Category("Data"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property Username() As String
        Get
            Username = _Username
        End Get
        Set(ByVal Value As String)
            _Username = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the expected password, not the typed text. Setting it does not touch txtPassword.
    ''' </summary>
    Private _Password As String
    <Browsable(True), DescriptionAttribute("Η τιμή για το Password"), Category("Data"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property Password() As String
        Get
            Password = _Password
        End Get
        Set(ByVal Value As String)
            _Password = Value
        End Set
    End Property


    Private _Tries As Integer
    <Browsable(True), DescriptionAttribute("Ο αριθμός των επιτρεπόμενων προσπαθειών"), Category("Data"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property Tries() As Integer
        Get
            Tries = _Tries
        End Get
        Set(ByVal Value As Integer)
            ' Zero or negative values are ignored and the previous count, 3 by default, is kept.
            If Value > 0 Then _Tries = Value
        End Set
    End Property

    Private _ErrorText As String
    <Browsable(True), DescriptionAttribute("To κείμενο λάθους στο παράθυρο λάθους"), Category("Data"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ErrorText() As String
        Get
            Return _ErrorText
        End Get
        Set(ByVal Value As String)
            _ErrorText = Value
        End Set
    End Property

    Private _ErrorTitle As String
    <Browsable(True), DescriptionAttribute("O τίτλος λάθους στο παράθυρο λάθους"), Category("Data"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property ErrorTitle() As String
        Get
            Return _ErrorTitle
        End Get
        Set(ByVal Value As String)
            _ErrorTitle = Value
        End Set
    End Property


    ''' <summary>
    ''' Simple checks the Username and Password properties, and Array checks PasswordsArray. Neither
    ''' mode reads the other's data.
    ''' </summary>
    Enum PasswordModeEnum
        Simple
        Array
        SingleUserOrPassword = Simple
    End Enum

    Private _PasswordMode As PasswordModeEnum
    <Browsable(True), DescriptionAttribute("Mode : 1 ή πολλά ζεύγη {UserName,Password}"), Category("Data"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property PasswordMode() As PasswordModeEnum
        Get
            Return _PasswordMode
        End Get
        Set(ByVal Value As PasswordModeEnum)
            _PasswordMode = Value
        End Set
    End Property

    Public Structure PasswordsArrayItemStruct
        Dim Username As String
        Dim Password As String
    End Structure


    ''' <summary>
    ''' The caller's array itself is kept, not a copy, so element changes made afterwards are seen
    ''' at the next click. It is hidden from the property grid, so it must be set in code.
    ''' </summary>
    Private _PasswordsArray() As PasswordsArrayItemStruct
    <Browsable(False), DescriptionAttribute("Πίνακας με ζεύγη {UserName,Password}"), Category("Data"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public Property PasswordsArray() As PasswordsArrayItemStruct()
        Get
            Return _PasswordsArray
        End Get
        Set(ByVal Value() As PasswordsArrayItemStruct)
            _PasswordsArray = Value
        End Set
    End Property

    Private _strAbout As String
    <Browsable(True), DescriptionAttribute("Περί"), Category("Appearance"), EditorBrowsable(EditorBrowsableState.Always)> _
    Public ReadOnly Property About() As String
        Get
            Return _strAbout
        End Get
    End Property


    <EditorBrowsable(EditorBrowsableState.Never), Browsable(False)> _
    Public Shadows Property Font() As Font
        Get
            Return MyBase.Font
        End Get
        Set(ByVal Value As Font)
            ' Value is copied, so a caller's font can be disposed afterwards. Passing Nothing
            ' throws here.
            MyBase.Font = New Font(Value.FontFamily, Value.Size, Value.Style)
        End Set
    End Property

    <EditorBrowsable(EditorBrowsableState.Never), Browsable(False)> _
    Public Shadows Property ForeColor() As Color
        Get
            Return MyBase.ForeColor
        End Get
        Set(ByVal Value As Color)
            MyBase.ForeColor = Value
        End Set
    End Property

    Public Event OnFailed()
    Public Event OnCancelPressed()
    Public Event OnSucceed()

    ''' <summary>
    ''' A wrong entry either shows ErrorText and counts the attempt, or raises OnFailed once the
    ''' count has reached Tries. The check used depends on VisibleUsername and PasswordMode
    ''' together.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Dim UBound, iCount As Integer
        Dim lFound, lFound1 As Boolean

        ' Check if the passwords array is assigned
        If _PasswordsArray Is Nothing Then
            ' With no array assigned, -1 makes the loops run 0 To -2, which is zero passes. Array
            ' mode then always takes the failure path and never throws on the missing array.
            UBound = -1
        Else
            ' GetLength(0) is the element count, not the last index, so the loops below run 0 To
            ' UBound - 1. For 4 entries that is indexes 0 to 3.
            UBound = _PasswordsArray.GetLength(0)
        End If

        ' Here we exit if CurrentTry is exceeded.
        ' This prevents infinite loops occurring when the OnFailed event is canceled
        ' by the programmer
        If _CurrentTry <= Tries Then
            If VisibleUsername Then
                ' The Username label is visible
                If _PasswordMode = PasswordModeEnum.Simple Then
                    ' In Simple mode both boxes must equal the Username and Password properties,
                    ' not a PasswordsArray entry.
                    If txtUsername.Text = Username And txtPassword.Text = Password Then
                        ' The username and the password entered are correct
                        ' return that the successful login
                        ' Here we call the Success event
                        ' This means someone is listening, and pick up the call
                        RaiseEvent OnSucceed()
                    Else
                        ' The username and the password entered are not correct
                        ' If CurrentTry >= Tries then raise the event OnFailed
                        ' otherwise return to the form with the dialog with the error message
                        If _CurrentTry = Tries Then
                            ' Raise the event OnFailed() to tell the programmer.
                            ' That the user has exceeded the Tries
                            ' Someone must be listening . otherwise this is an error
                            RaiseEvent OnFailed()
                            ' Past Tries, every later entry takes the guard's OnFailed below.
                            _CurrentTry = _CurrentTry + 1
                        Else
                            ' Return to the program with the dialog errortext
                            MsgBox(ErrorText, MsgBoxStyle.Exclamation, ErrorTitle)
                            ' The counter advances only after the modal message box is dismissed.
                            ' With Tries = 3, attempts 1 and 2 show the message, and a wrong third
                            ' attempt raises OnFailed with no message.
                            _CurrentTry = _CurrentTry + 1
                        End If

                    End If
                Else
                    ' Mode is a pass
                    ' The username and the password entered are correct
                    ' return that the successful login
                    ' Here we call the Success event
                    ' This means someone is listening and pick up the call
                    lFound = False
                    ' The first entry whose username and password both match wins, so duplicate
                    ' pairs do not change the result.
                    For iCount = 0 To UBound - 1
                        If txtUsername.Text = _PasswordsArray(iCount).Username And _
                            txtPassword.Text = _PasswordsArray(iCount).Password Then
                            lFound = True
                            RaiseEvent OnSucceed()
                            ' Leaving here skips the failure handling below, which is why lFound
                            ' is only tested after the loop.
                            Exit Sub
                        End If
                    Next
                    ' The username and the password entered are not correct
                    ' If CurrentTry >= Tries then raise the event OnFailed
                    ' otherwise return to the form with the dialog with the error message
                    If lFound = False Then
                        If _CurrentTry = Tries Then
                            ' Raise the event OnFailed() to tell the programmer.
                            ' That the user has exceeded the Tries
                            ' Someone must be listening . otherwise this is an error
                            RaiseEvent OnFailed()
                            ' Past Tries, every later entry takes the guard's OnFailed below.
                            _CurrentTry = _CurrentTry + 1
                        Else
                            ' Return to the program with the dialog errortext
                            MsgBox(ErrorText, MsgBoxStyle.Exclamation, ErrorTitle)
                            _CurrentTry = _CurrentTry + 1
                        End If
                    End If

                End If

            Else

                ' The Username label is invisible
                If _PasswordMode = PasswordModeEnum.Simple Then
                    ' With the username hidden, only the password is compared. Whatever is left in
                    ' txtUsername is ignored.
                    If txtPassword.Text = Password Then
                        ' The password entered is correct
                        ' return that the successful login
                        ' Here we call the Success event
                        ' This means someone is listening, and pick up the call
                        RaiseEvent OnSucceed()
                    Else
                        ' The username and the password entered are not correct
                        ' If CurrentTry >= Tries then raise the event OnFailed
                        ' otherwise return to the form with the dialog with the error message
                        If _CurrentTry = Tries Then
                            ' Raise the event OnFailed() to tell the programmer.
                            ' That the user has exceeded the Tries
                            ' Someone must be listening . otherwise this is an error
                            RaiseEvent OnFailed()
                            ' Past Tries, every later entry takes the guard's OnFailed below.
                            _CurrentTry = _CurrentTry + 1
                        Else
                            ' Return to the program with the dialog errortext
                            MsgBox(ErrorText, MsgBoxStyle.Exclamation, ErrorTitle)
                            _CurrentTry = _CurrentTry + 1
                        End If

                    End If
                Else
                    ' Mode is a pass
                    ' The username and the password entered are correct
                    ' return that the successful login
                    ' Here we call the Success event
                    ' This means someone is listening and pick up the call
                    lFound1 = False
                    For iCount = 0 To UBound - 1
                        ' With the username hidden, a password matching any entry succeeds,
                        ' whatever username that entry belongs to.
                        If txtPassword.Text = _PasswordsArray(iCount).Password Then
                            lFound1 = True
                            RaiseEvent OnSucceed()
                            Exit Sub
                        End If
                    Next
                    ' The username and the password entered are not correct
                    ' If CurrentTry >= Tries then raise the event OnFailed
                    ' otherwise return to the form with the dialog with the error message
                    If lFound1 = False Then
                        If _CurrentTry = Tries Then
                            ' Raise the event OnFailed() to tell the programmer.
                            ' That the user has exceeded the Tries
                            ' Someone must be listening . otherwise this is an error
                            RaiseEvent OnFailed()
                            ' Past Tries, every later entry takes the guard's OnFailed below.
                            _CurrentTry = _CurrentTry + 1
                        Else
                            ' Return to the program with the dialog errortext
                            MsgBox(ErrorText, MsgBoxStyle.Exclamation, ErrorTitle)
                            _CurrentTry = _CurrentTry + 1
                        End If
                    End If


                End If

            End If
        Else
            ' Fire a event
            ' Here we call the Failed event
            ' This means someone is listening, and pick up the call
            RaiseEvent OnFailed()
        End If
    End Sub

    ''' <summary>
    ''' The designer gives btnCancel DialogResult.Cancel. In a form shown with ShowDialog, this
    ''' click also closes the form besides raising OnCancelPressed.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Here we call the Cancel event
        ' This means someone is listening, and pick up the call
        RaiseEvent OnCancelPressed()
    End Sub

    Private Sub LoginControl_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Load fires once per control instance, so the counter is set to 1 here and nothing shown
        ' resets it after a success or failure. Before Load runs it holds the Integer default of
        ' 0.
        _CurrentTry = 1
    End Sub

End Class
