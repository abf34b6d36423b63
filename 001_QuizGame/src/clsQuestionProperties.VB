Public Class clsQuestionProperties

    Public CategoryID As Long
    Public CategoryDescription As String
    Public LevelID As Long
    Public LevelDescription As String
    Public LevelPoints As Integer

    Public Sub New()

        Me.CategoryID = -1
        Me.CategoryDescription = ""
        Me.LevelID = -1
        Me.LevelDescription = ""
        Me.LevelPoints = 0

    End Sub

End Class
