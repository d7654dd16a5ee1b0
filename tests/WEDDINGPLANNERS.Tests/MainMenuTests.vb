Imports WEDDINGPLANNERS

Public Class MainMenuTests

    <Fact>
    Public Sub StartFormIsTheMenuWithItsDesignerContent()
        'The program's start creates the menu as the My.Forms default instance.
        Dim f As frmMainMenu = WEDDINGPLANNERS.My.MyProject.Forms.frmMainMenu
        f.Show()
        Application.DoEvents()
        Assert.Same(f, WEDDINGPLANNERS.My.MyProject.Forms.frmMainMenu)
        Assert.True(f.Panel1.Visible)
        Assert.Contains(f.lblBrideGroom, f.Panel1.Controls.Cast(Of Control)())
        For Each p As Panel In {f.pnlActivation, f.pnlYourDetails, f.pnlPassword, f.pnlSelectDB, f.pnlMain, f.pnlCpyMenu, f.pnlBackup}
            Assert.Contains(p, f.Controls.Cast(Of Control)())
        Next
    End Sub

End Class
