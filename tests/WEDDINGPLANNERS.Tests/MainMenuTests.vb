Imports WEDDINGPLANNERS

''' <summary>The main menu's jobs, from the program's start on fresh databases.</summary>
Public Class MainMenuTests

    <Fact>
    Public Sub StartOnFreshDatabasesShowsTheActivationPanelOfTheDefaultMenu()
        Dim f = Session.Start()
        Assert.Same(f, WEDDINGPLANNERS.My.MyProject.Forms.frmMainMenu)
        Assert.Equal(TestDb.Folder & "\WPControl.Mdb", gsCtrlDBFile)
        Assert.True(f.pnlActivation.Visible)
        Assert.Same(f.pnlActivation, f.Controls(0))
    End Sub

End Class
