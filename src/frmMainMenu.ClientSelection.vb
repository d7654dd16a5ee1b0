Option Strict Off
Option Explicit On

Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form
    ' This part of the form contains the subs
    ' to save details and check for Password on startup, show main menu and select a client database.

    Friend WithEvents lblDaysToGo As System.Windows.Forms.Label
    Friend WithEvents lblDays As System.Windows.Forms.Label
    Friend WithEvents txtYouWeb As System.Windows.Forms.TextBox
    Friend WithEvents txtYouMob As System.Windows.Forms.TextBox
    Friend WithEvents txtYouEmail As System.Windows.Forms.TextBox
    Friend WithEvents txtYouTel As System.Windows.Forms.TextBox
    Friend WithEvents txtYouNam As System.Windows.Forms.TextBox
    Friend WithEvents txtPwd2 As System.Windows.Forms.TextBox
    Friend WithEvents txtPwd As System.Windows.Forms.TextBox
    Friend WithEvents txtPassword As System.Windows.Forms.TextBox
    Friend WithEvents optInactive As System.Windows.Forms.RadioButton
    Friend WithEvents optActive As System.Windows.Forms.RadioButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents DataGridView1 As System.Windows.Forms.DataGridView
    Friend WithEvents txtDocDes As System.Windows.Forms.TextBox
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents grdDocs As System.Windows.Forms.DataGridView
    Friend WithEvents lblSupNam2 As System.Windows.Forms.Label
    Friend WithEvents lblSupNam As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents grdBackup As System.Windows.Forms.DataGridView

    Private Sub btnSaveYourDetails_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveYourDetails.Click
        ' Date Created: 25 May 2008.  Date last updated: 22 February 2009.
        ' Allow for saving of new details and open Select Client menu
        If txtYouNam.Text = "" Then
            MessageBox.Show("Please enter your name/company name", "Confetti And Cake", MessageBoxButtons.OK, MessageBoxIcon.Question)
            txtYouNam.Focus()
        Else
            'Else check if the newly entered password is re-confirmed correctly.
            'If not the same, return focus to txtPwd. If OK then save the details
            If txtPwd.Text <> txtPwd2.Text Then
                MessageBox.Show("The re-enter password does not match the entry password", "Confetti And Cake", MessageBoxButtons.OK, MessageBoxIcon.Question)
                txtPwd.Focus()
            Else

                ' Save passw and all details in appropriate Table.
                ' This is the only Sub where there would be saving for this table - so this is the only place that you'll see this code (apart from on this Form)
                gsYourName = txtYouNam.Text
                gsYourTel = txtYouTel.Text
                gsYourMob = txtYouMob.Text
                gsYourEmail = txtYouEmail.Text
                gsYourWeb = txtYouWeb.Text
                gsPassword = txtPwd.Text

                ' ****** Update Details of yourself, in Control Database ********* ''
                Dim cmd As New OleDb.OleDbCommand
                Dim dbConnect As Object
                dbConnect = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
                Dim sSQL As String
                sSQL = "DELETE * FROM YourDetails"
                Dim dbCommand As New OleDb.OleDbCommand(sSQL, dbConnect)
                dbConnect.Open()
                cmd = New OleDb.OleDbCommand(sSQL, dbConnect)
                cmd.ExecuteNonQuery()
                dbConnect.Close()

                sSQL = "INSERT INTO YourDetails (YourName, YourTel, YourMob, YourEmail, YourWeb, YourPwd) VALUES (?, ?, ?, ?, ?, ?)"
                dbCommand = New OleDb.OleDbCommand(sSQL, dbConnect)
                dbConnect.Open()
                cmd = New OleDb.OleDbCommand(sSQL, dbConnect)
                cmd.Parameters.AddWithValue("@YourName", txtYouNam.Text)
                cmd.Parameters.AddWithValue("@YourTel", txtYouTel.Text)
                cmd.Parameters.AddWithValue("@YourMob", txtYouMob.Text)
                cmd.Parameters.AddWithValue("@YourEmail", txtYouEmail.Text)
                cmd.Parameters.AddWithValue("@YourWeb", txtYouWeb.Text)
                cmd.Parameters.AddWithValue("@YourPwd", txtPwd.Text)
                cmd.ExecuteNonQuery()
                dbConnect.Close()

                pnlCongrats.Visible = False
                pnlYourDetails.Visible = False
                pnlMain.Visible = False
                pnlActivation.Visible = False
                pnlSelectDB.Visible = True
                pnlCpyMenu.Visible = False
                If gbDemoMode = True Then
                    btnAddClient.Enabled = False
                End If
                pnlCpyMenu.BringToFront()

                Me.Text = "Confetti and Cake Professional - Main Menu"

            End If
        End If
    End Sub

    Private Sub btnNextPassword_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNextPassword.Click
        ' Date Created: 25 May 2008.  Date last updated: 22 February 2009.
        ' Allow users in and offer selection of databases, checking for Password first.
        ''''''''''''''''''
        ' Standard stuff - in every Main Menu
        If txtPassword.Text = gsPassword Then
            'Check whether there is a database for a client or if first startup, ask to create first  database.
            'Pull up the Select Client screen, which has the option to add one.
            Dim sConn As String
            Dim sSQL As String

            sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
            gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            sSQL = "Select * from ClientDBs"
            Dim dbCommand As New OleDb.OleDbDataAdapter(sSQL, sConn)
            Dim dTable As New DataTable
            dbCommand.Fill(dTable)

            'Widened access, showing Select DB screen
            pnlSelectDB.Visible = True
            pnlSelectDB.BringToFront()
            If gbDemoMode = True Then
                btnAddClient.Enabled = False
            End If
            pnlPassword.Visible = False


            FillGrid()


        Else
            MessageBox.Show("The entered password is incorrect", "Confetti And Cake", MessageBoxButtons.OK, MessageBoxIcon.Question)
            txtPassword.Focus()
        End If

    End Sub

    Public Sub FillGrid()
        ' Filter is too slow to work -so have to use SQL instead
        ' Date Created: 24 February 2009.  Date last updated: 24 February 2009.
        ' if an extra column is added, update the column list here

        gsBride = ""
        gsGroom = ""
        gsWeddingDate = ""
        glDaysLeft = ""
        lblBrideGroom.Text = gsYourName
        If gsCtrlDBFile = "" Then
            Exit Sub
        End If

        Dim sConn As String
        Dim sSQL As String

        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
           gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        'Set the SQL statement to filter records
        sSQL = "SELECT * FROM(ClientDBs) WHERE DBCreated = 'Y' ORDER BY WedDat;"
        If optAll.Checked Then
            sSQL = "SELECT * FROM(ClientDBs)  WHERE DBCreated = 'Y' ORDER BY WedDat;"
        ElseIf optActive.Checked Then
            sSQL = "SELECT * FROM(ClientDBs) WHERE Active = 'Y' AND DBCreated = 'Y' ORDER BY WedDat;"
        ElseIf optInactive.Checked Then
            sSQL = "SELECT * FROM(ClientDBs) WHERE Active <> 'Y' AND DBCreated = 'Y' ORDER BY WedDat;"

        End If

        'Create a Data Adapter to Retrieve Data:
        Dim dbCommand As New OleDb.OleDbDataAdapter(sSQL, sConn)

        'Declare a DataTable
        Dim dTable As New DataTable

        'Populate/Synchronise DataTable with DataAdapter
        'Using the Fill method provided by the DataAdapter:
        dbCommand.Fill(dTable)

        DataGridView1.DataSource = dTable

        DataGridView1.Font = New System.Drawing.Font("Arial", 10)

        DataGridView1.Columns.Item(0).Visible = False
        DataGridView1.Columns.Item(1).Visible = False

        DataGridView1.Columns.Item(3).Visible = False
        DataGridView1.Columns.Item(4).Visible = False

        DataGridView1.Columns.Item(6).Visible = False

        DataGridView1.Columns.Item(7).Visible = False
        DataGridView1.Columns.Item(8).Visible = False
        DataGridView1.Columns.Item(9).Visible = False
        DataGridView1.Columns.Item(10).Visible = False
        DataGridView1.Columns.Item(11).Visible = False
        DataGridView1.Columns.Item(12).Visible = False
        DataGridView1.Columns.Item(13).Visible = False
        DataGridView1.Columns.Item(14).Visible = False
        DataGridView1.Columns.Item(15).Visible = False
        DataGridView1.Columns.Item(16).Visible = False
        DataGridView1.Columns.Item(17).Visible = False
        DataGridView1.Columns.Item(18).Visible = False
        DataGridView1.Columns.Item(19).Visible = False
        DataGridView1.Columns.Item(20).Visible = False
        DataGridView1.Columns.Item(21).Visible = False
        DataGridView1.Columns.Item(22).Visible = False
        DataGridView1.Columns.Item(23).Visible = False

        DataGridView1.Columns.Item(0).HeaderText = "dbid"
        DataGridView1.Columns.Item(1).HeaderText = "dbname"
        DataGridView1.Columns.Item(2).HeaderText = "Client"
        DataGridView1.Columns.Item(3).HeaderText = "Bride"
        DataGridView1.Columns.Item(4).HeaderText = "Groom"
        DataGridView1.Columns.Item(5).HeaderText = "Wedding Date"
        DataGridView1.Columns.Item(6).HeaderText = "Address"

        DataGridView1.Columns(2).Width = 420
        DataGridView1.Columns(5).Width = 200

        DataGridView1.Columns(2).ReadOnly = True
        DataGridView1.Columns(5).ReadOnly = True
        DataGridView1.ReadOnly = True

    End Sub

    Public Sub FillBackupGrid()
        ' Date Created: 2 March 2009.  Date last updated: 2 March 2009.
        ' if an extra column is added, update the column list here
        Dim bCheckBoxColumn As System.Windows.Forms.DataGridViewCheckBoxColumn
        gsBride = ""
        gsGroom = ""
        gsWeddingDate = ""
        glDaysLeft = ""
        lblBrideGroom.Text = gsYourName

        grdBackup.Columns.Clear()

        Dim sConn As String
        Dim sSQL As String

        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
           gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        'Set the SQL statement to filter records
        sSQL = "SELECT * FROM(ClientDBs) WHERE DBCreated = 'Y' ORDER BY WedDat;"

        'Create a Data Adapter to Retrieve Data:
        Dim dbCommand As New OleDb.OleDbDataAdapter(sSQL, sConn)

        'Declare a DataTable
        Dim dTable As New DataTable

        'Populate/Synchronise DataTable with DataAdapter
        'Using the Fill method provided by the DataAdapter:
        dbCommand.Fill(dTable)

        grdBackup.DataSource = dTable

        grdBackup.Font = New System.Drawing.Font("Arial", 10)

        grdBackup.Columns.Item(0).Visible = False
        grdBackup.Columns.Item(1).Visible = False

        grdBackup.Columns.Item(3).Visible = False
        grdBackup.Columns.Item(4).Visible = False

        grdBackup.Columns.Item(6).Visible = False

        grdBackup.Columns.Item(7).Visible = False
        grdBackup.Columns.Item(8).Visible = False
        grdBackup.Columns.Item(9).Visible = False
        grdBackup.Columns.Item(10).Visible = False
        grdBackup.Columns.Item(11).Visible = False
        grdBackup.Columns.Item(12).Visible = False
        grdBackup.Columns.Item(13).Visible = False
        grdBackup.Columns.Item(14).Visible = False
        grdBackup.Columns.Item(15).Visible = False
        grdBackup.Columns.Item(16).Visible = False
        grdBackup.Columns.Item(17).Visible = False
        grdBackup.Columns.Item(18).Visible = False
        grdBackup.Columns.Item(19).Visible = False
        grdBackup.Columns.Item(20).Visible = False
        grdBackup.Columns.Item(21).Visible = False
        grdBackup.Columns.Item(22).Visible = False
        grdBackup.Columns.Item(23).Visible = False

        grdBackup.Columns.Item(0).HeaderText = "dbid"
        grdBackup.Columns.Item(1).HeaderText = "dbname"
        grdBackup.Columns.Item(2).HeaderText = "Client"
        grdBackup.Columns.Item(3).HeaderText = "Bride"
        grdBackup.Columns.Item(4).HeaderText = "Groom"
        grdBackup.Columns.Item(5).HeaderText = "Wedding Date"
        grdBackup.Columns.Item(6).HeaderText = "Address"

        grdBackup.Columns(2).Width = 420
        grdBackup.Columns(5).Width = 200

        grdBackup.Columns(2).ReadOnly = True
        grdBackup.Columns(5).ReadOnly = True
        ' add the check box column
        bCheckBoxColumn = New System.Windows.Forms.DataGridViewCheckBoxColumn
        bCheckBoxColumn.HeaderText = "Backup"
        bCheckBoxColumn.Width = 20
        grdBackup.Columns.Add(bCheckBoxColumn)


        Dim licount As Integer
        For Each li As DataGridViewRow In grdBackup.Rows
            grdBackup.Rows(licount).Cells(24).Value = True
            licount += 1
        Next

        grdBackup.Columns(24).ReadOnly = True

    End Sub


    Private Sub optActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optActive.CheckedChanged
        FillGrid()
    End Sub

    Private Sub optAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged
        FillGrid()
    End Sub

    Private Sub optInactive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optInactive.CheckedChanged
        FillGrid()

    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        gsReportType = "Client"
        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("There are no Client Databases.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
        Else

            'Open database
            Dim lDBID As Long
            lDBID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(0).Value)
            glDBID = lDBID
            Dim sDBFile As String
            sDBFile = DataGridView1.CurrentRow.Cells(1).Value
            gsDBFile = gsAppPath & "\" & sDBFile

            '**** WITH ALL CLIENT DBS OPENED, ENSURE YourDetails is updated with Control DB version ****

            Dim sConn As String
            Dim sSQL As String
            UpdateYourDetailsInClientDB()
            ' check for Details table in the client DB, and if blank, then open the Details input panel
            sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            sSQL = "Select * from Details"
            Dim dbCommand As New OleDb.OleDbDataAdapter(sSQL, sConn)
            Dim dTable As New DataTable
            dbCommand.Fill(dTable)

            ' There are no details in the database - so open details to enter them
            If dTable.Rows.Count = 0 Then

                lblBrideGroom.Text = gsYourName
                Me.Text = "Confetti and Cake Professional - Wedding Details"
                pnlCongrats.Visible = True
                pnlCongrats.BringToFront()
                pnlMain.Visible = False
                pnlSelectDB.Visible = False
                pnlActivation.Visible = False
                Exit Sub
            End If

            Me.Text = "Confetti and Cake Professional - Main Menu"

            Dim dRow As DataRow
            dRow = dTable.Rows(0)
            gsBride = dRow("Bride")
            gsGroom = dRow("Groom")

            lblBrideGroom.Text = gsYourName & vbCrLf & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
            lblSupNam.Text = gsBride & " and " & gsGroom
            lblSupNam2.Text = gsBride & " and " & gsGroom


            'CliNotes Field
            txtNotes.Text = dRow("CliNotes")

            If dRow("WedDat").ToString = "" Then
                lblDays.Text = "Date not set"
                lblDaysToGo.Visible = False
                gsWeddingDate = ""
                glDaysLeft = -1
                pnlMain.Visible = True
                pnlMain.BringToFront()
                pnlSelectDB.Visible = False

            ElseIf dRow("WedDat") = "01/01/1980" Then
                gsWeddingDate = ""
                glDaysLeft = -1
                lblDays.Text = "Date not set"
                lblDaysToGo.Visible = False

                pnlMain.Visible = True
                pnlMain.BringToFront()
                pnlActivation.Visible = False
                pnlCongrats.Visible = False
                pnlSelectDB.Visible = False

            Else

                Dim iDif As Integer
                Dim tsDif As TimeSpan
                Dim dtToday As Date
                dtToday = Today

                tsDif = dRow("WedDat").subtract(Today)
                iDif = tsDif.Days

                'Find difference between today and wedding day
                lblDays.Text = iDif
                lblDaysToGo.Visible = True
                pnlMain.Visible = True
                pnlMain.BringToFront()
                pnlActivation.Visible = False
                pnlCongrats.Visible = False
                pnlSelectDB.Visible = False

                gsWeddingDate = dRow("WedDat")
                glDaysLeft = iDif

            End If


            glSupID = 0
            glCatID = 0
            gbReturnToMenu = True

            'Checking for Reminders when database is opened. 
            'Only show for Start = Yes, and for all levels - because if
            'Important reminders are not flagged start, then they
            'should not be set up in the first place
            'New code added Sun 02 Oct 2016
            Dim dueDate As String = Today

            sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            sSQL = "SELECT * FROM Remind WHERE Dat <= " & Today & " AND Start='Y';"
            sSQL = "SELECT Remind.*  FROM(Remind) WHERE (((Remind.Start)='Y') AND ((Remind.Dat)<=?));"
            dbCommand = New OleDb.OleDbDataAdapter(sSQL, sConn)
            dbCommand.SelectCommand.Parameters.AddWithValue("@Dat", CDate(dueDate))
            dTable = New DataTable
            dbCommand.Fill(dTable)

            'Only if records exist should the form be opened
            If dTable.Rows.Count <> 0 Then
                For Each dr As DataRow In dTable.Rows
                    Dim frmDD As New frmDingDong
                    glReminderID = dr("ID")
                    gsReminderTxt = dr("Txt")
                    gsReminderDueDate = dr("Dat")
                    frmDD.ShowDialog()
                Next
                gbRemindersDone = True 'So it runs only once. IT IS SET TO FALSE ELSEWHERE FOR NEXT CLIENT DB OPEN
            End If

            gbRemindersDone = True 'So it runs only once. IT IS SET TO FALSE ELSEWHERE FOR NEXT CLIENT DB OPEN

        End If
    End Sub


    Public Sub UpdateYourDetailsInClientDB()
        ' Date Created: 20 Feb 2009.  Date last updated: 20 Feb 2009.
        ' Delete and then add details of your details to the client database, every time it is opened
        Dim cmd As New OleDb.OleDbCommand
        ' ****** Update Details of yourself, in this file ********* ''
        Dim dbConnect As Object
        dbConnect = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                        gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim sSQL As String

        'Delete the record already there
        sSQL = "DELETE * FROM YourDetails"
        Dim dbCommand As New OleDb.OleDbCommand(sSQL, dbConnect)
        dbConnect.Open()
        cmd = New OleDb.OleDbCommand(sSQL, dbConnect)
        cmd.ExecuteNonQuery()
        dbConnect.Close()

        ' Insert the latest details of yourself in the Client database
        sSQL = "INSERT INTO YourDetails (YourName, YourTel, YourMob, YourEmail, YourWeb, YourPwd) VALUES (?, ?, ?, ?, ?, ?)"
        dbCommand = New OleDb.OleDbCommand(sSQL, dbConnect)
        dbConnect.Open()
        cmd = New OleDb.OleDbCommand(sSQL, dbConnect)
        cmd.Parameters.AddWithValue("@YourName", If(gsYourName, ""))
        cmd.Parameters.AddWithValue("@YourTel", If(gsYourTel, ""))
        cmd.Parameters.AddWithValue("@YourMob", If(gsYourMob, ""))
        cmd.Parameters.AddWithValue("@YourEmail", If(gsYourEmail, ""))
        cmd.Parameters.AddWithValue("@YourWeb", If(gsYourWeb, ""))
        cmd.Parameters.AddWithValue("@YourPwd", If(gsPassword, ""))
        cmd.ExecuteNonQuery()
        dbConnect.Close()

    End Sub

    Private Sub lblYouDet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    Private Sub btnAddClient_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddClient.Click
        ' Date Created: 25 May 2008.  Date last updated: 28 February 2009.
        Me.Text = "Confetti and Cake Professional - Client Details"
        pnlCongrats.Visible = True
        pnlCongrats.BringToFront()
        pnlSelectDB.Visible = False
        gbAddClient = True
    End Sub

    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        ' Date Created: 25 May 2008.  Date last updated: 11 March 2009.
        ' Return to Client Selection
        Me.Text = "Confetti and Cake Professional - Main Menu"
        pnlMain.Visible = True
        pnlMain.BringToFront()
        pnlClientNotes.Visible = False
    End Sub

    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        ' Date Created: 14 August 2008.  Date last updated: 11 March 2009.
        ' Save notes to DB
        Dim cmd As New OleDb.OleDbCommand
        Dim dbConnect As Object
        dbConnect = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                    gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim sSQL As String
        sSQL = "Update Details SET CliNotes = ?"

        Dim dbCommand As New OleDb.OleDbCommand(sSQL, dbConnect)
        dbConnect.Open()
        cmd = New OleDb.OleDbCommand(sSQL, dbConnect)
        cmd.Parameters.AddWithValue("@CliNotes", txtNotes.Text)
        cmd.ExecuteNonQuery()
        dbConnect.Close()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub

    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        ' Date Created: 24 August 2008.  Last updated 14 April 2012.
        ' Show the Client Notes Menu Panel
        pnlClientNotes.Visible = True
        pnlClientNotes.BringToFront()
        pnlMain.Visible = False

    End Sub

    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        ' Date Created: 27 March 2012. Last updated: 27 March 2012.
        ' Code gets records, populates and shows the grid view

        ' Clear the DataGridView Columns and Rows
        grdDocs.Columns.Clear()

        Dim sConn As String
        Dim sSQL As String
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "Select * from ClientFiles"
        Dim dbCommand As New OleDb.OleDbDataAdapter(sSQL, sConn)
        Dim dt As New DataTable
        dbCommand.Fill(dt)

        ' If records exist in the table then show them in the grid, else hide the grid
        If dt.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            grdDocs.Columns.Item(0).Visible = False
            grdDocs.Columns.Item(1).HeaderText = "File name"
            grdDocs.Columns.Item(2).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlMain.Visible = False

        ' Clear the values in the Document Path and Description textboxes
        txtFilePath.Text = ""
        txtDocDes.Text = ""


    End Sub

    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        ' Date Created: 27 March 2012. Last updated: 27 March 2012.
        Me.Text = "Confetti and Cake Professional - Main Menu"
        pnlMain.Visible = True
        pnlMain.BringToFront()
        pnlAttach.Visible = False
    End Sub

    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        ' Date Created: 27 March 2012. Last updated: 27 March 2012.

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
        Else
            'Check if file exists, not link
            If System.IO.File.Exists(txtFilePath.Text) Then
                If txtDocDes.Text = "" Then
                    MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Else

                    Dim cmd As New OleDb.OleDbCommand
                    Dim dbConnect As Object
                    dbConnect = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                                                          gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
                    Dim sSQL As String

                    'Delete this record if it is already there
                    sSQL = "DELETE * FROM ClientFiles WHERE FilePath = ?"

                    Dim dbCommand As New OleDb.OleDbCommand(sSQL, dbConnect)
                    dbConnect.Open()
                    cmd = New OleDb.OleDbCommand(sSQL, dbConnect)
                    cmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
                    cmd.ExecuteNonQuery()
                    dbConnect.Close()

                    ' Insert the record
                    sSQL = "INSERT INTO ClientFiles (FilePath, DocDes) VALUES (?, ?)"

                    dbCommand = New OleDb.OleDbCommand(sSQL, dbConnect)
                    dbConnect.Open()
                    cmd = New OleDb.OleDbCommand(sSQL, dbConnect)
                    cmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
                    cmd.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
                    cmd.ExecuteNonQuery()
                    dbConnect.Close()


                    MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

                    'Refreshing Grid
                    ' Clear the DataGridView Columns and Rows
                    grdDocs.Columns.Clear()

                    Dim sConn As String
                    Dim sSQLFiles As String

                    sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" &
                            gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

                    sSQLFiles = "Select * from ClientFiles"
                    Dim dbAdapter As New OleDb.OleDbDataAdapter(sSQLFiles, sConn)
                    Dim dt As New DataTable
                    dbAdapter.Fill(dt)

                    ' If records exist in the table then show them in the grid, else hide the grid
                    If dt.Rows.Count <> 0 Then
                        grdDocs.Visible = True
                        grdDocs.DataSource = dt
                        grdDocs.Columns.Item(0).Visible = False
                        grdDocs.Columns.Item(1).HeaderText = "File name"
                        grdDocs.Columns.Item(2).HeaderText = "Description"
                        grdDocs.Font = New System.Drawing.Font("Arial", 10)
                    Else
                        grdDocs.Visible = False
                    End If
                End If
            Else
                'Doesnt exist. Perhaps it is a drive which is not connected, or user entered a path back in
                MessageBox.Show("The selected file to attach does not exist." & vbNewLine & _
                                "Please select a valid file", "Confetti and Cake Professional", _
                                MessageBoxButtons.OK, MessageBoxIcon.Warning)

            End If
        End If

    End Sub
End Class
