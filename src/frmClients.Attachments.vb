' Manages a client's attached files, deletion and export. It also has shortcuts for email,
' website, map search and clipboard copy, and switches between the form's panels. Each action is
' keyed on the DBID held in column 8 of the current DataGridView1 row and opens its own Jet
' connection to the database at gsCtrlDBFile. Adding or removing an attachment rewrites
' ClientFiles rows for that DBID and then refills grdDocs. grdDocs_CellClick loads the chosen file
' into the path and description boxes, and the save, delete and view buttons then act on those
' boxes.
Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.IO
Imports Microsoft.VisualBasic.FileIO
Partial Public Class frmClients
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Deletes the selected client's ClientDBs record after one or two confirmations. A second
    ''' confirmation is asked only when the client has its own database file, and that file is
    ''' removed first.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        ' An empty grid has no CurrentRow, so every later read of Cells(8) depends on this check.
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Clients.  Please add a Client first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim lDBID As Long
        ' Column 8 of the client grid holds the DBID, the key used in every ClientDBs and
        ' ClientFiles query in this file; zero is treated as no client selected.
        If DataGridView1.CurrentRow.Cells(8).Value <> 0 Then
            lDBID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(8).Value)
        Else
            MessageBox.Show("Please select the Client you wish to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        lDBID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(8).Value)

        'Ask if they really want to go on
        If MessageBox.Show("Are you sure you wish to delete the Client?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim sSQL As String
        Dim o_Adapt As OleDbDataAdapter
        Dim dbConn As Object
        Dim strConn As String
        Dim dt1 As DataTable
        Dim dr1 As DataRow
        Dim strCmd As String
        Dim orders_Command As OleDbCommand
        Dim o_Cmd As OleDbCommand

        strConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' With DBID 42 this reads "Select * from ClientDBs WHERE DBID = 42", which should return
        ' the single record for that client.
        sSQL = "Select * from ClientDBs" & _
                   " WHERE DBID = " & lDBID

        o_Adapt = New OleDbDataAdapter(sSQL, strConn)
        dt1 = New DataTable
        o_Adapt.Fill(dt1)
        ' Rows(0) takes the first matching record; the grid's DBID is expected to exist in
        ' ClientDBs.
        dr1 = dt1.Rows(0)

        ' Only the exact value "Y" marks a created client database; any other value skips the file
        ' deletion and its extra prompt.
        If dr1.Item("DBCreated") = "Y" Then
            If MessageBox.Show("Client database exists, this will also be deleted." & Chr(13) & Chr(10) & "Are you sure you wish to delete the client?  This cannot be undone", "Confetti and Cake Professional", _
                    MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If
            ' The client's database file is deleted before its ClientDBs record. With
            ' UIOption.AllDialogs the shell shows its own confirmation, and cancelling it throws
            ' OperationCanceledException, so the record is then left in place.
            ' (Mono's My.Computer.FileSystem.DeleteFile with these options deletes a folder instead.)
            Try
                FileIO.FileSystem.DeleteFile(gsAppPath & "\" & dr1.Item("DBName"), UIOption.AllDialogs, RecycleOption.SendToRecycleBin)
            Catch ex As OperationCanceledException
                Exit Sub
            End Try

        End If

        o_Cmd = New OleDbCommand
        dbConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Jet accepts the asterisk in DELETE; this removes every ClientDBs row with the DBID, and
        ' ClientFiles rows are not touched here.
        strCmd = "DELETE * FROM ClientDBs WHERE DBID = " & lDBID
        orders_Command = New OleDbCommand(strCmd, dbConn)
        dbConn.Open()
        o_Cmd = New OleDbCommand(strCmd, dbConn)
        o_Cmd.ExecuteNonQuery()
        dbConn.Close()

        ' The grid is refilled so the deleted client no longer shows and CurrentRow moves to a
        ' remaining row.
        DisplayData()

    End Sub


    ''' <summary>
    ''' Saves the timesheet through SaveTimesheetData, then opens a preview of the client timesheet
    ''' report filtered to the selected client.
    ''' </summary>
    Private Sub btnPrintTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintTimesheet.Click
        SaveTimesheetData()  'Save Details

        Dim lDBID As Long
        lDBID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)

        ' gsReportFile and gsFormula are shared values that must be set before frmPreview is
        ' created and shown. For DBID 42 the selection formula becomes "{ClientDBs.DBID} = 42".
        gsReportFile = "clitime.rpt"
        gsFormula = "{ClientDBs.DBID} = " & lDBID

        ' A new preview instance is created each time, so several previews can be open at once.
        Dim frmPreview As New frmPreview  'open new forms
        frmPreview.Show()

    End Sub

    ''' <summary>
    ''' Switches to the export panel, hiding the other panels, as long as at least one client
    ''' exists.
    ''' </summary>
    Private Sub btnExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExp.Click
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Clients.  Please add a Client first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'This button shows the panel to export the database
        pnlExport.Visible = True
        pnlExport.BringToFront()
        pnlClients.Visible = False
        pnlSupMnt.Visible = False
        pnlAttach.Visible = False
        pnlTimesheet.Visible = False
        pnlClientReports.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the attachments panel for the selected client, listing its ClientFiles rows in grdDocs
    ''' and clearing the entry boxes.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Clients.  Please add a Client first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim lDBID As Long
        Dim sSQL As String
        Dim o_Adapt As OleDbDataAdapter
        Dim dbConn As String
        Dim dt1 As DataTable
        ' Zero in the DBID column means no client is selected, so the panel is not opened.
        If DataGridView1.CurrentRow.Cells(8).Value <> 0 Then
            lDBID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)
        Else
            MessageBox.Show("Please select the Client first", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        lDBID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)

        ' Shows the client's name from column 0 on the attachments panel.
        lblSupNam2.Text = DataGridView1.CurrentRow.Cells(0).Value

        ' Clearing the columns first lets the new DataTable generate its own columns when bound.
        grdDocs.Columns.Clear()

        dbConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "Select * from ClientFiles" & _
        " WHERE DBID = " & lDBID

        o_Adapt = New OleDbDataAdapter(sSQL, dbConn)
        dt1 = New DataTable
        o_Adapt.Fill(dt1)
        ' With no attachments the grid is hidden rather than shown empty.
        If Not dt1.Rows.Count = 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt1

            ' Relies on ClientFiles column order: the first column is hidden, the second holds the
            ' file path and the third the description. grdDocs_CellClick reads the same positions.
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False
        End If

        ' Only one panel is meant to be visible at a time, so every other panel is hidden here.
        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlClients.Visible = False
        pnlSupMnt.Visible = False
        pnlExport.Visible = False
        pnlTimesheet.Visible = False
        pnlClientReports.Visible = False

        ' The boxes are blanked so a save or delete does not act on a file left over from another
        ' client.
        txtFilePath.Text = ""
        txtDocDes.Text = ""  'Set description to blank.

    End Sub

    ''' <summary>
    ''' Opens the default mail program addressed to the email in column 3. An empty address does
    ''' nothing and shows no message.
    ''' </summary>
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        If DataGridView1.CurrentRow.Cells(3).Value <> "" Then
            Process.Start("mailto:" & DataGridView1.CurrentRow.Cells(3).Value)
        End If

    End Sub

    ''' <summary>
    ''' Hands the website in column 10 to the shell, which opens it with the registered handler. An
    ''' empty value does nothing.
    ''' </summary>
    Private Sub btnWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebsite.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        If DataGridView1.CurrentRow.Cells(10).Value <> "" Then
            Process.Start(DataGridView1.CurrentRow.Cells(10).Value)
        End If

    End Sub

    ''' <summary>
    ''' Copies the client's name, address and postcode to the clipboard, one per line, skipping an
    ''' empty address or postcode.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        Dim sCopyText As String = ""

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Clients.  Please add a Client first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim lDBID As Long
        Dim sSQL As String
        Dim o_Adapt As OleDbDataAdapter
        Dim dbConn As String
        Dim dt1 As DataTable
        Dim dr1 As DataRow

        lDBID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)
        ' The selected DBID is also kept in the form field miDBID.
        miDBID = lDBID
        dbConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "Select * from ClientDBs" & _
        " WHERE DBID = " & lDBID

        o_Adapt = New OleDbDataAdapter(sSQL, dbConn)
        dt1 = New DataTable
        o_Adapt.Fill(dt1)
        dr1 = dt1.Rows(0)

        ' Built up with CR LF separators. A client "Smith" with an empty address and postcode "X1"
        ' gives "Smith", CR LF, "X1".
        sCopyText = dr1.Item("DBDesc")
        If dr1.Item("Address") <> "" Then
            sCopyText = sCopyText & Chr(13) & Chr(10) & dr1.Item("Address")
        End If
        If dr1.Item("CliPcd") <> "" Then
            sCopyText = sCopyText & Chr(13) & Chr(10) & dr1.Item("CliPcd")
        End If

        ' SetText replaces whatever was on the clipboard.
        My.Computer.Clipboard.SetText(sCopyText)

    End Sub

    ''' <summary>
    ''' Opens a web search for the postcode in column 11, or warns when the postcode is empty.
    ''' </summary>
    Private Sub btnGoogleMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoogleMap.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        If DataGridView1.CurrentRow.Cells(11).Value <> "" Then
            ' EscapeDataString makes the postcode safe inside the query string; "AB1 2CD" becomes
            ' "AB1%202CD".
            Process.Start("http://www.google.com/search?num=100&hl=en&safe=off&q=" & Uri.EscapeDataString(DataGridView1.CurrentRow.Cells(11).Value.ToString) & "&btnG=Search&meta=")
        Else
            MessageBox.Show("The Client needs a postcode to look up on Google Maps.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Returns to the main menu. Dispose closes this form, so unsaved panel state is lost.
    ''' </summary>
    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        'Let's show the menu
        frmMainMenu.Show()
        ' The menu takes this form's position and size so it appears in the same place.
        frmMainMenu.Top = Top
        frmMainMenu.Left = Left
        frmMainMenu.Width = Width
        frmMainMenu.Height = Height

        'Let's close current form
        Dispose()

    End Sub

    ''' <summary>
    ''' Returns to the client list panel and refreshes it. Unlike btnBack5, it leaves pnlExport as
    ''' it is.
    ''' </summary>
    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        ' An empty mMode leaves the form in no add or edit mode.
        mMode = ""
        pnlClients.Visible = True
        pnlClients.BringToFront()
        pnlSupMnt.Visible = False
        pnlTimesheet.Visible = False
        pnlClientReports.Visible = False
        pnlAttach.Visible = False
        DisplayData()

    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        'Show open file dialog
        ' The path is taken only when a file is chosen. If the dialog is cancelled, the box is
        ' left as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Stores the file in the path box as an attachment of the selected client, after checking that
    ''' a path is given, the file exists and a description is entered.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Checks whether the file actually exists
        If Not File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & Chr(13) & Chr(10) & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The description is required because it is the text shown beside the path in grdDocs.
        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim strDRcmd As String
        Dim strcmd As String
        Dim o_Cmd As OleDbCommand

        Dim dbConn As Object
        Dim strconn As String

        'first, let's delete the record
        o_Cmd = New OleDbCommand
        dbConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' The existing row for the same DBID and path is deleted before inserting. Saving a file
        ' that is already attached therefore replaces its description instead of adding a
        ' duplicate row.
        strDRcmd = "DELETE * FROM ClientFiles WHERE DBID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value) & " AND FilePath = ?"
        Dim orders_Command As New OleDbCommand(strDRcmd, dbConn)
        dbConn.Open()
        o_Cmd = New OleDbCommand(strDRcmd, dbConn)
        ' OleDb binds "?" placeholders by position, in the order parameters are added. The "@"
        ' names are only labels.
        o_Cmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        o_Cmd.ExecuteNonQuery()
        dbConn.Close()

        'Now add the details:
        strcmd = "INSERT INTO ClientFiles (DBID, FilePath, DocDes)" & _
           " VALUES (" & Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value) & _
           ",?" & _
           ",?)"

        ' The DBID is placed in the SQL text while the path and description are bound as
        ' parameters. Their Add order below must match the two "?" marks, path first.
        Dim InsertData_Command As New OleDbCommand(strcmd, dbConn)

        dbConn.Open()
        o_Cmd = New OleDbCommand(strcmd, dbConn)
        o_Cmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        o_Cmd.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        o_Cmd.ExecuteNonQuery()
        dbConn.Close()

        ' The confirmation appears before the grid is refilled below.
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)


        'Now Display the data again:
        Dim sSQL As String
        Dim o_Adapt As OleDbDataAdapter
        Dim dt1 As DataTable

        ' The refill below repeats the one in btnAttFil_Click so the new or changed row shows at
        ' once.
        grdDocs.Columns.Clear()

        strconn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "Select * from ClientFiles" & _
        " WHERE DBID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)

        o_Adapt = New OleDbDataAdapter(sSQL, strconn)
        dt1 = New DataTable
        o_Adapt.Fill(dt1)
        If Not dt1.Rows.Count = 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt1

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Removes the attachment whose path is in the path box for the selected client, refreshes the
    ''' list and clears the boxes. Only the ClientFiles row is deleted; the file on disk stays.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim strDRcmd As String
        Dim strcmd As String
        Dim o_Cmd As OleDbCommand

        Dim dbConn As Object
        Dim strconn As String

        'Let's delete the record
        o_Cmd = New OleDbCommand
        dbConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' The match is on exact path text. A path typed with different spelling or case than the
        ' stored one may not match, and then nothing is deleted.
        strDRcmd = "DELETE * FROM ClientFiles WHERE DBID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value) & " AND FilePath = ?"
        Dim orders_Command As New OleDbCommand(strDRcmd, dbConn)

        dbConn.Open()
        o_Cmd = New OleDbCommand(strDRcmd, dbConn)
        o_Cmd.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        o_Cmd.ExecuteNonQuery()
        dbConn.Close()

        'Now Display the data again:
        Dim sSQL As String
        Dim o_Adapt As OleDbDataAdapter
        Dim dt1 As DataTable

        ' After the delete the grid is rebuilt; if it was the last attachment the grid is hidden.
        grdDocs.Columns.Clear()

        strconn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "Select * from ClientFiles" & _
        " WHERE DBID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)

        o_Adapt = New OleDbDataAdapter(sSQL, strconn)
        dt1 = New DataTable
        o_Adapt.Fill(dt1)
        If Not dt1.Rows.Count = 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt1

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False
        End If

        ' The boxes are cleared so a second click cannot target the file just removed.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the clicked row's path and description into the boxes. This is how a stored
    ''' attachment is chosen for viewing, deleting or re-saving.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(1).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(2).Value

    End Sub

    ''' <summary>
    ''' Opens the attached file with the program registered for its type, after checking that the
    ''' path is set and the file still exists.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Checks whether the file actually exists
        If Not File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & Chr(13) & Chr(10) & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Let's open the file after checking there is a selected file and it exists
        Process.Start(txtFilePath.Text)

    End Sub

    ''' <summary>
    ''' Same as btnBack4, but also hides the export panel, so it works from the export screen.
    ''' </summary>
    Private Sub btnBack5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack5.Click
        mMode = ""
        pnlClients.Visible = True
        pnlClients.BringToFront()
        pnlSupMnt.Visible = False
        pnlTimesheet.Visible = False
        pnlClientReports.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False
        DisplayData()

    End Sub

    ''' <summary>
    ''' Returns to the main menu in this form's position and size, then disposes this form.
    ''' </summary>
    Private Sub btnMainMenu6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu6.Click
        'Let's show the menu
        frmMainMenu.Show()
        frmMainMenu.Top = Top
        frmMainMenu.Left = Left
        frmMainMenu.Width = Width
        frmMainMenu.Height = Height

        'Let's close current form
        Dispose()

    End Sub

    ''' <summary>
    ''' Writes all clients to a CSV or text file chosen by the user. Either every field or only
    ''' name, address and postcode are written, depending on radExpAll and radExpNam.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click
        Dim sSQL As String
        Dim o_Adapt As OleDbDataAdapter
        Dim dt1 As DataTable
        Dim dr1 As DataRow
        Dim strconn As String
        Dim sToWrite As String


        strconn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' Reads every client with no filter; rows are written in the order the provider returns
        ' them.
        sSQL = "Select * from ClientDBs"

        o_Adapt = New OleDbDataAdapter(sSQL, strconn)
        dt1 = New DataTable
        o_Adapt.Fill(dt1)
        ' Checking for clients before the save dialog avoids asking for a file that would only get
        ' a header.
        If dt1.Rows.Count = 0 Then
            MessageBox.Show("There are no Clients.  Please add a Client first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Let's first ask where this file is going to be created
        SaveFileDialog1.Filter = "CSV Files|*.csv|Text Files|*.txt"
        ' A cancelled dialog clears FileName, so the check below stops the export whether the user
        ' cancels or leaves the name blank.
        If SaveFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            SaveFileDialog1.FileName = ""
        End If

        If SaveFileDialog1.FileName = "" Then
            MessageBox.Show("Please select a file.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Checks whether the file actually exists, if it does, deletes it.
        If File.Exists(SaveFileDialog1.FileName) Then
            ' WriteAllText below is called with append set to True, so an existing file is removed
            ' first; otherwise its old contents would stay above the new rows.
            Kill(SaveFileDialog1.FileName)
        End If

        If radExpAll.Checked = True Then
            ' The header names are in the same order as the fields written in each row below, 18
            ' columns in all.
            sToWrite = "Name, Bride, Groom, Address, Postcode, Telephone, Fax, Email, Website, Mobile, Tel2, WeddingDate, Active, Campaign, Status, ContractSent, ContractSigned, DBCreated" & Chr(13) & Chr(10)

            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, sToWrite, True)

            For Each dr1 In dt1.Rows
                ' Every field except Address goes through CsvField. Address is always wrapped in
                ' quotes with inner quotes doubled, so 12 "Rose" Lane is written as "12 ""Rose""
                ' Lane" and its commas or line breaks stay in one field.
                sToWrite = CsvField(dr1.Item("DBDesc").ToString) & "," & _
                CsvField(dr1.Item("Bride").ToString) & "," & _
                CsvField(dr1.Item("Groom").ToString) & "," & _
                """" & dr1.Item("Address").ToString.Replace("""", """""") & """," & _
                CsvField(dr1.Item("CliPcd").ToString) & "," & _
                CsvField(dr1.Item("Tel").ToString) & "," & _
                CsvField(dr1.Item("CliFax").ToString) & "," & _
                CsvField(dr1.Item("Email").ToString) & "," & _
                CsvField(dr1.Item("CliWeb").ToString) & "," & _
                CsvField(dr1.Item("Mob").ToString) & "," & _
                CsvField(dr1.Item("Tel2").ToString) & "," & _
                CsvField(dr1.Item("WedDat").ToString) & "," & _
                CsvField(dr1.Item("Active").ToString) & "," & _
                CsvField(dr1.Item("CamCod").ToString) & "," & _
                CsvField(dr1.Item("CliSta").ToString) & "," & _
                CsvField(dr1.Item("ConSenDat").ToString) & "," & _
                CsvField(dr1.Item("ConSigDat").ToString) & "," & _
                CsvField(dr1.Item("DBCreated").ToString) & Chr(13) & Chr(10)

                ' Each row is appended with its own WriteAllText call, which opens and closes the
                ' file once per client.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, sToWrite, True)

            Next
        ElseIf radExpNam.Checked = True Then
            ' The short layout has three columns, matching the three fields written per row.
            sToWrite = "Name, Address, Postcode" & Chr(13) & Chr(10)

            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, sToWrite, True)

            For Each dr1 In dt1.Rows
                sToWrite = CsvField(dr1.Item("DBDesc").ToString) & "," & _
                """" & dr1.Item("Address").ToString.Replace("""", """""") & """," & _
                CsvField(dr1.Item("CliPcd").ToString) & Chr(13) & Chr(10)

                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, sToWrite, True)

            Next
        End If

        ' The message gives the full path of the file that was written.
        MessageBox.Show(SaveFileDialog1.FileName & " created successfully.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

End Class
