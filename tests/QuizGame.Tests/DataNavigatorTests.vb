Imports DataNavigator

Public Class DataNavigatorTests
    Implements IDisposable

    Private ReadOnly Db As New TestDatabase
    Private ReadOnly Host As New Form
    Private ReadOnly Nav As New DataNavigator.DataNavigator
    Private ReadOnly Box As New TextBox

    Public Sub New()
        Host.Controls.AddRange({Nav, Box})
        Host.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' The navigator is closed before the database is disposed, since it was opened on that
        ' database.
        Nav.Close()
        Host.Dispose()
        Db.Dispose()
    End Sub

    <Fact>
    Public Sub WithoutAutoUpdateAnEditStaysInTheDataSet()
        Assert.True(Nav.Open(Db.ConnectionString, "Select * from Categories", CommandType.Text))
        Nav.BindData(Box, "Category")
        Box.Text = "Παγκόσμια Ιστορία"
        ' btnNext moves off the edited row, but without auto-update the text only reaches the
        ' bound DataSet, so the database row keeps its seeded value.
        CType(Nav.Controls("btnNext"), Button).PerformClick()
        Assert.Equal("Ιστορία", Db.Scalar("select Category from Categories where ID_Category=1"))
    End Sub
End Class
