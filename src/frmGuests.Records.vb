' Saves, deletes and exports guest records for the guests form, and switches between its panels.
' Each database handler builds a Jet OLE DB connection string from gsDBFile, opens the connection
' around one or more commands and closes it again. The grid's current row supplies the GuestID
' (cell 12) for edits, notes, deletes and note printing. The form-level mMode value, set
' elsewhere, decides whether a save inserts or updates, and both the save and the back buttons
' clear it. After a guest save or delete, DisplayData reloads the grid.
Imports System.Data.OleDb

Partial Public Class frmGuests
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Derives the computed flags and key from the combo boxes, rejects contradictory choices, then
    ''' inserts or updates one Guests row depending on mMode; if mMode is neither "ADD" nor "EDIT",
    ''' nothing is written, though the attending box, the invite default and the head name have
    ''' already been changed.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim InputString As String
        Dim AdultChg As String
        Dim AttChg As String

        ' A guest counts as attending when any one of the seven event combos is "Y"; the checkbox
        ' is overwritten here, so a manual tick is lost on save.
        If cboHen.Text = "Y" Or cboStag.Text = "Y" Or cboReh.Text = "Y" Or cboRehDin.Text = "Y" Or cboCer.Text = "Y" Or cboBrek.Text = "Y" Or cboRec.Text = "Y" Then
            chkAttending.Checked = True
        Else
            chkAttending.Checked = False
        End If

        If chkAttending.Checked Then
            AttChg = "Y"
        Else
            AttChg = "N"
        End If

        ' These checks run before anything is written, so a rejected save leaves the database
        ' untouched and mMode unchanged for another try.
        If cboChild.Text = "Y" And cboBaby.Text = "Y" Then
            MessageBox.Show("A guest cannot be a child AND a baby, please select either.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If cboVeget.Text = "Y" And cboVegan.Text = "Y" Then
            MessageBox.Show("A guest cannot be a vegetarian AND a vegan, please select either.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Defaulting a blank invite to "N" here means the RSVP check below also rejects a blank
        ' invite with RSVP "Y".
        If cboInv.Text = "" Then
            cboInv.Text = "N" 'not invited unless invited'
        End If

        If cboInv.Text = "N" And cboRSVP.Text = "Y" Then
            MessageBox.Show("A guest cannot have RSVP'd until they have been invited.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Adult is "Y" only when both boxes are exactly "N"; a blank child or baby box gives "N".
        If cboChild.Text = "N" And cboBaby.Text = "N" Then
            AdultChg = "Y"
        Else
            AdultChg = "N"
        End If

        ' The key starts from gender (anything other than "Female" gives "M"), then baby or child
        ' overrides it. Since child and baby cannot both be "Y" past the check above, the order of
        ' the two overrides does not matter. A female vegetarian gets "F V" and a vegan child gets
        ' "C Ve".
        Dim GuestKey As String = ""

        If cboGender.Text = "Female" Then
            GuestKey = "F"
        Else
            GuestKey = "M"
        End If

        If cboBaby.Text = "Y" Then
            GuestKey = "B"
        End If

        If cboChild.Text = "Y" Then
            GuestKey = "C"
        End If

        If cboVeget.Text = "Y" Then
            GuestKey = GuestKey + " V"
        End If

        If cboVegan.Text = "Y" Then
            GuestKey = GuestKey + " Ve"
        End If

        ' The name is copied into the head box before FieldValues is built, so a head of family is
        ' stored as their own head.
        If chkHeadofFamily.Checked Then
            cboHead.Text = txtNam.Text
        End If

        ' OleDb binds "?" placeholders by position, not by name, so the order of these 29 values
        ' must match the column lists in the INSERT and both UPDATE statements exactly; adding a
        ' column means changing all three statements and this array together.
        Dim FieldValues() As String = {txtTit.Text, txtNam.Text, txtAdd.Text, txtTel.Text, txtMob.Text, txtMail.Text, cboFriend.Text, cboGender.Text, cboHead.Text, AdultChg, cboChild.Text, cboBaby.Text, cboAccom.Text, cboInv.Text, cboRSVP.Text, AttChg, cboHen.Text, cboStag.Text, cboReh.Text, cboRehDin.Text, cboCer.Text, cboBrek.Text, cboRec.Text, cboVeget.Text, cboVegan.Text, txtOth.Text, GuestKey, txtAltTel.Text, txtGstRole.Text}

        If mMode = "ADD" Then
            Dim cmd As New OleDbCommand()
            Dim con As Object = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

            ' Every value, including blanks, is passed as a string parameter.
            InputString = "INSERT INTO Guests (Title, GstNam, GstAdd, Tel, Mob, Mail, Friend, Gen, Head, Adult, Child, Baby, Accom, Invite, RSVP, Attending, AttHen, AttStag, AttReh, AttRehDin, AttCer, AttBrek, AttRec, DietVeg, DietVegan, DietOth, GstKey, AltTel, GstRole) VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?);"
            Dim command As OleDbCommand = New OleDbCommand(InputString, con)

            con.Open()
            cmd = New OleDbCommand(InputString, con) 'WRITES DATA TO DB'
            For Each FieldValue As String In FieldValues
                cmd.Parameters.AddWithValue("?", FieldValue)
            Next
            cmd.ExecuteNonQuery()
            con.Close()

            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            ' Clearing mMode stops a second click on Save from inserting the same guest again.
            mMode = ""

            pnlGuests.Visible = True
            pnlGuests.BringToFront()
            pnlGuestMnt.Visible = False
            pnlGuestReports.Visible = False

            DisplayData()

        ElseIf mMode = "EDIT" Then
            Dim cmd As New OleDbCommand()
            Dim con As Object = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

            ' When the guest is no longer attending, the table number is cleared with a literal
            ' instead of a parameter, so both UPDATE forms still take exactly the same 29
            ' parameters. For example, GuestID 42 in cell 12 ends the statement with "WHERE
            ' GuestID = 42;".
            If AttChg = "N" Then
                InputString = "Update Guests SET Title = ?, GstNam = ?, GstAdd = ?, Tel = ?, Mob = ?, Mail = ?, Friend = ?, Gen = ?, Head = ?, Adult = ?, Child = ?, Baby = ?, Accom = ?, Invite = ?, RSVP = ?, Attending = ?, AttHen = ?, AttStag = ?, AttReh = ?, AttRehDin = ?, AttCer = ?, AttBrek = ?, AttRec = ?, DietVeg = ?, DietVegan = ?, DietOth = ?, GstKey = ?, TblNo = '', AltTel = ?, GstRole = ? WHERE GuestID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value) & ";"
            Else
                InputString = "Update Guests SET Title = ?, GstNam = ?, GstAdd = ?, Tel = ?, Mob = ?, Mail = ?, Friend = ?, Gen = ?, Head = ?, Adult = ?, Child = ?, Baby = ?, Accom = ?, Invite = ?, RSVP = ?, Attending = ?, AttHen = ?, AttStag = ?, AttReh = ?, AttRehDin = ?, AttCer = ?, AttBrek = ?, AttRec = ?, DietVeg = ?, DietVegan = ?, DietOth = ?, GstKey = ?, AltTel = ?, GstRole = ?  WHERE GuestID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value) & ";"
            End If

            Dim command As OleDbCommand = New OleDbCommand(InputString, con)

            con.Open()
            cmd = New OleDbCommand(InputString, con) 'WRITES DATA TO DB'
            For Each FieldValue As String In FieldValues
                cmd.Parameters.AddWithValue("?", FieldValue)
            Next
            cmd.ExecuteNonQuery()
            con.Close()

            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            mMode = ""

            pnlGuests.Visible = True
            pnlGuests.BringToFront()
            pnlGuestMnt.Visible = False
            pnlGuestReports.Visible = False

            DisplayData()

        End If

        ' Reached on every path past validation, so an unrecognised mode is also cleared.
        mMode = ""

    End Sub

#Region "Navigation"

    ''' <summary>
    ''' Shows the main menu at this form's position and size, then disposes this form so the main
    ''' menu appears to take its place.
    ''' </summary>
    Private Sub btnMainMenu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu3.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Returns to the guest list panel and drops any pending add or edit.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlGuests.Visible = True
        pnlGuests.BringToFront()

        pnlGuestMnt.Visible = False
        pnlGuestNotes.Visible = False
        pnlGuestReports.Visible = False

    End Sub

    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Replaces the selected guest's notes by deleting every existing GuestNotes row for that
    ''' GuestID and then inserting one row with the current text, so the guest ends up with exactly
    ''' one notes row.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim cmd As New OleDbCommand()
        Dim con As Object = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        Dim InputString As String = "DELETE * FROM GuestNotes WHERE GuestID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value)
        Dim command As OleDbCommand = New OleDbCommand(InputString, con)

        con.Open()
        cmd = New OleDbCommand(InputString, con) 'WRITES DATA TO DB'
        cmd.ExecuteNonQuery()
        con.Close()

        ' Cell 12 of the grid holds GuestID.
        InputString = "INSERT INTO GuestNotes (GuestID, Notes) VALUES (" & Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value) & ",?)"
        command = New OleDbCommand(InputString, con)

        con.Open()
        cmd = New OleDbCommand(InputString, con) 'WRITES DATA TO DB'
        ' The notes text goes in as a parameter, so quotes or other special characters in it need
        ' no escaping.
        cmd.Parameters.AddWithValue("?", txtNotes.Text)
        cmd.ExecuteNonQuery()
        con.Close()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' Stops before reading CurrentRow when the grid is empty.
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Guests to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim choice As DialogResult
        Dim delFromID As Long

        If Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value) <> vbNullString Then
            delFromID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value)
        Else
            MessageBox.Show("Please select the Guest you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Nothing is deleted unless the user answers Yes.
        choice = MessageBox.Show("Deleting a Guest will also delete any notes and seating arrangements." & vbNewLine & "Are you sure you wish to continue?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        If choice = DialogResult.No Then
            Exit Sub
        End If

        Dim cmd As New OleDbCommand()
        Dim con As Object = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        ' Dependent rows are removed before the guest row, so no notes or seating rows are left
        ' pointing at a removed GuestID.
        Dim InputString As String = "DELETE * FROM GuestNotes WHERE GuestID = " & delFromID
        Dim command As OleDbCommand = New OleDbCommand(InputString, con)

        con.Open()
        cmd = New OleDbCommand(InputString, con) 'WRITES DATA TO DB'
        cmd.ExecuteNonQuery()

        ' From here on, any runtime error is skipped and execution moves to the next statement, so
        ' a failed seating delete still lets the guest delete and the grid refresh run.
        On Error Resume Next
        InputString = "DELETE * FROM Seating WHERE GuestID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value)
        command = New OleDbCommand(InputString, con)
        cmd = New OleDbCommand(InputString, con) 'WRITES DATA TO DB'
        cmd.ExecuteNonQuery()

        InputString = "DELETE * FROM Guests WHERE GuestID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value)
        command = New OleDbCommand(InputString, con)
        cmd = New OleDbCommand(InputString, con) 'WRITES DATA TO DB'
        cmd.ExecuteNonQuery()

        con.Close()

        DisplayData()
    End Sub

    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        ' Saves the notes first, so the printed report shows the text currently in the box.
        btnSaveNotes.PerformClick()

        gsReportFile = "guestnotes.rpt"
        ' The report file and selection formula are handed over through shared variables before
        ' the preview form is created; GuestID 7 gives "{Guests.GuestID} = 7".
        gsFormula = "{Guests.GuestID} = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value)
        Dim aa As New frmPreview
        aa.Show()

    End Sub

    Private Sub btnExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExp.Click
        ' The export panel is offered only when the grid has at least one guest.
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Guests.  Please add a Guest first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        pnlExport.Visible = True
        pnlExport.BringToFront()
        pnlGuests.Visible = False
        pnlGuestMnt.Visible = False
    End Sub

    ''' <summary>
    ''' Same as the other back button, but also hides the export panel.
    ''' </summary>
    Private Sub btnBack5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack5.Click
        mMode = ""
        pnlGuests.Visible = True
        pnlGuests.BringToFront()

        pnlGuestMnt.Visible = False
        pnlGuestNotes.Visible = False
        pnlGuestReports.Visible = False
        pnlExport.Visible = False

    End Sub

    Private Sub btnMainMenu6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu6.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click

        Dim strConString As String
        Dim strConSQL As String
        strConString = ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;") 'This is the connection string 
        strConSQL = "Select * from Guests" 'This is the SQL of the query 
        ' Fill opens and closes the connection itself and loads every Guests row into the
        ' DataTable.
        Dim dtaGuests As New OleDbDataAdapter(strConSQL, strConString) 'The result of the query is stored in dtaGuests 
        Dim dtsGuests As New DataTable 'This is a DataTable to store the results in. See the next line. 
        dtaGuests.Fill(dtsGuests) 'The result of the query is put into the OleDbDataAdapter and then the data is made into a data table. 

        If dtsGuests.Rows.Count = 0 Then
            MessageBox.Show("There are no Guests.  Please add a Guest first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim guestline, headerline As String

        SaveFileDialog1.Filter = "CSV Files|*.csv|Text Files|*.txt" 'Makes the save dialog box only show .csv and .txt files. 

        ' A cancelled dialog blanks the file name, so cancelling and choosing no file both end at
        ' the same message below.
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then SaveFileDialog1.FileName = "" 'Makes the save Dialog box visible. 

        If SaveFileDialog1.FileName = "" Then
            'They haven't selected a file. 
            MessageBox.Show("Please select a file.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Each write below appends, so an existing file is deleted first; without this the export
        ' would be added to the end of the old contents.
        If System.IO.File.Exists(SaveFileDialog1.FileName) Then
            'if the file exists it must be over-writen. 
            Kill(SaveFileDialog1.FileName) 'Delete the file 
        End If

        ' The full export writes one header line and then appends one line per guest; AltTel and
        ' GstRole are saved but not exported. For example, the address 12 "Rose" Lane becomes "12
        ' ""Rose"" Lane" in the file.
        If radExpAll.Checked Then
            headerline = "Title, Name, Address, Telephone, Mobile, Email, FriendOf, Gender, Head, Adult, Child, Baby, AccomReq, InviteSent, RSVPRcd, Attending, AttHen, AttStag, AttReh, AttRehDin, AttCer, AttBrek, AttRec, Vegetarian, Vegan, DietaryOther, Key" & vbNewLine
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, headerline, True)

            For Each Ds As DataRow In dtsGuests.Rows
                ' The address is always wrapped in quotes, because it may contain commas; any other
                ' value is quoted only when it holds a comma, quote or line break. The 27 values
                ' follow the order of the header line above.
                guestline = "" & CsvField(Ds.Item("Title").ToString) & "," & CsvField(Ds.Item("GstNam").ToString) & ",""" & Ds.Item("GstAdd").ToString.Replace("""", """""") & """," & CsvField(Ds.Item("Tel").ToString) & "," & CsvField(Ds.Item("Mob").ToString) & "," & CsvField(Ds.Item("Mail").ToString) & "," & CsvField(Ds.Item("Friend").ToString) & "," & CsvField(Ds.Item("Gen").ToString) & "," & CsvField(Ds.Item("Head").ToString) & "," & CsvField(Ds.Item("Adult").ToString) & "," & CsvField(Ds.Item("Child").ToString) & "," & CsvField(Ds.Item("Baby").ToString) & "," & CsvField(Ds.Item("Accom").ToString) & "," & CsvField(Ds.Item("Invite").ToString) & "," & CsvField(Ds.Item("RSVP").ToString) & "," & CsvField(Ds.Item("Attending").ToString) & "," & CsvField(Ds.Item("AttHen").ToString) & "," & CsvField(Ds.Item("AttStag").ToString) & "," & CsvField(Ds.Item("AttReh").ToString) & "," & CsvField(Ds.Item("AttRehDin").ToString) & "," & CsvField(Ds.Item("AttCer").ToString) & "," & CsvField(Ds.Item("AttBrek").ToString) & "," & CsvField(Ds.Item("AttRec").ToString) & "," & CsvField(Ds.Item("DietVeg").ToString) & "," & CsvField(Ds.Item("DietVegan").ToString) & "," & CsvField(Ds.Item("DietOth").ToString) & "," & CsvField(Ds.Item("GstKey").ToString) & vbNewLine
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, guestline, True)
            Next
        ElseIf radExpNam.Checked Then
            ' The names export writes only title, name and the always-quoted address, using the
            ' same escaping as the full export.
            headerline = "Title, Name, Address" & vbNewLine
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, headerline, True)

            For Each Ds As DataRow In dtsGuests.Rows
                guestline = "" & CsvField(Ds.Item("Title").ToString) & "," & CsvField(Ds.Item("GstNam").ToString) & ",""" & Ds.Item("GstAdd").ToString.Replace("""", """""") & """" & vbNewLine
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, guestline, True)
            Next
        End If

        ' Shown after either export, naming the file that was written.
        MessageBox.Show(SaveFileDialog1.FileName & " created successfully.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

#End Region

End Class
