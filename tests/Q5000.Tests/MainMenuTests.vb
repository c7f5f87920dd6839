Public Class MainMenuTests

    <Fact>
    Public Sub MainWindowIsCreatedAndShown()
        Dim menu As New formMainMenu
        menu.Show()
        Assert.True(menu.Visible)
        menu.Dispose()
    End Sub
End Class
