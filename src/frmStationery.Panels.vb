Option Strict Off
Option Explicit On
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmStationery
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the item panel and hides only the reports panel; unlike btnBack3 and btnBack4 it
    ''' leaves mMode as it is.
    ''' </summary>
    Private Sub btnBack_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBack.Click
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' The reports panel is left visible here, so the item panel is on top by z-order rather than
    ''' by being the only visible panel; picBoxHELP_Click tests the item panel first, so help still
    ''' opens the item topic.
    ''' </summary>
    Private Sub frmStationery_Shown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Me.Shown
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True
    End Sub

    ''' <summary>
    ''' Hands control back to the to-do list form, sized and placed over this form, then disposes
    ''' this form so values not yet saved are dropped; btnMainMenu4 and btnMainMenu5 repeat these
    ''' steps.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMainMenu.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        ' Dispose comes last because the bounds above are read from this form.
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Hides all three other panels, so the reports panel is the only one the help lookup can
    ''' match.
    ''' </summary>
    Private Sub btnReports_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnReports.Click
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub

    ''' <summary>
    ''' Clears mMode, as btnBack4_Click and btnSave_Click also do, before returning from the notes
    ''' panel to the item panel.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
    End Sub

    Private Sub btnMainMenu4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMainMenu4.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnSaveNotes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSaveNotes.Click
        Dim Command As OleDbCommand = New System.Data.OleDb.OleDbCommand
        Dim SQL As String
        Dim MyConnection = New System.Data.OleDb.OleDbConnection _
            ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=cakeisnice;")

        ' There is no WHERE clause because btnSave_Click deletes every Stationery row and then
        ' inserts exactly one, so this update reaches that one row.
        SQL = "UPDATE Stationery SET StationeryNotes = ?"
        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)

        MyConnection.Open()
        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)
        Command.Parameters.AddWithValue("?", txtNotes.Text)
        ' ExecuteNonQuery returns the number of rows changed, which is zero when the item has
        ' never been saved.
        Dim RowsUpdated As Integer = Command.ExecuteNonQuery()
        MyConnection.Close()

        ' Zero rows means there was no Stationery row to hold the notes, so the user is sent to
        ' save the item first.
        If RowsUpdated = 0 Then
            MessageBox.Show("Please save this item before saving its notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)
    End Sub


    ''' <summary>
    ''' Shows only the notes panel; the other three are hidden so the help lookup picks the notes
    ''' topic.
    ''' </summary>
    Private Sub btnNot_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
    End Sub


    Private Sub btnPrintNotes_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrintNotes.Click
        ' PerformClick runs the notes save first so the report sees the stored text; if that save
        ' finds no row it shows its warning, but the preview below still opens.
        btnSaveNotes.PerformClick()
        ' Both globals are set before the preview form is created and shown.
        gsReportFile = "notstationery.rpt"
        gsFormula = ""
        Dim select_frmPreview As New frmPreview
        select_frmPreview.Show()
    End Sub

    Private Sub btnAttFil_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnAttFil.Click

        Dim oleAdpt As OleDb.OleDbDataAdapter
        Dim SQL As String
        Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=cakeisnice;"

        ' mlCatID is joined into the SQL text as the filter, so only this item's attachments are
        ' loaded.
        SQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        oleAdpt = New OleDb.OleDbDataAdapter(SQL, connectionString)
        Dim tblResults As New DataTable
        oleAdpt.Fill(tblResults)

        If tblResults.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = tblResults
            ' The first two columns are hidden and the next two retitled; grdDocs_CellClick reads
            ' cells 2 and 3 back into the path and description boxes, so these positions must stay
            ' in step.
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            ' With no rows the grid is only hidden, and any earlier data source stays bound to it.
            grdDocs.Visible = False
        End If

        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlToDoItem.Visible = False
        pnlNotes.Visible = False
        pnlReports.Visible = False

        ' Clears the boxes so a path picked on an earlier visit is not saved or deleted by
        ' mistake.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    Private Sub btnMainMenu5_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnMainMenu5.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnBack4_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnBack4.Click
        ' Clears mMode like btnBack3_Click, and also hides the attachments panel it is leaving.
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub

    Private Sub btnSelectFile_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSelectFile.Click
        ' Cancelling leaves the box as it was.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnSaveDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSaveDoc.Click

        ' Validation runs in order: an empty path, then a path not found on disk, then an empty
        ' description, and each failure stops before any database work.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf Not File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & vbNewLine & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim Command As OleDbCommand = New System.Data.OleDb.OleDbCommand
        Dim SQL As String
        Dim MyConnection = New System.Data.OleDb.OleDbConnection _
            ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=cakeisnice;")

        ' From here on, a failing step is skipped and the next step still runs, but a failed save
        ' is reported before the success message.
        On Error Resume Next

        'Try deleting the record in case it is already there
        'This step will avoid duplicates
        SQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)
        MyConnection.Open()

        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)
        Command.Parameters.AddWithValue("?", Me.txtFilePath.Text)
        ' Deleting zero rows is normal here when the file is being attached for the first time.
        Command.ExecuteNonQuery()
        MyConnection.Close()

        'Now save the record again in case it was deleted
        'But this way we avoid duplicates
        SQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & _
             mlCatID & ",?,?)"
        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)
        MyConnection.Open()

        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)
        Command.Parameters.AddWithValue("?", Me.txtFilePath.Text)
        Command.Parameters.AddWithValue("?", Me.txtDocDes.Text)
        Command.ExecuteNonQuery()
        MyConnection.Close()

        ' A failure at any earlier step since On Error Resume Next ends here with this warning, so
        ' the success message and the grid reload are skipped.
        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be attached.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)

        Dim oleAdpt As OleDb.OleDbDataAdapter
        Dim SELSQL As String
        Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=cakeisnice;"

        ' Clearing the columns lets the rebind rebuild them from the new table before the same
        ' hide-and-rename step as btnAttFil_Click.
        grdDocs.Columns.Clear()
        SELSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        oleAdpt = New OleDb.OleDbDataAdapter(SELSQL, connectionString)
        Dim tblResults As New DataTable
        ' This reload still runs under On Error Resume Next, so a failing step here is passed over
        ' without any message.
        oleAdpt.Fill(tblResults)

        If tblResults.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = tblResults
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

    End Sub

    Private Sub btnDeleteDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnDeleteDoc.Click

        ' The path comes from a grid click or from the box itself, and nothing checks that it
        ' exists on disk before deleting.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim response As MsgBoxResult

        response = MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        ' Only an explicit No stops the delete; the dialog offers only Yes and No.
        If response = DialogResult.No Then Exit Sub

        Dim Command As OleDbCommand = New System.Data.OleDb.OleDbCommand
        Dim SQL As String
        Dim MyConnection = New System.Data.OleDb.OleDbConnection _
            ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=cakeisnice;")

        ' Every row with this category and this exact path is removed, so duplicates go together.
        SQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)
        MyConnection.Open()

        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)
        Command.Parameters.AddWithValue("?", Me.txtFilePath.Text)
        ' The Finally closes the connection even if the delete fails, but the exception still
        ' leaves the method before the grid reload.
        Try
            Command.ExecuteNonQuery()
        Finally
            MyConnection.Close()
        End Try

        Dim oleAdpt As OleDb.OleDbDataAdapter
        Dim SELSQL As String
        Dim connectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=cakeisnice;"

        grdDocs.Columns.Clear()
        SELSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        oleAdpt = New OleDb.OleDbDataAdapter(SELSQL, connectionString)
        Dim tblResults As New DataTable
        oleAdpt.Fill(tblResults)

        If tblResults.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = tblResults
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        ' Cleared after the reload so the deleted path cannot be deleted or viewed again from the
        ' boxes.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    Private Sub grdDocs_CellClick(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        ' Copies the clicked row's path and description into the boxes that the save, delete and
        ' view buttons read; Option Strict Off lets the cell values be assigned to Text without an
        ' explicit conversion.
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value

    End Sub

    Private Sub btnViewDoc_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnViewDoc.Click

        ' The same two checks as btnSaveDoc_Click are made, so only a path that exists on disk is
        ' opened.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        ElseIf Not File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbNewLine & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Process.Start hands the path to the shell, which opens it with the application
        ' registered for that file type.
        Process.Start(txtFilePath.Text)
    End Sub

    Private Sub picBoxHELP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles picBoxHELP.Click
        ' The help file path comes from gsHelpFile on each click, so a change to that global takes
        ' effect on the next click.
        HelpProvider1.HelpNamespace = (gsHelpFile)

        ' The first visible panel in this order wins, so when several are visible the item topic
        ' takes precedence; with none visible no help opens.
        If pnlToDoItem.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listinfo.htm")
        ElseIf pnlAttach.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listfiles.htm")
        ElseIf pnlNotes.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listnotes.htm")
        ElseIf pnlReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listreps.htm")
        End If
    End Sub

    Private Sub btnPrint_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnPrint.Click
        ' Each radio button is tested separately, so the report chosen depends on which one is
        ' checked, and if none is checked nothing opens.
        If rad1.Checked Then
            gsReportFile = "stationery.rpt"
            gsFormula = ""
            Dim frmSelect As New frmPreview
            frmSelect.Show()
        End If

        If rad2.Checked Then
            gsReportFile = "supstationery.rpt"
            gsFormula = ""
            Dim frmSelect As New frmPreview
            frmSelect.Show()
        End If

        If rad3.Checked Then
            gsReportFile = "cosstationery.rpt"
            gsFormula = ""
            Dim frmSelect As New frmPreview
            frmSelect.Show()
        End If
    End Sub


    Private Sub chkProvBkDat_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkProvBkDat.CheckedChanged
        ' The picker is shown only while its box is checked, and btnSave_Click reads the same
        ' checkbox to decide whether this date is saved.
        If chkProvBkDat.Checked Then
            datProvBkDat.Visible = True
        Else
            datProvBkDat.Visible = False
        End If
    End Sub

    Private Sub chkBkCon_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBkCon.CheckedChanged
        ' Shows or hides the picker for this date, and the checkbox also decides whether
        ' btnSave_Click stores the date or an empty string.
        If chkBkCon.Checked Then
            datBkCon.Visible = True
        Else
            datBkCon.Visible = False
        End If
    End Sub

    Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
        Dim Command As OleDbCommand = New System.Data.OleDb.OleDbCommand
        Dim SQL As String
        Dim MyConnection = New System.Data.OleDb.OleDbConnection _
            ("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=cakeisnice;")

        Dim ConDat As String
        Dim ProvBkDat As String
        Dim BkCon As String
        Dim DelDat As String

        If chkConDat.Checked = True Then
            ' The short date follows the current culture. Only the first 10 characters are kept.
            ConDat = datConDat.Value.ToShortDateString()
            ConDat = Strings.Left(ConDat, 10)
        Else
            ' An unchecked date is stored as an empty string and also passed on in that form to
            ' UpdateCountDownCalendar.
            ConDat = ""
        End If

        If chkProvBkDat.Checked = True Then
            ProvBkDat = datProvBkDat.Value.ToShortDateString()
            ProvBkDat = Strings.Left(ProvBkDat, 10)
        Else
            ProvBkDat = ""
        End If

        If chkBkCon.Checked = True Then
            BkCon = datBkCon.Value.ToShortDateString()
            BkCon = Strings.Left(BkCon, 10)
        Else
            BkCon = ""
        End If

        If chkDelDat.Checked = True Then
            DelDat = datDelDat.Value.ToShortDateString()
            DelDat = Strings.Left(DelDat, 10)
        Else
            DelDat = ""
        End If

        ' Blank count boxes become "0", and this is written back into the boxes, so the user sees
        ' the zeros even if the supplier check below stops the save.
        If txtKeepDatNum.Text = "" Then txtKeepDatNum.Text = "0"
        If txtInvNum.Text = "" Then txtInvNum.Text = "0"
        If txtEInvNum.Text = "" Then txtEInvNum.Text = "0"
        If txtThankNum.Text = "" Then txtThankNum.Text = "0"
        If txtPlaceNum.Text = "" Then txtPlaceNum.Text = "0"
        If txtTableNum.Text = "" Then txtTableNum.Text = "0"
        If txtMenuNum.Text = "" Then txtMenuNum.Text = "0"
        If txtOOSNum.Text = "" Then txtOOSNum.Text = "0"
        If txtOtherNum.Text = "" Then txtOtherNum.Text = "0"

        ' The supplier is the only required field, and it is checked before the connection is
        ' opened, so nothing is deleted when it is missing.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The whole table is emptied and one row is inserted, so Stationery only ever holds the
        ' row written by this save.
        SQL = "DELETE * FROM Stationery"
        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        MyConnection.Open()
        Dim oTrans As System.Data.OleDb.OleDbTransaction = MyConnection.BeginTransaction()
        Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection, oTrans)
        Try
            Command.ExecuteNonQuery()

            ' The column list has 27 names; OleDb binds "?" placeholders by position, so the 27
            ' AddWithValue calls below must stay in this same order.
            SQL = "INSERT INTO Stationery (SupID, KeepDatNum, KeepDatDes, InvNum, InvDes, EInvNum, EInvDes, ThankNum, ThankDes, PlaceNum, PlaceDes, TableNum, TableDes, MenuNum, MenuDes, OOSNum, OOSDes, OtherNum, OtherDes, ConDat, ProvBkDat, BkCon, DelDat, DelCol, DelWho, DelInfo, StationeryNotes) "

            SQL = SQL & "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

            Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection)
            Command = New System.Data.OleDb.OleDbCommand(SQL, MyConnection, oTrans)
            ' All counts and descriptions go in as text from the boxes; any conversion to a
            ' column's type is left to the provider.
            Command.Parameters.AddWithValue("?", cboSupplier.SelectedValue)
            Command.Parameters.AddWithValue("?", txtKeepDatNum.Text)
            Command.Parameters.AddWithValue("?", txtKeepDatDes.Text)
            Command.Parameters.AddWithValue("?", txtInvNum.Text)
            Command.Parameters.AddWithValue("?", txtInvDes.Text)
            Command.Parameters.AddWithValue("?", txtEInvNum.Text)
            Command.Parameters.AddWithValue("?", txtEInvDes.Text)
            Command.Parameters.AddWithValue("?", txtThankNum.Text)
            Command.Parameters.AddWithValue("?", txtThankDes.Text)
            Command.Parameters.AddWithValue("?", txtPlaceNum.Text)
            Command.Parameters.AddWithValue("?", txtPlaceDes.Text)
            Command.Parameters.AddWithValue("?", txtTableNum.Text)
            Command.Parameters.AddWithValue("?", txtTableDes.Text)
            Command.Parameters.AddWithValue("?", txtMenuNum.Text)
            Command.Parameters.AddWithValue("?", txtMenuDes.Text)
            Command.Parameters.AddWithValue("?", txtOOSNum.Text)
            Command.Parameters.AddWithValue("?", txtOOSDes.Text)
            Command.Parameters.AddWithValue("?", txtOtherNum.Text)
            Command.Parameters.AddWithValue("?", txtOtherDes.Text)
            Command.Parameters.AddWithValue("?", ConDat)
            Command.Parameters.AddWithValue("?", ProvBkDat)
            Command.Parameters.AddWithValue("?", BkCon)
            Command.Parameters.AddWithValue("?", DelDat)
            Command.Parameters.AddWithValue("?", cboDelCol.Text)
            Command.Parameters.AddWithValue("?", txtDelWho.Text)
            Command.Parameters.AddWithValue("?", txtDelInfo.Text)
            ' The notes box is saved with the item as well, so btnSaveNotes_Click is not needed
            ' after this save.
            Command.Parameters.AddWithValue("?", txtNotes.Text)
            Command.ExecuteNonQuery()
            ' Commit runs only after both statements succeed, so the old row stays unless a new
            ' one has been written.
            oTrans.Commit()
        Finally
            MyConnection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)

        ' One call is made per date with its Stationery column name, including unchecked dates
        ' passed as empty strings; these calls run only after the commit has succeeded.
        UpdateCountDownCalendar((ConDat), ("AUTO"), ("Stationery.ConDat"), "", 0)
        UpdateCountDownCalendar((ProvBkDat), ("AUTO"), ("Stationery.ProvBkDat"), "", 0)
        UpdateCountDownCalendar((BkCon), ("AUTO"), ("Stationery.BkCon"), "", 0)
        UpdateCountDownCalendar((DelDat), ("AUTO"), ("Stationery.DelDat"), "", 0)

        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
        ' DisplayData runs last, after the save and the calendar calls and after the item panel is
        ' back in front.
        DisplayData()
    End Sub

    Private Sub chkConDat_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkConDat.CheckedChanged
        If chkConDat.Checked Then
            datConDat.Visible = True
        Else
            datConDat.Visible = False
        End If
    End Sub

    Private Sub chkDelDat_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDelDat.CheckedChanged
        If chkDelDat.Checked Then
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If
    End Sub

    Private Sub btnSuppliers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSuppliers.Click
        ' The supplier selection and the return form are put in globals before the suppliers form
        ' is shown.
        glSupID = cboSupplier.SelectedValue
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmSuppliers.Show()
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width
        frmSuppliers.Height = Me.Height
        ' This form is hidden rather than disposed, so the instance kept in gFrmReturnTo keeps its
        ' entered values while the other form is open.
        Me.Visible = False
    End Sub

    Private Sub btnCosts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCosts.Click
        ' Hands this item's mlCatID to the costs form through glCatID, then hides this form the
        ' same way btnSuppliers_Click does.
        glCatID = mlCatID
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmCosts.Show()
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width
        frmCosts.Height = Me.Height
        Me.Visible = False
    End Sub

End Class
