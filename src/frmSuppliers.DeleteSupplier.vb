' Handles the supplier screen's buttons for deleting a supplier, saving and printing its notes,
' switching panels, and using the selected row's contact details. Every handler works from the
' current row of DataGridView1, where cell 11 holds the supplier ID, cell 0 the name, and cells 6
' and 7 the e-mail and web address. Database work uses the Jet OLE DB provider on the file named
' by TalleTroDecs.gsDBFile, with a new adapter or connection for each query. Deleting and going
' back both end by calling DisplayData to reload the grid. Printing passes a report file and
' selection formula through the shared gsReportFile and gsFormula before opening frmPreview.
Imports System.Data.OleDb

Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form

#Region "Suppliers"
    ''' <summary>
    ''' Deletes the selected supplier only if no dependent table refers to it. Twenty-two tables are
    ''' checked in a fixed order, and the first one holding the SupID stops the handler with a
    ''' message naming that use. Only after every check passes does it ask for confirmation, run the
    ''' DELETE, and reload the grid.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click

        ' This guard must come first because an empty grid has no CurrentRow, and reading its
        ' Cells collection would throw.
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim nSupID As Long
        ' A SupID of 0 is treated as no supplier being selected. Convert.ToInt64 accepts the full
        ' range of autonumber IDs.
        If DataGridView1.CurrentRow.Cells(11).Value <> 0 Then
            nSupID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)
        Else
            MessageBox.Show("Please select the Supplier you wish to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        nSupID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)

        Dim da As OleDbDataAdapter
        Dim ccp As String
        ' This one connection string serves every reference check. An OleDbDataAdapter built from
        ' a string opens and closes its own connection during Fill, so no connection is managed
        ' here.
        ccp = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim sql As String
        ' The Long ID is joined into the text as a number, so SupID 42 gives "SELECT SupID FROM
        ' Accom WHERE SupID = 42". Because the checks run in order, a supplier used by both Cake
        ' and Venue is reported as in use for the cake.
        sql = "SELECT SupID FROM Accom WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        Dim dt As New DataTable
        da.Fill(dt)
        ' Only whether any row came back matters. The selected column only proves a row exists,
        ' and one matching row is enough to block the delete.
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Wedding Night Accommodation", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Each later check fills a fresh DataTable. If the old one were reused, its rows would add
        ' to the count and could block the delete wrongly.
        sql = "SELECT SupID FROM Breakfast WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Wedding Breakfast", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Cake WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Wedding Cake", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Cater WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Catering", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' Unlike the other checks, this message names costs rather than a wedding item. Any cost
        ' row still linked to the supplier blocks the delete.
        sql = "SELECT SupID FROM Costs WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  There are costs", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Dinner WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Rehersal Dinner", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Dress WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Wedding Dress", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Flowers WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Flowers", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM GiftList WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Gift List", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM GiftParty WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Gifts for the Wedding Party", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Hair WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Hairdresser", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Hen WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Hen Night", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Honeymoon WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Honeymoon", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Insurance WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Wedding Insurance", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM License WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Marriage License", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Makeup WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Makeup", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Malewear WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Male Formal Wear", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Music WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Wedding Music", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Photo WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Photographer", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Reception WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Reception", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Rings WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Wedding Rings", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Stag WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Stag Night", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Stationery WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Stationery", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Transport WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Transport", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        sql = "SELECT SupID FROM Venue WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Venue", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        ' This is the last reference check. Reaching the next step means none of the tables
        ' queried above holds this SupID.
        sql = "SELECT SupID FROM Video WHERE SupID = " & nSupID
        da = New OleDbDataAdapter(sql, ccp)
        dt = New DataTable
        da.Fill(dt)
        If dt.Rows.Count <> 0 Then
            MessageBox.Show("Supplier cannot be deleted.  It is in use for Videographer", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The question comes only after all checks pass, so the user is never asked to confirm a
        ' delete that would then be refused. Answering No leaves the database unchanged.
        If MessageBox.Show("Are you sure you wish to delete the Supplier?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim cmd As New OleDbCommand
        ' The delete uses its own connection, which must be opened explicitly because
        ' ExecuteNonQuery needs an open connection.
        Dim oledbConn As Object = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim oledbComm As OleDbCommand
        ' Jet SQL accepts the "DELETE *" form. It removes the Suppliers row whose SupID matches
        ' the ID read from the grid.
        Dim strSQL As String = "DELETE * FROM Suppliers WHERE SupID = " & nSupID
        oledbComm = New OleDbCommand(strSQL, oledbConn)
        ' Open is outside the Try, so a failed open throws without reaching Close. Once the
        ' connection is open, Finally closes it even if the delete throws.
        oledbConn.Open()
        Try
            cmd = New OleDbCommand(strSQL, oledbConn)
            cmd.ExecuteNonQuery()
        Finally
            oledbConn.Close()
        End Try

        ' Reloading the grid removes the deleted supplier from the list. If the delete throws,
        ' this line is not reached.
        DisplayData()

    End Sub

    ''' <summary>
    ''' Writes the notes text box into SupNotes for the selected supplier, then opens a report
    ''' preview limited to that supplier. Saving first means the report runs after the notes are in
    ''' the database.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click

        Dim oledbComm As OleDbCommand
        Dim oledbConn As Object
        Dim cmd As New OleDbCommand
        oledbConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim RepDisplay As frmPreview
        ' The notes are sent as a positional "?" parameter, while the ID is joined into the text.
        ' There is no empty-grid guard here, so with no rows CurrentRow is Nothing and this line
        ' throws before anything is saved.
        Dim strSQL As String = "Update Suppliers SET SupNotes = ? WHERE SupID = " & Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)
        oledbComm = New OleDbCommand(strSQL, oledbConn)
        oledbConn.Open()
        Try
            cmd = New OleDbCommand(strSQL, oledbConn)
            ' OLE DB binds parameters by position, not by name, so "@SupNotes" fills the single
            ' "?". An empty text box stores an empty string.
            cmd.Parameters.AddWithValue("@SupNotes", txtNotes.Text)
            cmd.ExecuteNonQuery()
        Finally
            oledbConn.Close()
        End Try
        ' This shows whenever ExecuteNonQuery returns without throwing, whatever number of rows it
        ' reports as changed.
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        Dim nSupID As Long = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)

        ' Both shared values are set before the preview form is created and shown. For SupID 42
        ' the formula reads "{Suppliers.SupID} = 42".
        gsReportFile = "supnotes.rpt"
        gsFormula = "{Suppliers.SupID} = " & nSupID
        RepDisplay = New frmPreview
        ' Show is modeless, so this handler returns at once and the preview stays open beside this
        ' form.
        RepDisplay.Show()

    End Sub

    ''' <summary>
    ''' Opens the export panel and hides the other supplier panels. The empty-grid guard keeps the
    ''' panel from opening when there is nothing to export.
    ''' </summary>
    Private Sub btnExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExp.Click

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        pnlExport.Visible = True
        pnlExport.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
        pnlAttach.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False

    End Sub

    ''' <summary>
    ''' Loads the selected supplier's attached-file records from SupFiles into grdDocs, then shows
    ''' the attachment panel with blank input boxes. It uses the same empty-grid and zero-ID guards
    ''' as the delete handler.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim nSupID As Long
        If DataGridView1.CurrentRow.Cells(11).Value <> 0 Then
            nSupID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)
        Else
            MessageBox.Show("Please select the Supplier first", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        nSupID = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)

        ' Cell 0 fills the name label so the attachment panel shows which supplier it belongs to.
        lblSupNam2.Text = DataGridView1.CurrentRow.Cells(0).Value

        ' Columns are cleared before rebinding so that columns from an earlier binding do not stay
        ' in grdDocs. Because the query uses SELECT *, the column indexes below follow SupFiles'
        ' own column order.
        grdDocs.Columns.Clear()
        Dim ccp, sql As String
        ccp = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sql = "Select * from SupFiles WHERE SupID = " & nSupID
        Dim DA As New OleDbDataAdapter(sql, ccp)
        Dim dt As New DataTable
        DA.Fill(dt)
        ' Formatting runs only when rows exist, since Columns(0) to Columns(2) can be addressed
        ' only after binding. With no files the grid is hidden rather than shown empty.
        If dt.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dt
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
        pnlExport.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        ' Both input boxes are cleared so each visit to the panel starts with a blank path and
        ' description.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Opens the system's mail handler through a mailto URI built from cell 6. When the cell is an
    ''' empty string, nothing happens.
    ''' </summary>
    Private Sub btnEmail_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEmail.Click

        If DataGridView1.CurrentRow.Cells(6).Value <> "" Then
            Process.Start("mailto:" & DataGridView1.CurrentRow.Cells(6).Value)
        End If

    End Sub

    ''' <summary>
    ''' Cell 7 goes to Process.Start unchanged, so the shell opens it with whatever program is
    ''' registered for that kind of address. A web address, for example, opens in the default
    ''' browser.
    ''' </summary>
    Private Sub btnWebsite_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnWebsite.Click

        If DataGridView1.CurrentRow.Cells(7).Value <> "" Then
            Process.Start(DataGridView1.CurrentRow.Cells(7).Value)
        End If

    End Sub

    ''' <summary>
    ''' Builds text from cells 8, 0, 2 and 3, in that order, and puts it on the clipboard. Each cell
    ''' is added only when it is not empty, and vbNewLine goes in only once something has been
    ''' collected. So with cell 8 empty and the others "A", "B" and "C", the result is "A", "B" and
    ''' "C" on three lines with no leading blank line.
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopy.Click

        Dim sData As String

        sData = ""
        If DataGridView1.CurrentRow.Cells(8).Value <> "" Then
            If sData <> "" Then
                sData = CStr(sData & vbNewLine & DataGridView1.CurrentRow.Cells(8).Value)
            Else
                sData = CStr(DataGridView1.CurrentRow.Cells(8).Value)
            End If
        End If
        If DataGridView1.CurrentRow.Cells(0).Value <> "" Then
            If sData <> "" Then
                sData = CStr(sData & vbNewLine & DataGridView1.CurrentRow.Cells(0).Value)
            Else
                sData = CStr(DataGridView1.CurrentRow.Cells(0).Value)
            End If
        End If
        If DataGridView1.CurrentRow.Cells(2).Value <> "" Then
            If sData <> "" Then
                sData = CStr(sData & vbNewLine & DataGridView1.CurrentRow.Cells(2).Value)
            Else
                sData = CStr(DataGridView1.CurrentRow.Cells(2).Value)
            End If
        End If
        If DataGridView1.CurrentRow.Cells(3).Value <> "" Then
            If sData <> "" Then
                sData = CStr(sData & vbNewLine & DataGridView1.CurrentRow.Cells(3).Value)
            Else
                sData = CStr(DataGridView1.CurrentRow.Cells(3).Value)
            End If
        End If

        ' If all four cells are empty, sData stays "" and nothing is copied.
        If sData <> "" Then
            My.Computer.Clipboard.SetText(sData)
        End If

    End Sub

    ''' <summary>
    ''' Sends cell 3, the same cell that ends the copied text, as a web search query.
    ''' EscapeDataString percent-encodes spaces and symbols, so "A &amp; B" becomes "A%20%26%20B"
    ''' and cannot break the query string.
    ''' </summary>
    Private Sub btnGoogleMap_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGoogleMap.Click

        If DataGridView1.CurrentRow.Cells(3).Value <> "" Then
            Process.Start("http://www.google.com/search?num=100&hl=en&safe=off&q=" & Uri.EscapeDataString(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "&btnG=Search&meta=")
        End If

    End Sub
    ''' <summary>
    ''' Shows the main menu, places it at this form's position and size, then disposes this form.
    ''' The bounds are copied before Dispose because they are read from Me.
    ''' </summary>
    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Clears mMode, shows the supplier list panel, hides the maintenance, notes, reports and
    ''' attachment panels, and reloads the grid. Any change made on those panels then appears in the
    ''' list.
    ''' </summary>
    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click

        mMode = ""
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        DisplayData()

    End Sub
    ''' <summary>
    ''' Only the path text box changes here. This handler does not read, copy or store the chosen
    ''' file.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        ' The path is taken only when a file is chosen. If the dialog is cancelled, the box is
        ' left as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

#End Region

End Class
