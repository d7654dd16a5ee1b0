Imports System.Data.OleDb

Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of times activation has been skipped. Load_Form reads it from the ActAtt column of
    ''' SupActNotes, and btnSkip_Click adds one to it and writes it back, so the count carries over
    ''' between runs.
    ''' </summary>
    Public miSkips As Integer
    ''' <summary>
    ''' True when the stored ActExp column is "Y". btnSkip_Click then refuses any further skip, so
    ''' activation becomes the only way past the activation panel.
    ''' </summary>
    Public mbExpired As Boolean

    ''' <summary>
    ''' Shows one client's details, filled by lblWedDet_Click. btnBack2_Click leaves it by way of
    ''' pnlSelectDB or pnlMain, depending on gbAddClient.
    ''' </summary>
    Friend WithEvents pnlCongrats As System.Windows.Forms.Panel
    Friend WithEvents pnlMain As System.Windows.Forms.Panel
    Friend WithEvents lblCosts As System.Windows.Forms.Label
    Friend WithEvents lblRemind As System.Windows.Forms.Label
    Friend WithEvents lblDay As System.Windows.Forms.Label
    Friend WithEvents lblCount As System.Windows.Forms.Label
    Friend WithEvents lblGuest As System.Windows.Forms.Label
    Friend WithEvents lblToDo As System.Windows.Forms.Label
    Friend WithEvents lblBudPlan As System.Windows.Forms.Label
    Friend WithEvents lblWedDet As System.Windows.Forms.Label
    Friend WithEvents lblSupp As System.Windows.Forms.Label
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    ''' <summary>
    ''' Shown by Load when SupActNotes has no row or its ActFlg is not "Y". Skip and Activate both
    ''' hide it again once they have rewritten that table.
    ''' </summary>
    Friend WithEvents pnlActivation As System.Windows.Forms.Panel
    ''' <summary>
    ''' The first of five activation key boxes. Each TextChanged handler moves focus to the next box
    ''' once five characters have been typed.
    ''' </summary>
    Friend WithEvents txtAct1 As System.Windows.Forms.TextBox
    Friend WithEvents txtAct5 As System.Windows.Forms.TextBox
    Friend WithEvents txtAct4 As System.Windows.Forms.TextBox
    Friend WithEvents txtAct3 As System.Windows.Forms.TextBox
    Friend WithEvents txtAct2 As System.Windows.Forms.TextBox
    Friend WithEvents pnlYourDetails As System.Windows.Forms.Panel
    Friend WithEvents pnlSelectDB As System.Windows.Forms.Panel
    Friend WithEvents btnAddClient As System.Windows.Forms.Button
    Friend WithEvents pnlPassword As System.Windows.Forms.Panel
    Friend WithEvents lblExpInv As System.Windows.Forms.Label
    Friend WithEvents pnlAttach As System.Windows.Forms.Panel
    Friend WithEvents pnlClientNotes As System.Windows.Forms.Panel
    Friend WithEvents pnlExpInv As System.Windows.Forms.Panel
    Friend WithEvents pnlCpyMenu As System.Windows.Forms.Panel
    Friend WithEvents lblTotBud As System.Windows.Forms.Label
    Friend WithEvents lblMob As System.Windows.Forms.Label
    Friend WithEvents lblEmail As System.Windows.Forms.Label
    Friend WithEvents lblTel2 As System.Windows.Forms.Label
    Friend WithEvents lblTel As System.Windows.Forms.Label
    Friend WithEvents lblAddress As System.Windows.Forms.Label
    Friend WithEvents lblWedDat As System.Windows.Forms.Label
    Friend WithEvents lblGroom As System.Windows.Forms.Label
    Friend WithEvents lblBride As System.Windows.Forms.Label
    Friend WithEvents pnlBackup As System.Windows.Forms.Panel
    Friend WithEvents txtSerial As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Fills the global paths, loads the company details, then reads the activation state. That
    ''' state decides which panel opens first: activation, company details or password.
    ''' </summary>
    Private Sub frmMainMenu_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Databases, reports and help sit in the program's folder
        gsAppPath = My.Application.Info.DirectoryPath
        gsCtrlDBFile = gsAppPath & "\WPControl.Mdb"
        gsBaseDBFile = gsAppPath & "\WPBaseData.mdb"
        gsReportPath = gsAppPath & "\Reports"
        gsHelpFile = gsAppPath & "\WPHelp.chm"

        ' A Jet connection to the control database with its database password. The same string is
        ' built again in lblWedDet_Click, btnSkip_Click and btnActivate_Click, so a change to the
        ' file or password must be made in each place.
        Dim sConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim myYourDetailsTable As New DataTable
        Dim mySupActTable As New DataTable
        Dim myCmd As New OleDbDataAdapter("Select * from YourDetails", sConn)
        ' Fill opens and closes the connection itself, so no explicit Open or Close is needed
        ' around adapter reads.
        myCmd.Fill(myYourDetailsTable)
        ' With no row the globals keep whatever values they already held. lblBrideGroom then shows
        ' that existing gsYourName.
        If myYourDetailsTable.Rows.Count <> 0 Then
            With myYourDetailsTable.Rows(0)
                ' Each column is converted to String on assignment, so every one of the six
                ' columns must hold a value in the first row.
                gsYourName = .Item("YourName")
                gsYourTel = .Item("YourTel")
                gsYourMob = .Item("YourMob")
                gsYourEmail = .Item("YourEmail")
                gsYourWeb = .Item("YourWeb")
                gsPassword = .Item("YourPwd")
            End With
        End If
        lblBrideGroom.Text = gsYourName

        ' Activation state as Skip and Activate write it
        myCmd = New OleDbDataAdapter("Select * from SupActNotes", sConn)
        myCmd.Fill(mySupActTable)
        ' OrElse stops the check when the table is empty, so Rows(0) is only read when a row
        ' exists. For example, an empty table leads to the activation panel with miSkips 0 and
        ' mbExpired False.
        If mySupActTable.Rows.Count = 0 OrElse mySupActTable.Rows(0).Item("ActFlg") <> "Y" Then
            If mySupActTable.Rows.Count <> 0 Then
                ' Restores the skip count and expiry flag that the last Skip wrote, so the next
                ' Skip continues from the stored count rather than from zero.
                miSkips = mySupActTable.Rows(0).Item("ActAtt")
                mbExpired = (mySupActTable.Rows(0).Item("ActExp") = "Y")
            End If
            pnlActivation.Visible = True
            pnlActivation.BringToFront()
        Else
            ' Demo mode is decided by the third character of the stored key. btnActivate_Click
            ' saves the key as five upper-cased groups joined by hyphens, so this is the third
            ' character of the first group.
            gbDemoMode = (Mid(mySupActTable.Rows(0).Item("ActKey"), 3, 1) = "D")
            ' Activated but without company details, the user must enter them first, and
            ' gbAddClient makes the later Back button return to the client list. Otherwise the
            ' password panel is shown.
            If myYourDetailsTable.Rows.Count = 0 Then
                Me.Text = "Confetti and Cake Professional - Your Details"
                pnlYourDetails.Visible = True
                pnlYourDetails.BringToFront()
                gbAddClient = True
            Else
                pnlPassword.Visible = True
                pnlPassword.BringToFront()
            End If
        End If

    End Sub

    ''' <summary>
    ''' Reads the ClientDBs row for the current glDBID from the control database and shows it on
    ''' pnlCongrats, hiding the client menu.
    ''' </summary>
    Private Sub lblWedDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblWedDet.Click

        Dim sClientDetailsSQL, sCtrlConnect As String
        Me.Text = "Confetti and Cake Professional - Client Details"

        'connect to control database and get details from ClientDBs table
        sCtrlConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' glDBID is joined into the SQL as a bare number, so it must hold a numeric ID. An ID with
        ' no matching row takes the blank-labels branch.
        sClientDetailsSQL = "Select * from ClientDBs WHERE DBID = " & glDBID

        Dim mydadClientDetailsCmd As New OleDbDataAdapter(sClientDetailsSQL, sCtrlConnect)
        Dim myClientDetailsTable As New DataTable
        mydadClientDetailsCmd.Fill(myClientDetailsTable)
        ' No matching client leaves every detail label empty instead of keeping the previous
        ' client's values.
        If myClientDetailsTable.Rows.Count = 0 Then
            lblBride.Text = ""
            lblGroom.Text = ""
            lblWedDat.Text = ""
            lblAddress.Text = ""
            lblTel.Text = ""
            lblTel2.Text = ""
            lblMob.Text = ""
            lblEmail.Text = ""
            lblTotBud.Text = ""
        Else
            With myClientDetailsTable.Rows(0)
                lblBride.Text = .Item("Bride")
                lblGroom.Text = .Item("Groom")
                ' A stored date of 01/01/1980 is treated as the marker for an unset date and shown
                ' as "Date not set". Any other value is shown as stored.
                If .Item("WedDat") = "01/01/1980" Then lblWedDat.Text = "Date not set" Else lblWedDat.Text = .Item("WedDat")
                ' Address and postcode are shown on two lines of the same label.
                lblAddress.Text = .Item("Address") & vbNewLine & .Item("CliPcd")
                lblTel.Text = .Item("Tel")
                lblTel2.Text = .Item("Tel2")
                lblMob.Text = .Item("Mob")
                lblEmail.Text = .Item("Email")
                ' The "#.##" pattern gives at most two decimals and no thousands separator. For
                ' example, 1234.567 is shown as 1234.57.
                lblTotBud.Text = Format(.Item("TotalBudget"), "#.##")
            End With
        End If

        ' Clearing gbAddClient makes btnBack2_Click return to pnlMain, the client menu, instead of
        ' the client list.
        gbAddClient = False
        pnlCongrats.Visible = True
        pnlCongrats.BringToFront()
        pnlMain.Visible = False
        pnlActivation.Visible = False

    End Sub

    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        ' Back to the client list when the panel was reached from it, else to the client menu
        Me.Text = "Confetti and Cake Professional - Main Menu"
        ' gbAddClient is set True by Load, btnSkip_Click and btnActivate_Click when no company
        ' details exist, and False by lblWedDet_Click.
        If gbAddClient Then
            pnlSelectDB.Visible = True
            pnlSelectDB.BringToFront()
        Else
            pnlMain.Visible = True
            pnlMain.BringToFront()
        End If
        pnlCongrats.Visible = False
    End Sub

    ''' <summary>
    ''' Like the other feature labels below, this opens its form over the menu at the same position
    ''' and size, then hides the menu. The menu stays loaded so its panels keep their state.
    ''' </summary>
    Private Sub lblBudPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBudPlan.Click

        frmBudgetPlanner.Show()
        frmBudgetPlanner.Top = Me.Top
        frmBudgetPlanner.Left = Me.Left
        frmBudgetPlanner.Width = Me.Width
        frmBudgetPlanner.Height = Me.Height
        Me.Visible = False

    End Sub
    Private Sub lblSupp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSupp.Click

        ' Of the feature labels, only Suppliers and Costs set gbReturnToMenu before opening their
        ' form.
        gbReturnToMenu = True
        frmSuppliers.Show()
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width
        frmSuppliers.Height = Me.Height
        Me.Visible = False

    End Sub

    Private Sub lblToDo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblToDo.Click

        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Visible = False

    End Sub

    Private Sub lblCount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCount.Click

        ' An empty gsWeddingDate blocks the countdown form. The menu stays visible and only a
        ' warning is shown.
        If gsWeddingDate = "" Then
            MessageBox.Show("The Countdown Calendar is not accessible until the wedding date has been specified", _
                "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            frmCountdownCalendar.Show()
            frmCountdownCalendar.Top = Me.Top
            frmCountdownCalendar.Left = Me.Left
            frmCountdownCalendar.Width = Me.Width
            frmCountdownCalendar.Height = Me.Height
            Me.Visible = False
        End If

    End Sub

    Private Sub lblCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCosts.Click

        ' glCatID is reset to 0 before the costs form opens.
        glCatID = 0
        gbReturnToMenu = True
        frmCosts.Show()
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width
        frmCosts.Height = Me.Height
        Me.Visible = False

    End Sub

    Private Sub lblGuest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblGuest.Click

        frmGuests.Show()
        frmGuests.Top = Me.Top
        frmGuests.Left = Me.Left
        frmGuests.Width = Me.Width
        frmGuests.Height = Me.Height
        Me.Visible = False

    End Sub

    Private Sub lblDay_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblDay.Click

        frmDayPlanner.Show()
        frmDayPlanner.Top = Me.Top
        frmDayPlanner.Left = Me.Left
        frmDayPlanner.Width = Me.Width
        frmDayPlanner.Height = Me.Height
        Me.Visible = False

    End Sub

    Private Sub lblRemind_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRemind.Click

        frmReminders.Show()
        frmReminders.Top = Me.Top
        frmReminders.Left = Me.Left
        frmReminders.Width = Me.Width
        frmReminders.Height = Me.Height
        Me.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the help topic for whichever panel is showing. The panels are tested in a fixed order
    ''' and the first visible one wins, so a panel earlier in the chain takes priority when several
    ''' are visible. If none is visible, no help opens.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click

        ' The help file path comes from gsHelpFile, which Load sets, so this handler depends on
        ' Load having run.
        HelpProvider1.HelpNamespace = gsHelpFile

        If pnlSelectDB.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menuselectdb.htm")
        ElseIf pnlBackup.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menubackup.htm")
        ElseIf pnlMain.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menuclientmenu.htm")
        ElseIf pnlAttach.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menuattach.htm")
        ElseIf pnlPassword.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menupassword.htm")
        ElseIf pnlActivation.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menuactivation.htm")
        ElseIf pnlExpInv.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menuinvexp.htm")
        ElseIf pnlCongrats.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menuclientdetails.htm")
        ElseIf pnlYourDetails.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\compdetails.htm")
        ElseIf pnlCpyMenu.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menucompanymenu.htm")
        ElseIf pnlClientNotes.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\menuclientnotes.htm")
        End If

    End Sub

    ''' <summary>
    ''' This handler and the matching MouseLeave handlers give each menu label a hover highlight,
    ''' turning it DarkOrchid and then back to Black.
    ''' </summary>
    Private Sub lblWedDet_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWedDet.MouseHover

        lblWedDet.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblWedDet_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWedDet.MouseLeave

        lblWedDet.ForeColor = Color.Black

    End Sub

    Private Sub lblExpInv_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExpInv.MouseHover

        lblExpInv.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblExpInv_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblExpInv.MouseLeave

        lblExpInv.ForeColor = Color.Black

    End Sub

    Private Sub lblBudPlan_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBudPlan.MouseHover

        lblBudPlan.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblBudPlan_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBudPlan.MouseLeave

        lblBudPlan.ForeColor = Color.Black

    End Sub

    Private Sub lblSupp_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSupp.MouseHover

        lblSupp.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblSupp_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSupp.MouseLeave

        lblSupp.ForeColor = Color.Black

    End Sub

    Private Sub lblToDo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblToDo.MouseHover

        lblToDo.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblToDo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblToDo.MouseLeave

        lblToDo.ForeColor = Color.Black

    End Sub

    Private Sub lblCosts_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCosts.MouseHover

        lblCosts.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblCosts_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCosts.MouseLeave

        lblCosts.ForeColor = Color.Black

    End Sub

    Private Sub lblGuest_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGuest.MouseHover

        lblGuest.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblGuest_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGuest.MouseLeave

        lblGuest.ForeColor = Color.Black

    End Sub

    Private Sub lblCount_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCount.MouseHover

        lblCount.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblCount_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCount.MouseLeave

        lblCount.ForeColor = Color.Black

    End Sub

    Private Sub lblDay_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay.MouseHover

        lblDay.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblDay_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDay.MouseLeave

        lblDay.ForeColor = Color.Black

    End Sub

    Private Sub lblRemind_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRemind.MouseHover

        lblRemind.ForeColor = Color.DarkOrchid

    End Sub
    Private Sub lblRemind_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRemind.MouseLeave

        lblRemind.ForeColor = Color.Black

    End Sub

    ''' <summary>
    ''' Focus moves on only when the box holds exactly five characters. txtAct5 has no such handler,
    ''' so typing stops in the last box.
    ''' </summary>
    Private Sub txtAct1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAct1.TextChanged
        If Len(txtAct1.Text) = 5 Then txtAct2.Focus()

    End Sub

    Private Sub txtAct2_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAct2.TextChanged

        If Len(txtAct2.Text) = 5 Then txtAct3.Focus()

    End Sub

    Private Sub txtAct3_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAct3.TextChanged

        If Len(txtAct3.Text) = 5 Then txtAct4.Focus()

    End Sub

    Private Sub txtAct4_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtAct4.TextChanged

        If Len(txtAct4.Text) = 5 Then txtAct5.Focus()

    End Sub

    ''' <summary>
    ''' Lets the user go on without activating, up to a limit. It confirms the skip, sets demo mode,
    ''' replaces the single SupActNotes row with the new skip count and then moves on to company
    ''' details or the client list.
    ''' </summary>
    Private Sub btnSkip_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSkip.Click

        Dim myYourDetailsCmd As OleDbDataAdapter
        Dim mycmd As OleDbCommand
        Dim sSQL As String
        Dim mycnn As Object
        Dim mysqlcmd As New OleDbCommand
        Dim sConnectCntrl As String
        Dim mySQL As String
        Dim sCtrlConnect As String

        sConnectCntrl = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' mycnn is declared as Object, so its Open and Close calls are late bound. The connection
        ' is opened and closed around each statement.
        mycnn = New OleDbConnection(sConnectCntrl)

        ' mbExpired comes from Load, so a user who reached the limit in an earlier run is refused
        ' here before any database write.
        If mbExpired Then
            MessageBox.Show("Confetti and Cake must be activated now." & vbNewLine & _
                "You can only skip Activation a total of 5 times.", _
                "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        Else
            If MessageBox.Show("Are you sure you wish to skip Activation?" & vbNewLine & _
                    "You can only skip Activation a total of 5 times.", _
                    "Confetti and Cake Professional", MessageBoxButtons.YesNo, _
                    MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
        End If

        ' Skipping always puts the session into demo mode, whatever key may have been stored
        ' before.
        gbDemoMode = True

        mySQL = "DELETE * FROM SupActNotes"
        mycmd = New OleDbCommand(mySQL, mycnn)
        mycnn.Open()
        mysqlcmd = New OleDbCommand(mySQL, mycnn)
        ' All rows are deleted before the insert below, which keeps SupActNotes to the single row
        ' that Load reads as Rows(0).
        mysqlcmd.ExecuteNonQuery()
        mycnn.Close()

        ' Worked example: a stored ActAtt of 3 gives miSkips 4 and the row ('N','',4,'N'). At 4
        ' the count becomes 5 and the row is ('N','',5,'Y'), so the next Load sets mbExpired and
        ' the next skip is refused. ActFlg stays 'N', so the activation panel returns on every
        ' start.
        miSkips = miSkips + 1
        mySQL = "INSERT INTO SupActNotes (ActFlg, ActKey, ActAtt, ActExp) "
        If miSkips >= 5 Then
            mySQL = mySQL & "VALUES ('N','',5,'Y')"
        Else
            mySQL = mySQL & "VALUES ('N',''," & miSkips & ",'N')"
        End If
        mycmd = New OleDbCommand(mySQL, mycnn)
        mycnn.Open()
        mysqlcmd = New OleDbCommand(mySQL, mycnn)
        mysqlcmd.ExecuteNonQuery()
        mycnn.Close()

        'Check number of Clients on Control Database
        sCtrlConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sSQL = "Select * from YourDetails"

        myYourDetailsCmd = New OleDbDataAdapter(sSQL, sCtrlConnect)
        Dim myYourDetailsTable As New DataTable
        myYourDetailsCmd.Fill(myYourDetailsTable)
        ' With no company details the user is sent to enter them, and gbAddClient is set.
        ' Otherwise the client list is shown and FillGrid fills it.
        If myYourDetailsTable.Rows.Count = 0 Then
            lblBrideGroom.Text = gsYourName
            Me.Text = "Confetti and Cake Professional - Your Details"
            pnlYourDetails.Visible = True
            pnlYourDetails.BringToFront()
            pnlMain.Visible = False
            pnlActivation.Visible = False
            pnlSelectDB.Visible = False
            gbAddClient = True
        Else
            gbClientsExist = True
            Me.Text = "Confetti and Cake Professional - Main Menu"
            pnlSelectDB.Visible = True
            pnlSelectDB.BringToFront()
            FillGrid()
            pnlActivation.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Checks the serial number and activation key, replaces the SupActNotes row with an activated
    ''' one holding the key, and then moves on to company details or the client list.
    ''' </summary>
    Private Sub btnActivate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnActivate.Click

        Dim myClientDbCmd, myYourDetailsCmd As OleDbDataAdapter
        Dim mycmd As OleDbCommand
        Dim sSQL As String
        Dim mycnn As Object
        Dim mysqlcmd As New OleDbCommand
        Dim sConnectCntrl, sCtrlConnect As String
        Dim mySQL As String

        sConnectCntrl = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        mycnn = New OleDbConnection(sConnectCntrl)

        '*************************************************************************************************
        'validate user input

        'validate Serial Number

        Dim ssrc As String = txtSerial.Text
        ' The empty case is tested first so that it gets its own message before the general length
        ' and prefix checks.
        If ssrc = "" Then
            MessageBox.Show("The enter your Serial Number", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSerial.Focus()
            Exit Sub
        End If

        ' A serial number must be exactly seven characters long and begin with "3C-". Either
        ' failure shows the same message and returns focus to the serial box.
        If Len(txtSerial.Text) <> 7 Then
            MessageBox.Show("Please enter a valid Serial Number", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSerial.Focus()
            Exit Sub
        End If

        If Strings.Left(txtSerial.Text, 3) <> "3C-" Then
            MessageBox.Show("Please enter a valid Serial Number", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtSerial.Focus()
            Exit Sub
        End If

        ' This upper-cased, hyphen-joined copy is what gets stored, and Load later reads demo mode
        ' from it. The checks below test the box contents as typed, so a lower-case letter where a
        ' capital is compared fails.
        Dim sActKey As String = UCase(txtAct1.Text) & "-" & UCase(txtAct2.Text) & "-" & UCase(txtAct3.Text) & "-" & UCase(txtAct4.Text) & "-" & UCase(txtAct5.Text)

        ' Each check compares fixed characters at fixed positions in one group. The first check
        ' that fails shows the same message and exits before anything is written, and the fourth
        ' group is only checked for length.
        If Strings.Left(txtAct1.Text, 1) <> "Y" Then
            MessageBox.Show("The entered Activation Key is incorrect" & vbNewLine & "Please try again", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        ' The demo flag is set before the remaining checks run, so it stays True for the session
        ' even if a later check rejects the key.
        If Strings.Left(Mid(txtAct1.Text, 3), 1) = "D" Then 'user is activating a demo
            gbDemoMode = True
        End If
        If Strings.Right(txtAct1.Text, 1) <> "4" Then
            MessageBox.Show("The entered Activation Key is incorrect" & vbNewLine & "Please try again", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Strings.Left(Mid(txtAct2.Text, 2), 3) <> "B4F" Then
            MessageBox.Show("The entered Activation Key is incorrect" & vbNewLine & "Please try again", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Strings.Left(Mid(txtAct3.Text, 2), 1) <> "3" Then
            MessageBox.Show("The entered Activation Key is incorrect" & vbNewLine & "Please try again", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Strings.Left(Mid(txtAct3.Text, 4), 1) <> "X" Then
            MessageBox.Show("The entered Activation Key is incorrect" & vbNewLine & "Please try again", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Len(txtAct4.Text) <> 5 Then
            MessageBox.Show("The entered Activation Key is incorrect" & vbNewLine & "Please try again", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        If Strings.Left(Mid(txtAct5.Text, 3), 2) <> "BE" Then
            MessageBox.Show("The entered Activation Key is incorrect" & vbNewLine & "Please try again", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If

        '**************************************************************************************************
        mySQL = "DELETE * FROM SupActNotes"
        mycmd = New OleDbCommand(mySQL, mycnn)
        ' As in btnSkip_Click, the table is emptied first so the insert leaves exactly one row.
        mycnn.Open()
        mysqlcmd = New OleDbCommand(mySQL, mycnn)
        mysqlcmd.ExecuteNonQuery()
        mycnn.Close()
        mySQL = "INSERT INTO SupActNotes (ActFlg, ActKey, ActAtt, ActExp) "
        ' Activation stores ActFlg 'Y', resets the skip count to 0 and clears the expiry flag. The
        ' next Load therefore skips the activation panel and reads demo mode from the stored key.
        mySQL = mySQL & "VALUES ('Y',?,0,'N')"
        mycmd = New OleDbCommand(mySQL, mycnn)
        mycnn.Open()
        mysqlcmd = New OleDbCommand(mySQL, mycnn)
        ' The Jet OLE DB provider binds "?" placeholders by position, so the parameter name is not
        ' matched. What matters is that this is the only parameter, in the place of the single
        ' "?".
        mysqlcmd.Parameters.AddWithValue("@ActKey", sActKey)
        mysqlcmd.ExecuteNonQuery()
        mycnn.Close()

        '**************************************************************************************
        'Check number of Clients on Control Database
        sCtrlConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sSQL = "Select * from YourDetails"

        myYourDetailsCmd = New OleDbDataAdapter(sSQL, sCtrlConnect)
        Dim myYourDetailsTable As New DataTable
        myYourDetailsCmd.Fill(myYourDetailsTable)
        ' The same routing as after a skip. With no company details the details panel opens,
        ' otherwise the client list opens.
        If myYourDetailsTable.Rows.Count = 0 Then
            lblBrideGroom.Text = gsYourName
            Me.Text = "Confetti and Cake Professional - Your Details"
            pnlYourDetails.Visible = True
            pnlYourDetails.BringToFront()
            pnlMain.Visible = False
            pnlActivation.Visible = False
            pnlSelectDB.Visible = False
            gbAddClient = True
        Else
            Dim ConnectCntrl As String
            ConnectCntrl = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

            sSQL = "Select * from ClientDBs"
            'connect to control database and get all client ID's and names from ClientDBs table
            myClientDbCmd = New OleDbDataAdapter(sSQL, ConnectCntrl)
            Dim myClientDbTable As New DataTable
            myClientDbCmd.Fill(myClientDbTable)
            Me.Text = "Confetti and Cake Professional - Main Menu"
            pnlSelectDB.Visible = True
            pnlSelectDB.BringToFront()
            ' In demo mode the Add Client button is disabled around the FillGrid call, so a demo
            ' user cannot add clients from the list.
            If gbDemoMode = True Then
                btnAddClient.Enabled = False
            End If
            FillGrid()
            If gbDemoMode = True Then
                btnAddClient.Enabled = False
            End If
            ' The other panels are hidden so that only the client list remains visible, and the
            ' help button then opens the client-list topic.
            pnlMain.Visible = False
            pnlActivation.Visible = False
            pnlYourDetails.Visible = False

        End If

    End Sub


End Class
