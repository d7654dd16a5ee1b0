' Runs the guest and seating screen of one form by switching panels. Each button shows one panel,
' hides others, and reads or writes a Jet database file at gsDBFile through OleDb adapters and
' commands. Table setup is one row in TabSetup, copied into glTables and glSeats, which the
' seating grid's CellFormatting check compares table numbers against, so a seating plan or table
' setup handler must run before that check means anything. Saves replace whole tables by deleting
' every row and then inserting one. Reports pass a file name and a selection formula to a new
' frmPreview through gsReportFile and gsFormula, and the main-menu buttons hand the window's
' bounds to frmMainMenu before disposing this form.
Imports System.Data.OleDb

Partial Public Class frmGuests
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Picks the help topic from the first visible panel in this If chain. If several panels are
    ''' visible, the earliest test wins, and if none is visible no help opens.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click

        ' The namespace is reset from gsHelpFile on every click, so ShowHelp always uses the
        ' current help file path.
        HelpProvider1.HelpNamespace = gsHelpFile

        If pnlGuests.Visible = True Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\guests.htm")

        ElseIf pnlExport.Visible = True Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\expguests.htm")

        ElseIf pnlGuestMnt.Visible = True Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\addguests.htm")

        ElseIf pnlGuestNotes.Visible = True Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\guestnotes.htm")

        ElseIf pnlGuestReports.Visible = True Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\guestreps.htm")

        ElseIf pnlTableSetup.Visible = True Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\seatsetup.htm")

        ElseIf pnlSeatingPlan.Visible = True Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\seat.htm")

        ElseIf pnlSeatingPlanNotes.Visible = True Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\seatnotes.htm")

        ElseIf pnlSeatingPlanReports.Visible = True Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\seatreps.htm")

        End If

    End Sub

    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click

        ' CurrentRow is read below, so an empty grid must be stopped here before any cell is
        ' touched.
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Guests.  Please add a Guest first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else

            ' Declared Long but filled through Convert.ToInt32, so the usable range is that of a
            ' 32-bit integer.
            Dim glGuestID As Long
            'Retrieve GuestID
            If Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value) <> 0 Then
                glGuestID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value)
            Else
                MessageBox.Show("Please select the Guest you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End If

            ' Column 1 of the current guest row is copied to the notes panel as the guest's name.
            lblGuestNam.Text = CStr(DataGridView1.CurrentRow.Cells(1).Value)

            'Setup db connection
            Dim connstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
            ' The GuestID is written straight into the SQL text as a number, so only that guest's
            ' notes rows come back.
            Dim sql As String = "Select * from GuestNotes WHERE GuestID = " & glGuestID
            Dim GstNotes As New OleDbDataAdapter(sql, connstring)
            Dim GstNotesTable As New DataTable()
            ' Fill opens and closes the connection itself, so no explicit Open or Close is needed
            ' here.
            GstNotes.Fill(GstNotesTable)

            'Populate textboxes
            If GstNotesTable.Rows.Count <> 0 Then
                ' Only the first matching row is used, and any further notes rows for the guest
                ' are ignored.
                Dim ssrow As DataRow = GstNotesTable.Rows(0)
                txtNotes.Text = ssrow("Notes")
            Else
                txtNotes.Text = ""
            End If

            ' The notes panel is brought in front, and the guest list and maintenance panels are
            ' hidden.
            pnlGuestNotes.Visible = True
            pnlGuestNotes.BringToFront()
            pnlGuests.Visible = False
            pnlGuestMnt.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Shows the main menu with this form's position and size so the window seems not to move, then
    ''' disposes this form. btnMainMenu7, btnMainMenu8 and btnMainMenu9 repeat these exact steps.
    ''' </summary>
    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Top
        frmMainMenu.Left = Left
        frmMainMenu.Width = Width
        frmMainMenu.Height = Height
        Me.Dispose()

    End Sub

    Private Sub btnSeatingPlan_Click(sender As System.Object, e As System.EventArgs) Handles btnSeatingPlan.Click

        ' With no guests there is nothing to seat, so the handler stops before touching the
        ' database.
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Guests.  Please add a Guest first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim sSQL As String
        'First check that the Guests and Tables classes have been set up
        'Setup db connection
        Dim connstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' TabSetup is kept to at most one row by btnNext_Click, so only Rows(0) matters below.
        sSQL = "Select * from TabSetup"
        Dim TabSetup As New OleDbDataAdapter(sSQL, connstring)
        Dim dtTS As New DataTable()
        TabSetup.Fill(dtTS)

        'Check to see if the tables and guest classes have been set
        If dtTS.Rows.Count = 0 Then
            ' No setup row means the table count and seat limit are unknown. The table setup panel
            ' is shown instead, and the grid is not loaded.
            pnlTableSetup.Visible = True
            pnlTableSetup.BringToFront()
            pnlGuests.Visible = False
            Exit Sub
        Else
            'Save the number of tables and max no of guests to a table
            Dim TSRow As DataRow = dtTS.Rows(0)
            ' These globals set the upper limit that grdSeatingPlan_CellFormatting checks table
            ' numbers against.
            glTables = CType(TSRow("TabNum"), Integer)
            glSeats = CType(TSRow("MaxGuest"), Integer)
        End If

        connstring = Nothing
        Dim sConnectionString As String

        ' Labels show the values just loaded, for example "Number of tables: 12".
        lblNosTables.Text = "Number of tables: " & glTables
        lblGuestsPerTable.Text = "Maximum guests per table: " & glSeats

        'Fill the data grid with the details of the attending guests
        'Setup db connection
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' Only guests whose Attending and AttBrek are both 'Y' are listed. The order of this
        ' select list fixes the column indexes used below and in CellFormatting, where TblNo is
        ' index 6 and Friend is index 5.
        sSQL = "Select GuestID, GstKey, GstNam, Head, GstRole, Friend, TblNo from Guests " & _
        "WHERE Attending = 'Y' AND AttBrek = 'Y'"

        Dim GuestsinNumOrder As New OleDbDataAdapter(sSQL, sConnectionString)
        Dim GuestsinNumOrderTable As New DataTable()
        GuestsinNumOrder.Fill(GuestsinNumOrderTable)

        ' When no guest qualifies, the grid keeps whatever DataSource it had before, yet the panel
        ' is still shown.
        If GuestsinNumOrderTable.Rows.Count <> 0 Then

            grdSeatingPlan.DataSource = GuestsinNumOrderTable
            grdSeatingPlan.Columns(0).HeaderText = "GuestID"
            grdSeatingPlan.Columns(1).HeaderText = "Key"
            grdSeatingPlan.Columns(2).HeaderText = "Name"
            grdSeatingPlan.Columns(3).HeaderText = "Head of family"
            grdSeatingPlan.Columns(4).HeaderText = "Role"
            grdSeatingPlan.Columns(5).HeaderText = "Friend of"
            grdSeatingPlan.Columns(6).HeaderText = "Table no."
            ' Widths are set for columns 1 to 6 only, since column 0 is hidden below.
            grdSeatingPlan.Columns(1).Width = 50
            grdSeatingPlan.Columns(2).Width = 194
            grdSeatingPlan.Columns(3).Width = 194
            grdSeatingPlan.Columns(4).Width = 179
            grdSeatingPlan.Columns(5).Width = 179
            grdSeatingPlan.Columns(6).Width = 100
            ' Columns 0 to 5 are read-only, leaving TblNo (column 6) as the only column the user
            ' can edit.
            grdSeatingPlan.Columns(0).ReadOnly = True
            grdSeatingPlan.Columns(1).ReadOnly = True
            grdSeatingPlan.Columns(2).ReadOnly = True
            grdSeatingPlan.Columns(3).ReadOnly = True
            grdSeatingPlan.Columns(4).ReadOnly = True
            grdSeatingPlan.Columns(5).ReadOnly = True
            ' GuestID stays in the bound table but is hidden from view.
            grdSeatingPlan.Columns(0).Visible = False
            grdSeatingPlan.Font = New Font("Arial", 10)
        End If
        sConnectionString = Nothing
        ' The seating plan panel is shown on top, and the guest list and maintenance panels are
        ' hidden.
        pnlSeatingPlan.Visible = True
        pnlSeatingPlan.BringToFront()
        pnlGuests.Visible = False
        pnlGuestMnt.Visible = False

    End Sub

    ''' <summary>
    ''' Opens table setup with the saved values filled in, or with blank boxes when TabSetup has no
    ''' row yet.
    ''' </summary>
    Private Sub btnTableSetup_Click(sender As System.Object, e As System.EventArgs) Handles btnTableSetup.Click

        Dim sSQL As String

        'Setup db connection
        Dim connstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        sSQL = "Select * from TabSetup"
        Dim TabSetup As New OleDbDataAdapter(sSQL, connstring)
        Dim dtTS As New DataTable()
        TabSetup.Fill(dtTS)

        'Check to see if the tables and guest classes have been set
        If dtTS.Rows.Count = 0 Then
            'Guests class not set up so display data entry form
            txtNosTab.Text = ""
            txtMaxTab.Text = ""
        Else
            'Save the number of tables and max no of guests to a table
            Dim TSRow As DataRow = dtTS.Rows(0)
            ' Field values are turned into text by VB's implicit conversion and shown for editing.
            txtNosTab.Text = TSRow("TabNum")
            txtMaxTab.Text = TSRow("MaxGuest")
            ' The globals are refreshed from the text boxes, so the grid check uses the stored
            ' limits even if the user never saves.
            glTables = txtNosTab.Text
            glSeats = txtMaxTab.Text
        End If
        ' The setup panel is shown on top, and the seating plan panel is hidden.
        pnlTableSetup.Visible = True
        pnlTableSetup.BringToFront()
        pnlSeatingPlan.Visible = False

    End Sub

    Private Sub btnMainMenu7_Click(sender As System.Object, e As System.EventArgs) Handles btnMainMenu7.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Top
        frmMainMenu.Left = Left
        frmMainMenu.Width = Width
        frmMainMenu.Height = Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Opens the seating report panel after loading the table numbers used to print guests by
    ''' table.
    ''' </summary>
    Private Sub btnSeatReports_Click(sender As System.Object, e As System.EventArgs) Handles btnSeatReports.Click

        'To print the attendee list by table rather than alphabet we must first 
        'populate the cboTable combobox with the available tables
        Dim sSQL As String
        Dim sConnectionString As String
        'Setup db connection
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' One combobox entry per distinct TblNo among guests, sorted ascending. Rows are not
        ' filtered by attendance here.
        sSQL = "SELECT distinct TblNo FROM Guests ORDER BY TblNo;"
        Dim GetTables As New OleDbDataAdapter(sSQL, sConnectionString)
        Dim GetTablesTable As New DataTable()
        'Fill datatable
        GetTables.Fill(GetTablesTable)
        'Set up combobox
        cboTable.DataSource = GetTablesTable
        ' The same TblNo column is both displayed and returned as the selected value.
        cboTable.DisplayMember = "TblNo"
        cboTable.ValueMember = "TblNo"

        pnlSeatingPlanReports.Visible = True
        pnlSeatingPlanReports.BringToFront()
        pnlSeatingPlan.Visible = False
        pnlSeatingPlan.Visible = False
        ' The panel opens with radSeat selected and the table combobox cleared and disabled.
        radSeat.Checked = True
        cboTable.Text = ""
        cboTable.Enabled = False

    End Sub

    Private Sub btnSeatNotes_Click(sender As System.Object, e As System.EventArgs) Handles btnSeatNotes.Click

        Dim sSQL As String
        Dim sConnectionString As String

        'Setup db connection
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' SeatNotes holds one notes row for the whole plan, which btnSaveSeatNotes_Click keeps by
        ' deleting before inserting.
        sSQL = "Select * from SeatNotes"
        Dim SeatNotes As New OleDbDataAdapter(sSQL, sConnectionString)
        Dim SeatNotesTable As New DataTable()
        SeatNotes.Fill(SeatNotesTable)

        ' With no saved row the notes box is cleared, so text from an earlier visit does not
        ' linger.
        If SeatNotesTable.Rows.Count <> 0 Then
            Dim ssrow As DataRow = SeatNotesTable.Rows(0)
            txtSeatPlanNotes.Text = ssrow("Notes")
        Else
            txtSeatPlanNotes.Text = ""
        End If

        pnlSeatingPlanNotes.Visible = True
        pnlSeatingPlanNotes.BringToFront()
        pnlSeatingPlan.Visible = False

    End Sub

    ''' <summary>
    ''' Clears mMode and returns to the guest list, hiding every other guest-side panel and the
    ''' seating plan panel.
    ''' </summary>
    Private Sub btnBack4_Click(sender As System.Object, e As System.EventArgs) Handles btnBack4.Click

        mMode = ""
        pnlGuests.Visible = True
        pnlGuests.BringToFront()
        pnlGuestMnt.Visible = False
        pnlGuestNotes.Visible = False
        pnlGuestReports.Visible = False
        pnlExport.Visible = False
        pnlSeatingPlan.Visible = False

    End Sub

    ''' <summary>
    ''' Checks both boxes for blanks first, then for numbers. Each failure focuses the box at fault,
    ''' shows a message and stops, so nothing is written unless both pass.
    ''' </summary>
    Private Sub btnNext_Click(sender As System.Object, e As System.EventArgs) Handles btnNext.Click

        If txtNosTab.Text = "" Then
            txtNosTab.Focus()
            MessageBox.Show("Please enter the number of tables.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If txtMaxTab.Text = "" Then
            txtMaxTab.Focus()
            MessageBox.Show("Please enter the maximum number of guests to a table.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' VB's IsNumeric accepts any text that parses as a number, so for example "2.5" or "-3"
        ' pass this check.
        If Not IsNumeric(txtNosTab.Text) Then
            txtNosTab.Focus()
            MessageBox.Show("The number of tables must be numeric.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not IsNumeric(txtMaxTab.Text) Then
            txtMaxTab.Focus()
            MessageBox.Show("The maximum number of guests to a table must be numeric.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Declare variables
        Dim cmdSave As OleDbCommand = New OleDbCommand()
        ' Declared without a type, so the connection is used through late binding as an Object.
        Dim ocbCon
        Dim sSQL As String

        ocbCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        'Delete any previous data from the table
        sSQL = "DELETE * FROM TabSetup"
        Dim Tabdel As OleDbCommand
        Tabdel = New OleDbCommand(sSQL, ocbCon)
        'Open DB connection
        ocbCon.Open()
        ' This command, not Tabdel, is the one executed for the delete.
        cmdSave = New OleDbCommand(sSQL, ocbCon)
        cmdSave.ExecuteNonQuery()
        'Close DB connection
        ocbCon.Close()

        'First save the data to the TabSetup Class
        'Prepare the SQL string
        sSQL = "INSERT INTO TabSetup (TabNum, MaxGuest) VALUES (?, ?)"
        'Create Command Object
        Dim cmdTabSetup As OleDbCommand
        cmdTabSetup = New OleDbCommand(sSQL, ocbCon)

        'Open DB connection
        ocbCon.Open()

        'Execute Command
        cmdSave = New OleDbCommand(sSQL, ocbCon)
        ' OleDb binds "?" placeholders by position, not by name, so these two AddWithValue calls
        ' must stay in TabNum, MaxGuest order. The values go in as the text typed.
        cmdSave.Parameters.AddWithValue("@TabNum", txtNosTab.Text)
        cmdSave.Parameters.AddWithValue("@MaxGuest", txtMaxTab.Text)
        cmdSave.ExecuteNonQuery()

        'Close DB connection
        ocbCon.Close()
        ' The connection is already closed here, so the message appears only after both statements
        ' have run.
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        mMode = ""
        ' Updates the globals straight from the validated text so the labels and grid check use
        ' the new limits.
        glTables = txtNosTab.Text
        glSeats = txtMaxTab.Text
        lblNosTables.Text = "Number of tables: " & glTables
        lblGuestsPerTable.Text = "Maximum guests per table: " & glSeats
        pnlSeatingPlan.Visible = True
        pnlSeatingPlan.BringToFront()
        pnlGuestMnt.Visible = False
        pnlGuestNotes.Visible = False
        pnlGuestReports.Visible = False
        pnlExport.Visible = False
        pnlTableSetup.Visible = False
        ' Re-running the seating plan handler re-reads the TabSetup row just saved and rebinds the
        ' grid, so the grid and labels match the new setup. TotalColumn then runs on the refreshed
        ' grid.
        btnSeatingPlan_Click(sender, e)
        TotalColumn()


    End Sub

    Private Sub btnMainMenu8_Click(sender As System.Object, e As System.EventArgs) Handles btnMainMenu8.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Top
        frmMainMenu.Left = Left
        frmMainMenu.Width = Width
        frmMainMenu.Height = Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Returns from the seating notes panel to the seating plan without saving. btnBack9_Click does
    ''' the same and also hides the reports panel.
    ''' </summary>
    Private Sub btnBack6_Click(sender As System.Object, e As System.EventArgs) Handles btnBack6.Click

        mMode = ""
        pnlSeatingPlan.Visible = True
        pnlSeatingPlan.BringToFront()
        pnlGuestMnt.Visible = False
        pnlGuestNotes.Visible = False
        pnlGuestReports.Visible = False
        pnlExport.Visible = False
        pnlSeatingPlanNotes.Visible = False

    End Sub

    Private Sub btnMainMenu9_Click(sender As System.Object, e As System.EventArgs) Handles btnMainMenu9.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Top
        frmMainMenu.Left = Left
        frmMainMenu.Width = Width
        frmMainMenu.Height = Height
        Me.Dispose()

    End Sub

    Private Sub btnBack9_Click(sender As System.Object, e As System.EventArgs) Handles btnBack9.Click

        mMode = ""
        pnlSeatingPlan.Visible = True
        pnlSeatingPlan.BringToFront()
        pnlGuestMnt.Visible = False
        pnlGuestNotes.Visible = False
        pnlGuestReports.Visible = False
        pnlExport.Visible = False
        pnlSeatingPlanNotes.Visible = False
        pnlSeatingPlanReports.Visible = False

    End Sub

    ''' <summary>
    ''' Replaces the single SeatNotes row with the text in the notes box, then returns to the
    ''' seating plan.
    ''' </summary>
    Private Sub btnSaveSeatNotes_Click(sender As System.Object, e As System.EventArgs) Handles btnSaveSeatNotes.Click

        'Declare variables
        Dim cmdSave As OleDbCommand = New OleDbCommand()
        Dim ocbCon
        Dim sSQL As String

        ocbCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        'Delete any previous data from the table
        sSQL = "DELETE * FROM SeatNotes"
        Dim Tabdel As OleDbCommand
        Tabdel = New OleDbCommand(sSQL, ocbCon)
        'Open DB connection
        ocbCon.Open()
        cmdSave = New OleDbCommand(sSQL, ocbCon)
        cmdSave.ExecuteNonQuery()
        'Close DB connection
        ocbCon.Close()

        'Then save the new notes to the notes table
        'Prepare the SQL string
        sSQL = "INSERT INTO SeatNotes (Notes) VALUES (?)"
        'Create Command Object
        Dim cmdSeatNotes As OleDbCommand
        cmdSeatNotes = New OleDbCommand(sSQL, ocbCon)
        'Open DB connection
        ocbCon.Open()
        'Execute Command
        cmdSave = New OleDbCommand(sSQL, ocbCon)
        ' The notes text is passed as a parameter bound to the single "?" placeholder.
        cmdSave.Parameters.AddWithValue("@Notes", txtSeatPlanNotes.Text)
        cmdSave.ExecuteNonQuery()
        'Close DB connection
        ocbCon.Close()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' After saving, the seating plan is shown on top and the other panels named here are
        ' hidden.
        pnlSeatingPlan.Visible = True
        pnlSeatingPlan.BringToFront()
        pnlGuestMnt.Visible = False
        pnlGuestNotes.Visible = False
        pnlGuestReports.Visible = False
        pnlSeatingPlanNotes.Visible = False

    End Sub

    ''' <summary>
    ''' Each radio button is tested with its own If, so every checked option sets the two globals
    ''' and opens its own preview window. The globals are always set just before the preview form is
    ''' created.
    ''' </summary>
    Private Sub btnPrint_Click(sender As System.Object, e As System.EventArgs) Handles btnPrint.Click

        'Guests reports
        If radGuests.Checked = True Then
            gsReportFile = "guests.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radAtten.Checked = True Then
            gsReportFile = "atten.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radHenlist.Checked = True Then
            gsReportFile = "henlist.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radStaglist.Checked = True Then
            gsReportFile = "staglist.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radReh.Checked = True Then
            gsReportFile = "reh.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radRehDin.Checked = True Then
            gsReportFile = "rehdin.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radCer.Checked = True Then
            gsReportFile = "cer.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radBrek.Checked = True Then
            gsReportFile = "brek.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radRec.Checked = True Then
            gsReportFile = "rec.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radAccom.Checked = True Then
            gsReportFile = "accom.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radRSVP.Checked = True Then
            gsReportFile = "rsvp.rpt"
            ' The only report with a selection formula: it keeps guests whose Invite is 'Y' and
            ' whose RSVP is not 'Y'. Every other report clears gsFormula so no filter is carried
            ' over from an earlier print.
            gsFormula = "{Guests.Invite} = 'Y' AND {Guests.RSVP} <> 'Y'"
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radVeg.Checked = True Then
            gsReportFile = "veg.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radVegan.Checked = True Then
            gsReportFile = "vegan.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radAdult.Checked = True Then
            gsReportFile = "adult.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radChild.Checked = True Then
            gsReportFile = "child.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If
        If radAllguestnotes.Checked = True Then
            gsReportFile = "allguestnotes.rpt"
            gsFormula = ""
            Dim frmZ As New frmPreview
            frmZ.Show()
        End If

    End Sub

    ''' <summary>
    ''' This enforces the table-number rules. An empty value is left alone. A number above glTables
    ''' is blanked. Any text other than exactly "Top Table" is blanked. For example, with glTables =
    ''' 12, an entry of 13 becomes "". glTables has to be loaded first, which the Seating plan and
    ''' table setup handlers do. It runs as a row's column 5 is formatted and checks that row's table
    ''' number (column 6): TotalColumn formats column 6, and would call back into itself from there.
    ''' </summary>
    Private Sub grdSeatingPlan_CellFormatting(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdSeatingPlan.CellFormatting
        ' Only formatting of column 5 triggers the check, and the value checked is column 6 of the
        ' same row.
        If e.ColumnIndex = 5 Then

            'Check to see if the table number entered is within the range set in the Tables class
            If Convert.ToString(grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value) = "" Then Exit Sub
            'Check to see whether data is numeric (i.e. a table num) or text
            'If it's text (e.g. "Top table") do nothing
            If IsNumeric(grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value) Then
                ' Late-bound comparison of the cell value with glTables. With glTables = 12, a
                ' value of 12 stays and 13 is cleared.
                If grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value > glTables Then
                    grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value = ""
                    Exit Sub
                End If
            Else
                If grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value <> "Top Table" Then
                    grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value = ""
                End If
                ' TotalColumn runs only in the non-numeric branch, and only when the grid has
                ' rows.
                If grdSeatingPlan.Rows.Count > 0 Then
                    TotalColumn()
                End If
            End If
        End If

    End Sub

End Class
