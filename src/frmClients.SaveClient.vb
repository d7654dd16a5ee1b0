' Saves client records and drives the clients form's list, timesheet and finance views. AddClient
' checks the entry fields and inserts a ClientDBs row into the control database named by
' gsCtrlDBFile. It then reads the new DBID into miDBID and, if the user agrees, copies
' gsBaseDBFile to a new per-client file and fills that file's Details and YourDetails tables.
' UpdateClient writes the same columns back to the row whose DBID is in miDBID, which
' btnCliFin_Click and GetInvExpGridData also use to load that client's invoices and expenses. The
' button handlers swap panels and button visibility, or hand control back to frmMainMenu at the
' same screen position.
Partial Public Class frmClients
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in a fixed order: bride, groom, wedding date, the Active flag, then the
    ''' budget. A failure shows a message, focuses the control to correct, sets mbStop and returns
    ''' before anything is written to a database; the method never sets mbStop back. A missing
    ''' wedding date stops the save only if the user answers Yes to entering one; answering No
    ''' continues with the fallback date string.
    ''' </summary>
    Public Sub AddClient()
        If txtBride.Text = "" Then
            MessageBox.Show("Please enter the Brides name", "Confetti And Cake", MessageBoxButtons.OK, MessageBoxIcon.Question)
            txtBride.Focus()
            mbStop = True
            Exit Sub
        End If
        If txtGroom.Text = "" Then
            MessageBox.Show("Please enter the Grooms name", "Confetti And Cake", MessageBoxButtons.OK, MessageBoxIcon.Question)
            txtGroom.Focus()
            mbStop = True
            Exit Sub
        End If
        If Not datWedding.Checked Then
            If MessageBox.Show("Wedding date not selected.  Do you wish to enter one now?", "Confetti And Cake", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                datWedding.Focus()
                mbStop = True
                Exit Sub
            End If
        End If
        Dim sqlString As String
        Dim mycommand_user As OleDb.OleDbCommand
        Dim myConnection_user As Object
        Dim myadapter_user As OleDb.OleDbDataAdapter
        Dim ds_user As DataTable
        Dim dr_user As DataRow
        Dim sql_user As String
        Dim conn_user As String
        Dim updatecmd As OleDb.OleDbCommand
        Dim budget As Decimal
        Dim vActive As String
        ' Active is stored as the text Y or N, written inside double quotes in the SQL text, which
        ' Jet reads as a string literal.
        If chkActive.Checked Then vActive = "Y" Else vActive = "N"

        If vActive = "N" Then
            ' Only an unticked Active box asks for confirmation; answering No returns focus to the
            ' checkbox without saving, while Yes lets the save continue.
            Select Case MessageBox.Show("Are you sure the client is not active?", "Confetti And Cake", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                Case Windows.Forms.DialogResult.No : chkActive.Focus() : mbStop = True : Exit Sub
            End Select
        End If

        updatecmd = New OleDb.OleDbCommand

        ' This connection points at the control database; it is opened only around the insert and
        ' is reopened in the Catch below if the file copy fails.
        myConnection_user = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' An empty box saves 0. Other text is parsed with the current culture and any number
        ' style, so grouping separators and that culture's currency symbol are accepted; for
        ' example, 1,500.50 under a culture that uses comma grouping gives 1500.50.
        If txtBudget.Text = "" Then
            budget = 0
        Else
            ' Text that is not a number stops the save here, after the user has already answered
            ' the prompts above.
            If Not Decimal.TryParse(txtBudget.Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, budget) Then
                MessageBox.Show("Please enter a valid budget", "Confetti And Cake", MessageBoxButtons.OK, MessageBoxIcon.Question)
                txtBudget.Focus()
                mbStop = True
                Exit Sub
            End If
        End If

        ' Y or N from this prompt is stored in DBCreated and also decides whether the client-file
        ' branch below runs.
        Dim newdb As String = "N"

        If MessageBox.Show("Would you also like to create the client database now?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then newdb = "Y"

        Dim condate, consig As String

        ' An optional date is the first ten characters of the picker value turned into text by the
        ' current culture, so under a dd/MM/yyyy culture the time part is dropped. An unticked
        ' picker stores the fixed fallback string instead. These go into the SQL as quoted
        ' literals, so what Jet stores depends on the culture's date format.
        If datConSen.Checked Then
            condate = Strings.Left(datConSen.Value, 10)
        Else
            condate = "01/01/1980"
        End If

        If datConSig.Checked Then
            consig = Strings.Left(datConSig.Value, 10)
        Else
            consig = "01/01/1980"
        End If

        Dim welcomedate As String

        ' The wedding date written to WedDat follows the same rule, with the same fallback when
        ' the picker is unticked.
        If datWedding.Checked Then
            welcomedate = Strings.Left(datWedding.Value, 10)
        Else
            welcomedate = "01/01/1980"
        End If


        ' Typed text goes in through ? placeholders, while the dates, budget, Active and DBCreated
        ' are built into the SQL text. OleDb binds ? placeholders by position and ignores the
        ' names given to AddWithValue, so the fifteen parameters added below must follow the
        ' placeholder order here. The budget is written with the invariant culture so its decimal
        ' point is always a dot.
        sqlString = "INSERT INTO ClientDBs (DBDesc, Bride, Groom, WedDat, Address, CliPcd, Tel, Tel2, Mob, Email, TotalBudget, Active, CliNotes, CliShoNam, CliWeb, CliFax, OriDat, CamCod, CliSta, ConSenDat, ConSigDat, DBCreated) values(" & _
        "?,?,?,'" & welcomedate & "',?," & _
        "?,?,?,?,?," & budget.ToString(System.Globalization.CultureInfo.InvariantCulture) & _
               "," & """" & vActive & """" & ",?,?,?,?,'" & Strings.Left(datOriDat.Value, 10) & "'" & _
               ",?,?,'" & condate & "'" & ",'" & consig & "'" & ",""" & newdb & """" & ");"
        mycommand_user = New OleDb.OleDbCommand(sqlString, myConnection_user)
        ' The insert runs on this connection, which is closed right after; later steps open their
        ' own connections.
        myConnection_user.Open()
        updatecmd = New OleDb.OleDbCommand(sqlString, myConnection_user)
        ' DBDesc and CliShoNam both take txtSupNam, so the description and the short name start
        ' out equal.
        updatecmd.Parameters.AddWithValue("@DBDesc", txtSupNam.Text)
        updatecmd.Parameters.AddWithValue("@Bride", txtBride.Text)
        updatecmd.Parameters.AddWithValue("@Groom", txtGroom.Text)
        updatecmd.Parameters.AddWithValue("@Address", txtSupAdd.Text)
        updatecmd.Parameters.AddWithValue("@CliPcd", txtSupPcd.Text)
        updatecmd.Parameters.AddWithValue("@Tel", txtSupTel.Text)
        updatecmd.Parameters.AddWithValue("@Tel2", txtTel2.Text)
        updatecmd.Parameters.AddWithValue("@Mob", txtMob.Text)
        updatecmd.Parameters.AddWithValue("@Email", txtSupMail.Text)
        updatecmd.Parameters.AddWithValue("@CliNotes", txtNotes.Text)
        updatecmd.Parameters.AddWithValue("@CliShoNam", txtSupNam.Text)
        updatecmd.Parameters.AddWithValue("@CliWeb", txtSupWeb.Text)
        updatecmd.Parameters.AddWithValue("@CliFax", txtSupFax.Text)
        updatecmd.Parameters.AddWithValue("@CamCod", cboCampaign.Text)
        updatecmd.Parameters.AddWithValue("@CliSta", cboStatus.Text)
        updatecmd.ExecuteNonQuery()
        myConnection_user.Close()

        ' The new key is read back by loading every client sorted by DBID descending and taking
        ' the first row, the highest DBID, as the row just inserted. miDBID then keys the reset,
        ' the DBName update below and later UpdateClient calls.
        conn_user = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sql_user = "Select * from ClientDBs Order By DBID DESC;"
        myadapter_user = New OleDb.OleDbDataAdapter(sql_user, conn_user)
        ds_user = New DataTable
        myadapter_user.Fill(ds_user)
        dr_user = ds_user.Rows(0)

        miDBID = dr_user("DBID")

        'Now create database for this client
        If newdb = "Y" Then
            Dim dbSourceFile, dbDestFile, dbFileName As String

            dbSourceFile = gsBaseDBFile
            ' The new file goes in gsAppPath and is named from the couple; for example, bride X
            ' and groom Y give X & Y.mdb. The same name is rebuilt for gsDBFile and for the DBName
            ' column.
            dbDestFile = gsAppPath & "\" & txtBride.Text & " & " & txtGroom.Text & ".mdb"

            Try
                ' File.Copy without an overwrite flag throws if the target already exists, as well
                ' as on other I/O errors. In either case the ClientDBs row stays, its DBCreated is
                ' set back to N, and the method returns before any of the steps below, so gsDBFile
                ' and the other globals keep their old values.
                System.IO.File.Copy(dbSourceFile, dbDestFile)
            Catch ex As Exception
                Dim resetcmd As New OleDb.OleDbCommand("Update ClientDBs SET DBCreated = ""N"" WHERE DBID = " & miDBID & ";", myConnection_user)
                myConnection_user.Open()
                resetcmd.ExecuteNonQuery()
                myConnection_user.Close()
                MessageBox.Show("The client was saved, but the client database could not be created.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
                Exit Sub
            End Try

            dbFileName = gsAppPath & "\" & txtBride.Text & " & " & txtGroom.Text & ".mdb"

            ' From here on gsDBFile names the new client file, and the Details and YourDetails
            ' connections below open it.
            gsDBFile = dbFileName

            Dim updatecmd3 As New OleDb.OleDbCommand
            Dim myConnection3 As Object
            Dim sqlString3 As String
            myConnection3 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

            ' DBName receives only the file name, without the gsAppPath folder, while gsDBFile
            ' above holds the full path.
            sqlString3 = "Update ClientDBs SET DBName = ? WHERE DBID = " & miDBID & ";"

            Dim mycommand3 As New OleDb.OleDbCommand(sqlString3, myConnection3)

            myConnection3.Open()

            updatecmd3 = New OleDb.OleDbCommand(sqlString3, myConnection3)
            updatecmd3.Parameters.AddWithValue("@DBName", txtBride.Text & " & " & txtGroom.Text & ".mdb")

            updatecmd3.ExecuteNonQuery()

            myConnection3.Close()


            Dim updatecmd2 As New OleDb.OleDbCommand
            Dim myConnection2 As Object
            Dim sqlString2 As String
            myConnection2 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

            sqlString2 = "Update ClientDBs SET DBName = ? WHERE DBID = " & miDBID & ";"

            Dim mycommand2 As New OleDb.OleDbCommand(sqlString2, myConnection2)

            myConnection2.Open()

            updatecmd2 = New OleDb.OleDbCommand(sqlString2, myConnection2)
            updatecmd2.Parameters.AddWithValue("@DBName", txtBride.Text & " & " & txtGroom.Text & ".mdb")

            updatecmd2.ExecuteNonQuery()

            myConnection2.Close()

            ' The couple's names and the wedding countdown are copied into program-wide globals
            ' only when a client file has been created.
            gsBride = txtBride.Text
            gsGroom = txtGroom.Text

            Dim wd As Date
            Dim difference As TimeSpan
            Dim ddays As Integer

            ' Without a wedding date, gsWeddingDate stays empty and glDaysLeft is -1.
            gsWeddingDate = ""
            glDaysLeft = -1

            If datWedding.Checked Then
                wd = Today()

                ' Days counts whole days from midnight today to the picker value, truncated toward
                ' zero. A wedding ten and a half days ahead gives 10, and one already past gives a
                ' negative count.
                difference = datWedding.Value.Subtract(wd)
                ddays = difference.Days
                gsWeddingDate = datWedding.Value
                glDaysLeft = ddays

            End If

            Dim updatecmd4 As New OleDb.OleDbCommand
            Dim myConnection4 As Object
            Dim sqlString4 As String
            Dim mycommand4 As OleDb.OleDbCommand

            ' Details in the new copy is emptied first, so after the insert below it holds exactly
            ' one row for this couple, whatever the base database carried.
            myConnection4 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

            sqlString4 = "DELETE * FROM Details"
            mycommand4 = New OleDb.OleDbCommand(sqlString4, myConnection4)
            myConnection4.Open()
            updatecmd4 = New OleDb.OleDbCommand(sqlString4, myConnection4)
            updatecmd4.ExecuteNonQuery()
            myConnection4.Close()

            ' With no wedding date ticked, WedDat is left out of the insert. Otherwise the full
            ' picker value, as text, goes in as a literal, while UpdateCountDownCalendar receives
            ' its first ten characters. The calendar call runs before the Details insert.
            If Not datWedding.Checked Then
                sqlString = "INSERT INTO Details (Bride, Groom) VALUES (?,?)"
                UpdateCountDownCalendar("", "AUTO", "Details.WedDat", "", 0)
            Else
                sqlString = "INSERT INTO Details (Bride, Groom, WedDat) VALUES (?,?,'" & datWedding.Value & "')"
                UpdateCountDownCalendar(Strings.Left(datWedding.Value, 10), "AUTO", "Details.WedDat", "", 0)
            End If

            mycommand4 = New OleDb.OleDbCommand(sqlString, myConnection4)

            myConnection4.Open()

            updatecmd4 = New OleDb.OleDbCommand(sqlString, myConnection4)
            ' Only Bride and Groom are placeholders in either statement, bound in that order.
            updatecmd4.Parameters.AddWithValue("@Bride", txtBride.Text)
            updatecmd4.Parameters.AddWithValue("@Groom", txtGroom.Text)

            updatecmd4.ExecuteNonQuery()

            myConnection4.Close()

            'Now insert names and telephone numbers for client/bride

            Dim updatecmd_your As New OleDb.OleDbCommand
            Dim myConnection_your As Object
            Dim sqlString_your As String
            Dim mycommand_your As OleDb.OleDbCommand

            myConnection_your = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

            ' YourDetails is cleared and refilled the same way, but its values come from the
            ' gsYour globals rather than from any control on this form.
            sqlString_your = "DELETE * FROM YourDetails"
            mycommand_your = New OleDb.OleDbCommand(sqlString_your, myConnection_your)
            myConnection_your.Open()
            updatecmd_your = New OleDb.OleDbCommand(sqlString_your, myConnection_your)
            updatecmd_your.ExecuteNonQuery()
            myConnection_your.Close()

            sqlString_your = "INSERT INTO YourDetails (YourName, YourTel, YourMob, YourEmail, YourWeb) VALUES (?,?,?,?,?)"

            mycommand_your = New OleDb.OleDbCommand(sqlString_your, myConnection_your)
            myConnection_your.Open()
            updatecmd_your = New OleDb.OleDbCommand(sqlString_your, myConnection_your)
            updatecmd_your.Parameters.AddWithValue("@YourName", gsYourName)
            updatecmd_your.Parameters.AddWithValue("@YourTel", gsYourTel)
            updatecmd_your.Parameters.AddWithValue("@YourMob", gsYourMob)
            updatecmd_your.Parameters.AddWithValue("@YourEmail", gsYourEmail)
            updatecmd_your.Parameters.AddWithValue("@YourWeb", gsYourWeb)
            updatecmd_your.ExecuteNonQuery()
            myConnection_your.Close()


        End If


    End Sub
    ''' <summary>
    ''' Overwrites the ClientDBs row whose DBID equals miDBID, so a client must have been added or
    ''' selected first. Unlike AddClient, it checks only the budget, asks no questions and never
    ''' touches a client file. DBCreated is written from mbDBCreated rather than from a prompt.
    ''' </summary>
    Public Sub UpdateClient()

        Dim updatecmd As New OleDb.OleDbCommand
        Dim myConnection As Object
        Dim sqlString As String
        myConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        Dim budget As Decimal

        ' Budget handling matches AddClient: an empty box means 0, and text that does not parse
        ' sets mbStop and returns before the connection is opened.
        If txtBudget.Text = "" Then
            budget = 0
        Else
            If Not Decimal.TryParse(txtBudget.Text, Globalization.NumberStyles.Any, Globalization.CultureInfo.CurrentCulture, budget) Then
                MessageBox.Show("Please enter a valid budget", "Confetti And Cake", MessageBoxButtons.OK, MessageBoxIcon.Question)
                txtBudget.Focus()
                mbStop = True
                Exit Sub
            End If
        End If

        Dim vActive As String
        If chkActive.Checked Then vActive = "Y" Else vActive = "N"


        Dim condate, consig As String

        If datConSen.Checked Then
            condate = Strings.Left(datConSen.Value, 10)
        Else
            condate = "01/01/1980"
        End If

        If datConSig.Checked Then
            consig = Strings.Left(datConSig.Value, 10)
        Else
            consig = "01/01/1980"
        End If

        Dim newdb As String

        If mbDBCreated Then
            newdb = "Y"
        Else
            newdb = "N"
        End If

        Dim welcomedate As String

        If datWedding.Checked Then
            welcomedate = Strings.Left(datWedding.Value, 10)
        Else
            welcomedate = "01/01/1980"
        End If

        ' The SET list mirrors AddClient's insert column for column. The fifteen parameters below
        ' are bound by position, so adding a ? column means adding its AddWithValue call at the
        ' matching place.
        sqlString = "Update ClientDBs SET DBDesc  = ?, "
        sqlString = sqlString & "Bride  = ?, "
        sqlString = sqlString & "Groom  = ?, "
        sqlString = sqlString & "WedDat  = '" & welcomedate & "', "
        sqlString = sqlString & "Address  = ?, "
        sqlString = sqlString & "CliPcd  = ?, "
        sqlString = sqlString & "Tel  = ?, "
        sqlString = sqlString & "Tel2  = ?, "
        sqlString = sqlString & "Mob  = ?, "
        sqlString = sqlString & "Email  = ?, "
        ' Formatting with the invariant culture keeps a dot as the decimal point. For example,
        ' 1500,5 typed under a comma-decimal culture parses to 1500.5 and is written as 1500.5.
        sqlString = sqlString & "TotalBudget  = " & budget.ToString(System.Globalization.CultureInfo.InvariantCulture) & ", "
        sqlString = sqlString & "Active  = " & """" & vActive & """" & ", "
        sqlString = sqlString & "CliNotes  = ?, "
        sqlString = sqlString & "CliShoNam  = ?, "
        sqlString = sqlString & "CliWeb  = ?, "
        sqlString = sqlString & "CliFax  = ?, "
        sqlString = sqlString & "OriDat  = '" & Strings.Left(datOriDat.Value, 10) & "', "
        sqlString = sqlString & "CamCod  = ?, "
        sqlString = sqlString & "CliSta  = ?, "
        sqlString = sqlString & "ConSenDat  = '" & condate & "', "
        sqlString = sqlString & "ConSigDat  = '" & consig & "', "

        ' This is the only SET clause with no trailing comma, and miDBID is concatenated as a bare
        ' number into the WHERE clause.
        sqlString = sqlString & "DBCreated  = " & """" & newdb & """" & " WHERE DBID = " & miDBID & ";"

        Dim mycommand As New OleDb.OleDbCommand(sqlString, myConnection)

        myConnection.Open()

        updatecmd = New OleDb.OleDbCommand(sqlString, myConnection)
        updatecmd.Parameters.AddWithValue("@DBDesc", txtSupNam.Text)
        updatecmd.Parameters.AddWithValue("@Bride", txtBride.Text)
        updatecmd.Parameters.AddWithValue("@Groom", txtGroom.Text)
        updatecmd.Parameters.AddWithValue("@Address", txtSupAdd.Text)
        updatecmd.Parameters.AddWithValue("@CliPcd", txtSupPcd.Text)
        updatecmd.Parameters.AddWithValue("@Tel", txtSupTel.Text)
        updatecmd.Parameters.AddWithValue("@Tel2", txtTel2.Text)
        updatecmd.Parameters.AddWithValue("@Mob", txtMob.Text)
        updatecmd.Parameters.AddWithValue("@Email", txtSupMail.Text)
        updatecmd.Parameters.AddWithValue("@CliNotes", txtNotes.Text)
        updatecmd.Parameters.AddWithValue("@CliShoNam", txtSupNam.Text)
        updatecmd.Parameters.AddWithValue("@CliWeb", txtSupWeb.Text)
        updatecmd.Parameters.AddWithValue("@CliFax", txtSupFax.Text)
        updatecmd.Parameters.AddWithValue("@CamCod", cboCampaign.Text)
        updatecmd.Parameters.AddWithValue("@CliSta", cboStatus.Text)

        updatecmd.ExecuteNonQuery()

        myConnection.Close()

    End Sub
    ''' <summary>
    ''' The main menu is shown at this form's position and size before this form is disposed, so the
    ''' swap appears in the same place.
    ''' </summary>
    Private Sub btnMainMenu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu3.Click
        'Returns the user to the main menu
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' The button's caption doubles as its mode. As Back, it clears mMode, shows the client list,
    ''' reloads it with DisplayData and changes the caption to Cancel. With any other caption, it
    ''' drops timesheet edits by locking the grid, restoring the read-only buttons and reloading the
    ''' timesheet, then changes the caption to Back.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        If btnBack3.Text = "Back" Then
            mMode = ""
            pnlClients.Visible = True
            pnlClients.BringToFront()
            pnlSupMnt.Visible = False
            pnlTimesheet.Visible = False
            pnlClientReports.Visible = False
            DisplayData()
            btnBack3.Text = "Cancel"
        Else
            grdTimesheet.Enabled = False
            btnUpdateTimesheet.Visible = True
            btnPrintTimesheet.Visible = True
            btnDeleteLineTimesheet.Visible = False
            btnSaveTimesheet.Visible = False
            btnBack3.Text = "Back"
            GetTimesheetData()
        End If
    End Sub
    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        'Returns the user to the main menu
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub
    ''' <summary>
    ''' After saving, the timesheet is reloaded so the grid shows what was stored, and the panel
    ''' goes back to read-only with Back visible.
    ''' </summary>
    Private Sub btnSaveTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveTimesheet.Click
        SaveTimesheetData()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        GetTimesheetData()
        grdTimesheet.Enabled = False
        btnUpdateTimesheet.Visible = True
        btnBack3.Visible = True
        btnPrintTimesheet.Visible = True
        btnDeleteLineTimesheet.Visible = False
        btnSaveTimesheet.Visible = False
        btnBack3.Text = "Back"
    End Sub
    ''' <summary>
    ''' This needs at least one client in the list. The selected row supplies miDBID, which
    ''' GetInvExpGridData uses to filter both grids.
    ''' </summary>
    Private Sub btnCliFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCliFin.Click

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Clients.  Please add a Client first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Column 8 of the grid holds DBID and column 0 the client name.
        miDBID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)
        lblCliNam.Text = DataGridView1.CurrentRow.Cells(0).Value

        ' The finance panel opens read-only: Update, Back and the two print buttons show, while
        ' Save, Delete line and Cancel update are hidden.
        GetInvExpGridData()
        pnlExpInv.Visible = True
        pnlExpInv.BringToFront()
        pnlClients.Visible = False

        btnUpdate.Visible = True
        btnSaveInvExp.Visible = False
        btnDeleteLine.Visible = False
        btnBack1.Visible = True
        btnPrtInv.Visible = True
        btnPrtExp.Visible = True

        grdInv.ReadOnly = True
        grdExp.ReadOnly = True
        btnCancelUpdate.Visible = False
    End Sub
    ''' <summary>
    ''' Loads the Invoices and Expenses rows for miDBID from the control database into two read-only
    ''' grids, then shows each sum and their difference.
    ''' </summary>
    Sub GetInvExpGridData()
        ' Columns are cleared before rebinding so the index-based formatting below applies to
        ' freshly generated columns. The indexes follow the SELECT column order, and column 0, the
        ' ID, is hidden.
        grdInv.Columns.Clear()

        Dim cliconn As String
        cliconn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        Dim sql2 As String
        sql2 = "SELECT Invoices.InvExpID, Invoices.InvExpDat, Invoices.InvExpVal, Invoices.InvExpNot, Invoices.InvDueDat, Invoices.InvPaidDat FROM Invoices WHERE DBID = " & miDBID & ";"
        Dim myadapteras As OleDb.OleDbDataAdapter

        myadapteras = New OleDb.OleDbDataAdapter(sql2, cliconn)
        Dim ds As New DataTable
        myadapteras.Fill(ds)

        grdInv.Visible = True
        grdInv.DataSource = ds

        grdInv.Columns(0).Visible = False
        grdInv.Columns(1).HeaderText = "Date"
        grdInv.Columns(2).HeaderText = "Value"
        grdInv.Columns(3).HeaderText = "Notes"
        grdInv.Columns(4).HeaderText = "Due date"
        grdInv.Columns(5).HeaderText = "Paid date"
        grdInv.Font = New Font("Arial", 10)
        ' N0 shows values rounded to whole units while the totals use two decimals. For example,
        ' invoices of 100.75 and 200 show as 101 and 200 in the grid but total 300.75.
        grdInv.Columns(2).DefaultCellStyle.Format = "N0"
        grdInv.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdInv.Columns(3).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        grdInv.Columns(1).Width = 90
        grdInv.Columns(2).Width = 80
        grdInv.Columns(4).Width = 90
        grdInv.Columns(5).Width = 90
        grdInv.ReadOnly = True
        ' Sorting on column 1 orders the rows by date through the bound table's view.
        grdInv.Sort(grdInv.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        Dim sqlString As String

        ' SUM returns a single row even when the client has no invoices, with a null value that
        ' becomes 0 below.
        sqlString = "SELECT sum(InvExpVal) as wkTotInv FROM Invoices WHERE DBID = " & miDBID & ";"

        Dim myadapteras2 As OleDb.OleDbDataAdapter

        myadapteras2 = New OleDb.OleDbDataAdapter(sqlString, cliconn)
        Dim ds3 As DataTable
        ds3 = New DataTable
        myadapteras2.Fill(ds3)

        Dim dr As DataRow
        Dim TotInv As Decimal

        ' If no row comes back, TotInv keeps its default of 0.
        If ds3.Rows.Count <> 0 Then
            dr = ds3.Rows(0)

            If Convert.IsDBNull(dr(0)) Then
                TotInv = 0
            Else
                ' The Object holding the sum is converted to Decimal by Visual Basic's implicit
                ' conversion.
                TotInv = dr(0)
            End If
        End If


        lblTotInv.Text = "Total Invoices Value: " & FormatNumber(TotInv, 2)

        ' The expenses grid is rebuilt the same way but has only four columns, with no due or paid
        ' dates.
        grdExp.Columns.Clear()

        Dim sql3, cliconn3 As String
        cliconn3 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sql3 = "SELECT Expenses.InvExpID, Expenses.InvExpDat, Expenses.InvExpVal, Expenses.InvExpNot FROM Expenses WHERE DBID = " & miDBID & ";"
        Dim myadapteras3 As OleDb.OleDbDataAdapter

        myadapteras3 = New OleDb.OleDbDataAdapter(sql3, cliconn3)
        Dim ds4 As DataTable
        ds4 = New DataTable
        myadapteras3.Fill(ds4)

        grdExp.Visible = True
        grdExp.DataSource = ds4

        grdExp.Columns(0).Visible = False
        grdExp.Columns(1).HeaderText = "Date"
        grdExp.Columns(2).HeaderText = "Value"
        grdExp.Columns(3).HeaderText = "Notes"
        grdExp.Font = New Font("Arial", 10)
        grdExp.Columns(2).DefaultCellStyle.Format = "N0"
        grdExp.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdExp.Columns(3).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        grdExp.Columns(1).Width = 90
        grdExp.Columns(2).Width = 80
        grdExp.ReadOnly = True
        grdExp.Sort(grdExp.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

        Dim sql4 As String
        ' The expense total follows the same null-to-zero rule as the invoice total.
        sql4 = "SELECT sum(InvExpVal) as wkTotExp FROM Expenses WHERE DBID = " & miDBID & ";"
        Dim myadapteras4 As OleDb.OleDbDataAdapter

        myadapteras4 = New OleDb.OleDbDataAdapter(sql4, cliconn3)
        Dim ds5 As DataTable
        ds5 = New DataTable
        myadapteras4.Fill(ds5)

        Dim dr2 As DataRow
        Dim TotExp As Decimal

        If ds5.Rows.Count <> 0 Then
            dr2 = ds5.Rows(0)

            If Convert.IsDBNull(dr2(0)) Then
                TotExp = 0
            Else
                TotExp = dr2(0)
            End If
        End If


        lblTotExp.Text = "Total Expenses Value: " & FormatNumber(TotExp, 2)

        ' Profit/Loss is invoices minus expenses; for example, 300.75 - 120 gives 180.75, and a
        ' negative result means expenses exceed invoices.
        lblProLos.Text = "Profit/Loss: " & FormatNumber(TotInv - TotExp, 2)

    End Sub
End Class
