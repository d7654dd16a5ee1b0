' Shows the wedding's guest list from the password-protected Jet database file named by gsDBFile,
' with summary counts, a read-only grid and an add/edit panel. Three panels share the form
' (pnlGuests for the list, pnlGuestMnt for maintenance, pnlGuestReports for reports), and each
' handler switches between them by setting Visible and calling BringToFront. mMode carries the
' panel's state: "" after DisplayData or btnBack2, "ADD" from btnAdd, and "EDIT" from btnEdi or a
' grid double-click. Every query builds its own connection string and OleDbDataAdapter, and
' nothing is cached between calls, so cboHead is rebound to all guest names before each add or
' edit. Both edit paths read GuestID from grid column 12, so the column order that DisplayData
' selects must stay in step with them.
Partial Public Class frmGuests
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Runs every time the form regains focus, so the header always reflects the current global
    ''' wedding details. With a date set and glDaysLeft = 40, the header gets a third line ending
    ''' "(40 days to go)". With no date, it keeps two lines and lblWeddingDate is blanked. The date
    ''' itself only ever goes into lblBrideGroom.
    ''' </summary>
    Private Sub frmGuests_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Client"
        lblBrideGroom.Text = gsYourName & vbNewLine & "Wedding of " & gsBride & " and " & gsGroom
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbNewLine & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
    End Sub


    ''' <summary>
    ''' End stops the whole application at once, so closing this window exits the program rather
    ''' than returning to another form.
    ''' </summary>
    Private Sub frmGuests_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub


    ''' <summary>
    ''' Binds cboHead to every guest name, with DisplayMember and ValueMember both set to GstNam, so
    ''' the selected value is the name text itself. It then fills the list and summary counts, and
    ''' afterwards recolours the form.
    ''' </summary>
    Private Sub frmGuests_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim myAdapter As OleDb.OleDbDataAdapter
        Dim mySQL As String
        Dim strConn As String
        ' This Jet 4.0 connection string with its database password is rebuilt the same way in
        ' every method here. gsDBFile must already name the database before the form loads.
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0" & _
        ";Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        mySQL = "SELECT GstNam FROM Guests;"
        myAdapter = New OleDb.OleDbDataAdapter(mySQL, strConn)

        Dim theData As New DataTable
        myAdapter.Fill(theData)
        cboHead.DataSource = theData
        cboHead.DisplayMember = "GstNam"
        cboHead.ValueMember = "GstNam"

        DisplayData()
        Me.BackColor = Color.FromArgb(255, 240, 245)
        Dim cnt As Control
        ' Me.Controls holds only the form's direct children, so labels, panels and buttons nested
        ' inside panels keep their designer colours.
        For Each cnt In Me.Controls
            If TypeOf cnt Is Label Then
                cnt.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf cnt Is Panel Then
                cnt.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf cnt Is Button Then
                cnt.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Refreshes the eight summary labels and the guest grid from the database and resets mMode to
    ''' "". Each count is the Rows.Count of a separate SELECT, and each Fill opens and closes its
    ''' own connection.
    ''' </summary>
    Private Sub DisplayData()
        mMode = ""

        DataGridView1.Columns.Clear()

        Dim myAdapter1 As OleDb.OleDbDataAdapter
        Dim myAdapter2 As OleDb.OleDbDataAdapter
        Dim myAdapter3 As OleDb.OleDbDataAdapter
        Dim myAdapter4 As OleDb.OleDbDataAdapter
        Dim myAdapter5 As OleDb.OleDbDataAdapter
        Dim myAdapter6 As OleDb.OleDbDataAdapter
        Dim myAdapter7 As OleDb.OleDbDataAdapter
        Dim myAdapter8 As OleDb.OleDbDataAdapter
        Dim myAdapter9 As OleDb.OleDbDataAdapter
        Dim mySQL As String
        Dim strConn As String
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0" & _
        ";Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        mySQL = "SELECT * FROM Guests;"
        myAdapter1 = New OleDb.OleDbDataAdapter(mySQL, strConn)
        Dim thedata1 As New DataTable
        myAdapter1.Fill(thedata1)
        ' Counts every Guests row whatever its Invite flag, so this total includes guests whose
        ' invitation has not been sent.
        lblTotalInvited.Text = "Total Invited Guests: " & thedata1.Rows.Count

        ' Pending means the invite is flagged 'Y' and RSVP is not 'Y'. Under SQL null rules, a row
        ' whose RSVP is Null fails the <> test and is left out of the count.
        mySQL = "SELECT * FROM(Guests) WHERE RSVP <> 'Y' AND Invite = 'Y';"
        myAdapter3 = New OleDb.OleDbDataAdapter(mySQL, strConn)
        Dim thedata3 As New DataTable
        myAdapter3.Fill(thedata3)
        lblRSVPsPending.Text = "RSVP's Pending: " & thedata3.Rows.Count

        ' The remaining counts all require Attending='Y' plus one flag column each. Because each
        ' flag is a separate column, a guest with both Child and Baby set to 'Y' is counted under
        ' both labels.
        mySQL = "SELECT * FROM Guests WHERE Attending='Y' AND Adult='Y';"
        myAdapter4 = New OleDb.OleDbDataAdapter(mySQL, strConn)
        Dim thedata4 As New DataTable
        myAdapter4.Fill(thedata4)
        lblAdults.Text = "Total Adults: " & thedata4.Rows.Count

        mySQL = "SELECT * FROM Guests WHERE Attending='Y' AND Child='Y';"
        myAdapter5 = New OleDb.OleDbDataAdapter(mySQL, strConn)
        Dim thedata5 As New DataTable
        myAdapter5.Fill(thedata5)
        lblChildren.Text = "Total Children: " & thedata5.Rows.Count

        mySQL = "SELECT * FROM Guests WHERE Attending='Y' AND Baby='Y';"
        myAdapter6 = New OleDb.OleDbDataAdapter(mySQL, strConn)
        Dim thedata6 As New DataTable
        myAdapter6.Fill(thedata6)
        lblBabies.Text = "Total Babies: " & thedata6.Rows.Count

        mySQL = "SELECT * FROM Guests WHERE Attending='Y' AND AttCer='Y';"
        myAdapter7 = New OleDb.OleDbDataAdapter(mySQL, strConn)
        Dim thedata7 As New DataTable
        myAdapter7.Fill(thedata7)
        lblCeremony.Text = "Attending Ceremony: " & thedata7.Rows.Count

        mySQL = "SELECT * FROM Guests WHERE Attending='Y' AND AttBrek='Y';"
        myAdapter8 = New OleDb.OleDbDataAdapter(mySQL, strConn)
        Dim thedata8 As New DataTable
        myAdapter8.Fill(thedata8)
        lblBreakfast.Text = "Attending Wedding Breakfast: " & thedata8.Rows.Count

        mySQL = "SELECT * FROM Guests WHERE Attending='Y' AND AttRec='Y';"
        myAdapter9 = New OleDb.OleDbDataAdapter(mySQL, strConn)
        Dim thedata9 As New DataTable
        myAdapter9.Fill(thedata9)
        lblReception.Text = "Attending Reception: " & thedata9.Rows.Count

        ' GuestID is selected twice, so the grid gets 14 columns. Columns 0–11 receive the headers
        ' below, column 12 supplies the ID that the edit paths read, and column 13 is the repeat.
        mySQL = "SELECT Guests.GstKey, Guests.GstNam, Guests.Tel, Guests.Mob, Guests.Mail, Guests.GstRole, Guests.Gen, Guests.Friend, Guests.Head, Guests.Invite, Guests.RSVP, Guests.TblNo, Guests.GuestID, Guests.GuestID FROM Guests;"
        myAdapter2 = New OleDb.OleDbDataAdapter(mySQL, strConn)
        Dim thedata As New DataTable
        myAdapter2.Fill(thedata)

        ' With no rows the grid generates no columns, so the index-based header, ReadOnly and
        ' Visible settings below would fail. They run only when at least one guest exists.
        If thedata.Rows.Count <> 0 Then

            DataGridView1.DataSource = thedata

            DataGridView1.Columns(0).HeaderText = "Key"
            DataGridView1.Columns(1).HeaderText = "Name*"
            DataGridView1.Columns(2).HeaderText = "Tel no."
            DataGridView1.Columns(3).HeaderText = "Mobile"
            DataGridView1.Columns(4).HeaderText = "Email*"
            DataGridView1.Columns(5).HeaderText = "Role"
            DataGridView1.Columns(6).HeaderText = "Gender"
            DataGridView1.Columns(7).HeaderText = "Friend of"
            DataGridView1.Columns(8).HeaderText = "Head of family"
            DataGridView1.Columns(9).HeaderText = "Invite sent"
            DataGridView1.Columns(10).HeaderText = "RSVP received"
            DataGridView1.Columns(11).HeaderText = "Table no"

            ' Every visible column is read-only, so the grid is a viewer and changes are made
            ' through pnlGuestMnt instead.
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(4).ReadOnly = True
            DataGridView1.Columns(5).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True
            DataGridView1.Columns(7).ReadOnly = True
            DataGridView1.Columns(8).ReadOnly = True
            DataGridView1.Columns(9).ReadOnly = True
            DataGridView1.Columns(10).ReadOnly = True
            DataGridView1.Columns(11).ReadOnly = True

            ' Gender (6) and both GuestID copies (12, 13) are hidden. Their cell values stay
            ' readable, which is how CurrentRow.Cells(12) gets the key.
            DataGridView1.Columns(6).Visible = False
            DataGridView1.Columns(12).Visible = False
            DataGridView1.Columns(13).Visible = False
        End If

        DataGridView1.Font = New Font("Arial", 10)
    End Sub


    ''' <summary>
    ''' Places the main menu at this form's position and size, so the switch appears in place, then
    ''' disposes this form instead of calling Close.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Returns from the reports panel to the guest list.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlGuests.Visible = True
        pnlGuests.BringToFront()
        pnlGuestReports.Visible = False
    End Sub


    ''' <summary>
    ''' Brings the list to the front while pnlGuestReports stays Visible behind it.
    ''' </summary>
    Private Sub frmGuests_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        pnlGuests.Visible = True
        pnlGuests.BringToFront()
        pnlGuestReports.Visible = True
    End Sub


    ''' <summary>
    ''' Does the same as btnMainMenu2_Click.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub


    ''' <summary>
    ''' Refuses to open reports when the grid is empty. Otherwise it raises btnSave's Click before
    ''' switching panels, and selects radGuests as the starting report choice.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Guests.  Please add a Guest first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        btnSave.PerformClick()
        pnlGuestReports.Visible = True
        pnlGuestReports.BringToFront()
        pnlGuests.Visible = False
        pnlGuestMnt.Visible = False
        radGuests.Checked = True
    End Sub


    ''' <summary>
    ''' A double-click on Key or Name (columns 0 or 1) loads that guest into the maintenance panel,
    ''' the same way btnEdi does. A double-click on Email (column 4) opens a mailto link instead.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick

        Dim name As String = ""

        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Then

            If DataGridView1.RowCount < 1 Then
                MessageBox.Show("There are no Guests.  Please add a Guest first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The ID comes from CurrentRow, not from e.RowIndex.
            Dim anID As Long = Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value)

            Dim myAdapter2 As OleDb.OleDbDataAdapter
            Dim myAdapter3 As OleDb.OleDbDataAdapter
            Dim mySQL As String
            Dim strConn As String
            strConn = "Provider=Microsoft.Jet.OLEDB.4.0" & _
            ";Data Source=" & gsDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            ' The numeric ID is concatenated into the SQL, and Rows(0) requires the lookup to
            ' return at least one row for that GuestID.
            mySQL = "Select * from Guests WHERE GuestID = " & anID
            myAdapter2 = New OleDb.OleDbDataAdapter(mySQL, strConn)

            Dim theData2 As New DataTable
            myAdapter2.Fill(theData2)

            Dim myRow As DataRow = theData2.Rows(0)

            strConn = "Provider=Microsoft.Jet.OLEDB.4.0" & _
            ";Data Source=" & gsDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

            ' cboHead is rebound before its Text is set from the record, so the stored
            ' head-of-family name is matched against the current list of guest names.
            mySQL = "SELECT GstNam FROM Guests;"
            myAdapter3 = New OleDb.OleDbDataAdapter(mySQL, strConn)

            Dim theData3 As New DataTable
            myAdapter3.Fill(theData3)
            cboHead.DataSource = theData3
            cboHead.DisplayMember = "GstNam"
            cboHead.ValueMember = "GstNam"
            chkHeadofFamily.Checked = False

            ' Each field is assigned straight into a control's Text, so the record's fields are
            ' expected to hold values that convert to String.
            txtTit.Text = myRow.Item("Title")
            txtNam.Text = myRow.Item("GstNam")
            txtAdd.Text = myRow.Item("GstAdd")
            txtTel.Text = myRow.Item("Tel")
            txtAltTel.Text = myRow.Item("AltTel")
            txtMob.Text = myRow.Item("Mob")
            txtMail.Text = myRow.Item("Mail")
            txtGstRole.Text = myRow.Item("GstRole")
            cboFriend.Text = myRow.Item("Friend")
            cboGender.Text = myRow.Item("Gen")
            cboHead.Text = myRow.Item("Head")
            cboBaby.Text = myRow.Item("Baby")
            cboChild.Text = myRow.Item("Child")

            cboInv.Text = myRow.Item("Invite")
            cboRSVP.Text = myRow.Item("RSVP")
            cboAccom.Text = myRow.Item("Accom")
            cboHen.Text = myRow.Item("AttHen")
            cboStag.Text = myRow.Item("AttStag")
            cboReh.Text = myRow.Item("AttReh")
            cboRehDin.Text = myRow.Item("AttRehDin")
            cboCer.Text = myRow.Item("AttCer")
            cboBrek.Text = myRow.Item("AttBrek")
            cboRec.Text = myRow.Item("AttRec")
            cboVeget.Text = myRow.Item("DietVeg")
            cboVegan.Text = myRow.Item("DietVegan")
            txtOth.Text = myRow.Item("DietOth")
            ' Only an Attending value of exactly "Y" ticks the box; any other value leaves it
            ' unticked.
            If myRow.Item("Attending") = "Y" Then
                chkAttending.Checked = True
            Else
                chkAttending.Checked = False
            End If

            ' Marks the maintenance panel as holding an existing guest, in contrast with the "ADD"
            ' set by btnAdd.
            mMode = "EDIT"
            pnlGuestMnt.Visible = True

            pnlGuestMnt.BringToFront()
            pnlGuests.Visible = False
            pnlGuestReports.Visible = False
        End If

        ' e.RowIndex >= 0 skips the column header. A non-empty Email cell is passed as a mailto:
        ' URI, which the shell opens in the default mail handler.
        If e.ColumnIndex = 4 AndAlso e.RowIndex >= 0 Then
            If DataGridView1.Rows(e.RowIndex).Cells(4).Value <> "" Then
                name = DataGridView1.Rows(e.RowIndex).Cells(4).Value
                Process.Start("mailto:" & name)
            End If
        End If

    End Sub


    ''' <summary>
    ''' Rebinds cboHead to the current guest names, blanks the text fields, sets every Y/N combo to
    ''' "N" and the checkboxes to unticked, and sets mMode to "ADD".
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click

        Dim myAdapter3 As OleDb.OleDbDataAdapter
        Dim mySQL As String
        Dim strConn As String

        strConn = "Provider=Microsoft.Jet.OLEDB.4.0" & _
        ";Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        mySQL = "SELECT GstNam FROM Guests;"
        myAdapter3 = New OleDb.OleDbDataAdapter(mySQL, strConn)

        Dim theData3 As New DataTable
        myAdapter3.Fill(theData3)
        cboHead.DataSource = theData3
        cboHead.DisplayMember = "GstNam"
        cboHead.ValueMember = "GstNam"

        mMode = "ADD"
        txtTit.Text = ""
        txtNam.Text = ""
        txtAdd.Text = ""
        txtGstRole.Text = ""
        txtTel.Text = ""
        txtAltTel.Text = ""
        txtMob.Text = ""
        txtMail.Text = ""
        cboFriend.Text = ""
        ' Setting SelectedIndex to -1 after clearing Text also removes any list selection left in
        ' the combo. For cboHead this clears the first name that a data-bound combo selects when
        ' its DataSource is assigned.
        cboFriend.SelectedIndex = -1
        cboGender.Text = ""
        cboGender.SelectedIndex = -1
        cboHead.Text = ""
        cboHead.SelectedIndex = -1
        cboBaby.Text = "N"
        cboChild.Text = "N"
        cboAccom.Text = "N"
        cboInv.Text = "N"
        cboRSVP.Text = "N"
        cboHen.Text = "N"
        cboStag.Text = "N"
        cboReh.Text = "N"
        cboRehDin.Text = "N"
        cboCer.Text = "N"
        cboBrek.Text = "N"
        cboRec.Text = "N"
        cboVeget.Text = "N"
        cboVegan.Text = "N"
        txtOth.Text = ""
        chkAttending.Checked = False
        chkHeadofFamily.Checked = False
        pnlGuestMnt.Visible = True
        pnlGuestMnt.BringToFront()
        pnlGuests.Visible = False
        pnlGuestReports.Visible = False
    End Sub


    ''' <summary>
    ''' Leaves the maintenance panel without writing anything, clearing mMode and returning to the
    ''' list.
    ''' </summary>
    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        mMode = ""
        pnlGuests.Visible = True
        pnlGuests.BringToFront()
        pnlGuestMnt.Visible = False
        pnlGuestReports.Visible = False
    End Sub


    ''' <summary>
    ''' Loads the guest in the grid's current row into the maintenance panel and sets mMode to
    ''' "EDIT". cboHead is rebound and chkHeadofFamily cleared before the empty-grid check, so both
    ''' happen even when the method exits early.
    ''' </summary>
    Private Sub btnEdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdi.Click

        Dim myAdapter2 As OleDb.OleDbDataAdapter
        Dim myAdapter3 As OleDb.OleDbDataAdapter
        Dim mySQL As String
        Dim strConn As String
        strConn = "Provider=Microsoft.Jet.OLEDB.4.0" & _
        ";Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        mySQL = "SELECT GstNam FROM Guests;"
        myAdapter3 = New OleDb.OleDbDataAdapter(mySQL, strConn)

        Dim theData3 As New DataTable
        myAdapter3.Fill(theData3)
        cboHead.DataSource = theData3
        cboHead.DisplayMember = "GstNam"
        cboHead.ValueMember = "GstNam"
        chkHeadofFamily.Checked = False

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Guests.  Please add a Guest first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        Dim anID As Long
        ' A GuestID of 0 is treated as no selection.
        If Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value) <> 0 Then
            anID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value)
        Else
            MessageBox.Show("Please select the Guest you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        strConn = "Provider=Microsoft.Jet.OLEDB.4.0" & _
        ";Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' As in the double-click path, Rows(0) below requires a Guests row whose GuestID matches
        ' the ID read from hidden column 12.
        mySQL = "Select * from Guests WHERE GuestID = " & anID
        myAdapter2 = New OleDb.OleDbDataAdapter(mySQL, strConn)

        Dim theData2 As New DataTable
        myAdapter2.Fill(theData2)

        Dim myRow As DataRow = theData2.Rows(0)

        txtTit.Text = myRow.Item("Title")
        txtNam.Text = myRow.Item("GstNam")
        txtAdd.Text = myRow.Item("GstAdd")
        txtGstRole.Text = myRow.Item("GstRole")
        txtTel.Text = myRow.Item("Tel")
        txtAltTel.Text = myRow.Item("AltTel")
        txtMob.Text = myRow.Item("Mob")
        txtMail.Text = myRow.Item("Mail")
        cboFriend.Text = myRow.Item("Friend")
        cboGender.Text = myRow.Item("Gen")
        cboHead.Text = myRow.Item("Head")
        cboBaby.Text = myRow.Item("Baby")
        cboChild.Text = myRow.Item("Child")
        cboAccom.Text = myRow.Item("Accom")
        cboInv.Text = myRow.Item("Invite")
        cboRSVP.Text = myRow.Item("RSVP")
        cboHen.Text = myRow.Item("AttHen")
        cboStag.Text = myRow.Item("AttStag")
        cboReh.Text = myRow.Item("AttReh")
        cboRehDin.Text = myRow.Item("AttRehDin")
        cboCer.Text = myRow.Item("AttCer")
        cboBrek.Text = myRow.Item("AttBrek")
        cboRec.Text = myRow.Item("AttRec")
        cboVeget.Text = myRow.Item("DietVeg")
        cboVegan.Text = myRow.Item("DietVegan")
        txtOth.Text = myRow.Item("DietOth")
        ' Only an Attending value of exactly "Y" ticks the box, as on the double-click path.
        If myRow.Item("Attending") = "Y" Then
            chkAttending.Checked = True
        Else
            chkAttending.Checked = False
        End If

        mMode = "EDIT"
        pnlGuestMnt.Visible = True

        pnlGuestMnt.BringToFront()
        pnlGuests.Visible = False
        pnlGuestReports.Visible = False
    End Sub

End Class
