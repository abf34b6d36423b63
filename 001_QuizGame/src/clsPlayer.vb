''' <summary>
''' Holds a player's name in Onoma and score in Pontoi, set through three constructors.
''' </summary>
Public Class clsPlayer

    Public Onoma As String
    Public Pontoi As Integer

    Public Sub New()
        Me.Onoma = ""
        Me.Pontoi = 0
    End Sub

    ''' <summary>
    ''' Starts the score at zero; only the third overload takes initial points.
    ''' </summary>
    Public Sub New(ByVal PlayerName As String)
        Me.Onoma = PlayerName
        Me.Pontoi = 0
    End Sub

    Public Sub New(ByVal PlayerName As String, ByVal PlayerPoints As Integer)
        Me.Onoma = PlayerName
        Me.Pontoi = PlayerPoints
    End Sub

End Class
