Imports WEDDINGPLANNERS

''' <summary>The wedding reminders (client menu) and the company reminders (company menu).</summary>
Public Class ReminderTests

    ''' <summary>Opens the side's reminder screen from its menu.</summary>
    Private Function OpenReminders(side As String) As frmReminders
        ' "Client" opens the wedding reminders through the client menu's lblRemind label. Any
        ' other value, "Company" included, falls through to the company menu's btnRem button. Each
        ' branch returns a different default form instance from My.Forms.
        If side = "Client" Then
            Session.OpenClient()
            Session.Click(Session.Menu.lblRemind)
            Return WEDDINGPLANNERS.My.MyProject.Forms.frmReminders
        End If
        Session.OpenCompany()
        Session.Click(Session.Menu.btnRem)
        Return WEDDINGPLANNERS.My.MyProject.Forms.frmRemindersCompany
    End Function

    ''' <summary>Starts again and opens the client or the company menu from the client list; gives the
    ''' reminders that popped up.</summary>
    Private Function Reopen(side As String, dontShowAgain As Boolean) As String()
        ' Start with fresh:=False keeps the databases, so the reminder saved earlier survives the
        ' restart. Start also clears Session.Reminders, so the array returned holds only what this
        ' opening popped up.
        Session.Start(fresh:=False)
        Session.Skip()
        ' This is set before the menu opens because the dialog answerer reads it when each
        ' frmDingDong appears, and ticks "don't show again" to match.
        Session.DontShowAgain = dontShowAgain
        If side = "Client" Then Session.DoubleClickClient(0) Else Ui.Click(Session.Menu.Button2)
        Return Session.Reminders.ToArray()
    End Function

    <Theory>
    <InlineData("Client")>
    <InlineData("Company")>
    Public Sub AReminderForTodayPopsUpAtEachOpeningUntilDontShowAgain(side As String)
        Dim f = OpenReminders(side)
        ' Opening the reminder screen leaves gsReportType set to the side's name.
        Assert.Equal(side, gsReportType)
        Ui.Click(f.btnAdd)
        f.txtRemTxt.Text = "Ring the florist"
        Ui.Click(f.btnSave)
        Ui.Click(f.btnMainMenu)
        Assert.True(Session.Menu.Visible)

        ' The order matters. The first reopening shows the reminder. The second shows it once more
        ' and ticks "don't show again". So the third finds nothing to pop up.
        Assert.Equal({"Ring the florist"}, Reopen(side, False))
        Assert.Equal({"Ring the florist"}, Reopen(side, True))
        Assert.Empty(Reopen(side, False))
    End Sub

    <Fact>
    Public Sub AReminderIsChangedSwitchedOffAndOnAndDeletedAndAnEmptyOneIsRefused()
        Dim f = OpenReminders("Client")
        Ui.Click(f.btnAdd)
        ' An empty text is refused with a message and the maintenance panel stays open, so the
        ' next Save on the same panel is the first real insert.
        Ui.Click(f.btnSave)
        Assert.True(Ui.Said("Please enter the reminder"))
        Assert.True(f.pnlRemMnt.Visible)
        f.txtRemTxt.Text = "Book the band"
        Ui.Click(f.btnSave)

        ' A new reminder starts switched on. Unticking is stored as "N" in Start, and the picked
        ' date is stored as it is.
        Ui.Click(f.btnEdi)
        Assert.True(f.chkStart.Checked)
        f.txtRemTxt.Text = "Book the DJ"
        f.datRemDat.Value = Today.AddDays(7)
        f.chkStart.Checked = False
        Ui.Click(f.btnSave)
        ' Single() also proves that the edit updated the row instead of adding a second one.
        Dim row = TestDb.Query(gsDBFile, "SELECT * FROM Remind").Rows.Cast(Of DataRow).Single()
        Assert.Equal({"Book the DJ", "N"}, {row("Txt"), row("Start")})
        Assert.Equal(Today.AddDays(7), row("Dat"))

        Ui.Click(f.btnEdi)
        Assert.False(f.chkStart.Checked)
        f.chkStart.Checked = True
        Ui.Click(f.btnSave)
        Assert.Equal("Y", TestDb.Query(gsDBFile, "SELECT Start FROM Remind").Rows(0)("Start"))

        ' The confirmation is shown, and as the empty table shows, the deletion goes ahead,
        ' clearing both the Remind table and the grid.
        Ui.Click(f.btnDel)
        Assert.True(Ui.Said("Are you sure you wish to delete this Reminder?"))
        Assert.Empty(TestDb.Query(gsDBFile, "SELECT * FROM Remind").Rows)
        Assert.Equal(0, f.DataGridView1.RowCount)
    End Sub

End Class
