' Holds the supplier form's Attachments, Export, Reports, Help and Category handlers, each
' switching between panels by changing their visibility. Attachments link a file path and
' description to the supplier in DataGridView1's current row, whose SupID is read from cell index
' 11. Export writes the Suppliers table to CSV by appending one line at a time. Reports set
' gsReportFile and gsFormula and then open frmPreview. A new category is inserted into the control
' database, the base database and every client database that ClientDBs lists as created. mMode
' holds the form's current mode across these handlers.
Option Explicit On

Imports System.Data
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form

#Region "TAB: ATTACHMENTS"


    ''' <summary>
    ''' Delete-then-insert keyed on SupID and FilePath, so saving an already attached path replaces
    ''' its description instead of adding a second row. The grid is then reloaded from the database,
    ''' not patched in memory.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        'check a file has been selected
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'check selected file exists
        If File.Exists(txtFilePath.Text) <> True Then
            MessageBox.Show("The selected file to attach does not exist." _
                            & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'check a description has been entered for the file
        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

            Exit Sub
        End If

        ' Each statement below gets a fresh command on the same connection object, which is opened
        ' and closed around each one.
        Dim ocmdSup As OleDbCommand
        Dim oconnSup As Object
        Dim odtaSup As OleDbDataAdapter
        Dim ocmdSup2 As OleDbCommand
        Dim scmdSup As String
        Dim sconstring As String
        Dim ssqlstring As String
        'delete the record first (in case it already exists
        ocmdSup = New OleDb.OleDbCommand

        'connection - main
        oconnSup = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
             ";Jet OLEDB:Database Password=<password>;")

        ' SupID is joined into the SQL from cell 11 of the supplier grid's current row, while the
        ' path is bound to the positional ? marker. For example, SupID 42 gives "... WHERE SupID =
        ' 42 AND FilePath = ?" with the path supplied separately.
        scmdSup = "DELETE * FROM SupFiles WHERE SupID = " & Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value) & _
                    " AND FilePath = ?"
        ocmdSup2 = New OleDb.OleDbCommand(scmdSup, oconnSup)

        ' The delete must finish before the insert runs, otherwise the old row for this path would
        ' still be there next to the new one.
        oconnSup.Open()
        ocmdSup = New OleDb.OleDbCommand(scmdSup, oconnSup)
        ocmdSup.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        ocmdSup.ExecuteNonQuery()
        oconnSup.Close()

        'write the record back
        scmdSup = "INSERT INTO SupFiles (SupID, FilePath, DocDes) VALUES (" & Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value) & _
                    ",?" & _
                          ",?)"

        ocmdSup2 = New OleDb.OleDbCommand(scmdSup, oconnSup)

        oconnSup.Open()
        ocmdSup = New OleDb.OleDbCommand(scmdSup, oconnSup)
        ocmdSup.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        ocmdSup.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        ocmdSup.ExecuteNonQuery()
        oconnSup.Close()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        'reset the datagridview
        grdDocs.Columns.Clear()

        sconstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
             ";Jet OLEDB:Database Password=<password>;"
        ssqlstring = "Select * from SupFiles WHERE SupID = " & Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)
        ' Given a connection string, the adapter opens and closes its own connection inside Fill.
        odtaSup = New OleDb.OleDbDataAdapter(ssqlstring, sconstring)
        Dim dtDocs As New DataTable
        'populate the grid with all relevant files
        odtaSup.Fill(dtDocs)

        ' With no rows the grid is hidden. Otherwise columns are set by position: 0 is hidden and
        ' 1 and 2 are relabelled, following the column order that SELECT * returns from SupFiles,
        ' which grdDocs_CellClick also relies on.
        If dtDocs.Rows.Count <> 0 Then
            grdDocs.Visible = True

            grdDocs.DataSource = dtDocs
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Removes only the SupFiles row for this supplier and path. The file on disk is left alone,
    ''' and existence is not checked, so a link to a missing file can still be removed.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click

        'check a file has been selected
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'confirm deletion
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = System.Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim ocmdSup As OleDbCommand
        Dim oconnSup As Object
        Dim odtaSup As OleDbDataAdapter
        Dim ocmdSup2 As OleDbCommand
        Dim scmdSup As String
        Dim sconstring As String
        Dim ssqlstring As String


        'if reaches here then delete the file
        ocmdSup = New OleDb.OleDbCommand

        'connection - main
        oconnSup = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
             ";Jet OLEDB:Database Password=<password>;")


        ' Same key as the delete in btnSaveDoc_Click: the supplier ID from cell 11 plus the exact
        ' path text.
        scmdSup = "DELETE * FROM SupFiles WHERE SupID = " & Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value) & _
                    " AND FilePath = ?"
        ocmdSup2 = New OleDb.OleDbCommand(scmdSup, oconnSup)

        oconnSup.Open()
        ocmdSup = New OleDb.OleDbCommand(scmdSup, oconnSup)
        ocmdSup.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        ocmdSup.ExecuteNonQuery()
        oconnSup.Close()

        'reset the datagridview
        grdDocs.Columns.Clear()

        sconstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
             ";Jet OLEDB:Database Password=<password>;"
        ssqlstring = "Select * from SupFiles WHERE SupID = " & Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)
        odtaSup = New OleDb.OleDbDataAdapter(ssqlstring, sconstring)
        Dim dtDocs As New DataTable
        'populate the grid with all relevant files
        odtaSup.Fill(dtDocs)

        If dtDocs.Rows.Count <> 0 Then
            grdDocs.Visible = True

            grdDocs.DataSource = dtDocs
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        'start off with a blank slate
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the clicked row's path and description (cells 1 and 2) into the text boxes, which are
    ''' the only input the Save, Delete and View buttons act on.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(1).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(2).Value
    End Sub

    ''' <summary>
    ''' Opens the file through the shell, so the program associated with its file type handles it.
    ''' The existence check lets the user see a message instead of getting an exception.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        'check a file has been selected
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'check selected file exists
        If File.Exists(txtFilePath.Text) <> True Then
            MessageBox.Show("The selected file to view does not exist." _
                            & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'open the file
        System.Diagnostics.Process.Start(txtFilePath.Text)

    End Sub
    ''' <summary>
    ''' Returns to the supplier list, clears mMode so no add or edit is pending, and calls
    ''' DisplayData after the panels are switched.
    ''' </summary>
    Private Sub btnBack5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack5.Click

        mMode = ""

        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False

        DisplayData()

    End Sub

    ''' <summary>
    ''' Copies this form's position and size to the main menu so the switch happens in place, then
    ''' disposes this form rather than hiding it.
    ''' </summary>
    Private Sub btnMainMenu6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu6.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()

    End Sub

#End Region

#Region "TAB: EXPORT (CSV)"

    ''' <summary>
    ''' The Suppliers table is read before the save dialog, so an empty table stops the export
    ''' before any file is chosen or deleted.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExport.Click


        'get info from table
        Dim osconnDB = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
             ";Jet OLEDB:Database Password=<password>;"

        Dim ssqlstring = "Select * from Suppliers"
        Dim odtaDB As New OleDbDataAdapter(ssqlstring, osconnDB)
        Dim dtDB As New DataTable

        'Populate the data table directly from the database table.
        odtaDB.Fill(dtDB)

        'check there are Suppliers already
        If dtDB.Rows.Count = 0 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        'save file
        SaveFileDialog1.Filter = "CSV Files|*.csv|Text Files|*.txt"
        ' Cancelling the dialog ends the export with the existing file untouched, because the
        ' delete comes after this check.
        If SaveFileDialog1.ShowDialog() <> System.Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        'check a file has been chosen
        If SaveFileDialog1.FileName = "" Then
            MessageBox.Show("Please select a file.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'delete any existing files with the same name
        If System.IO.File.Exists(SaveFileDialog1.FileName) = True Then
            ' Every write below appends (the third argument True), so without this delete the new
            ' rows would be added after an old file's contents.
            Kill(SaveFileDialog1.FileName)
        End If

        'proceed with export


        Dim stext As String
        ' Each field is written on its own with no escaping, except the name, address and
        ' contacts; a comma inside, say, a phone number would split that field in two.
        Dim sLine As String
        ' Header fields after the first start with a space, because the separators are written as
        ' ", ".
        If radExpAll.Checked = True Then

            'write headers if appropriate
            stext = "Name, Address, Postcode, Telephone, Fax, Email, Website, MainContact, AdditionalContact" & vbCrLf
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, stext, True)

            ' One append call per supplier, so the file is opened and closed once for each row.
            ' For example, an address 1 High St, "Unit 2" is written as "1 High St, ""Unit 2""".
            For Each drRow As DataRow In dtDB.Rows

                ' The address is always wrapped in quotes, so commas inside it stay in one field.
                ' The name and contacts are quoted when they hold a comma or a quote.
                sLine = CsvField(drRow("SupNam").ToString) & _
                        ",""" & _
                        drRow("SupAdd").ToString.Replace("""", """""") & _
                        """," & _
                        drRow("SupPcd").ToString & _
                        "," & _
                        drRow("SupTel").ToString & _
                        "," & _
                        drRow("SupFax").ToString & _
                        "," & _
                        drRow("SupMail").ToString & _
                        "," & _
                        drRow("SupWeb").ToString & _
                        "," & _
                        CsvField(drRow("SupCon").ToString) & _
                        "," & _
                        CsvField(drRow("SupAddCon").ToString) & vbCrLf

                'write details for the Supplier
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, sLine, True)

            Next drRow

        ElseIf radExpNam.Checked = True Then

            'write headers if appropriate
            stext = "Name, Address, Postcode" & vbCrLf
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, stext, True)

            For Each drRow As DataRow In dtDB.Rows

                ' Same quoting as the full export, limited to name, address and postcode.
                sLine = CsvField(drRow("SupNam").ToString) & _
                        ",""" & _
                        drRow("SupAdd").ToString.Replace("""", """""") & _
                        """," & _
                        drRow("SupPcd").ToString & _
                        vbCrLf

                'write details for the Supplier
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, sLine, True)

            Next drRow

        End If

        ' The success message is built from the chosen file path and shown once the writes have
        ' run.
        MessageBox.Show(SaveFileDialog1.FileName & " created successfully.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

#End Region

#Region "TAB: REPORTS"

    ''' <summary>
    ''' Picks a help topic from whichever panel is showing. Panels are tested in this order and the
    ''' first visible one wins, which matters when more than one is left visible. If none of them is
    ''' visible, no help opens.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click

        ' The help file path comes from gsHelpFile each time, so it always follows the current
        ' global value.
        HelpProvider1.HelpNamespace = gsHelpFile

        If pnlSuppliers.Visible = True Then
            'all Suppliers page
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\suppliers.htm")
        ElseIf pnlAttach.Visible = True Then
            'attachments tab
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supfiles.htm")
        ElseIf pnlExport.Visible = True Then
            'export tab
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supexp.htm")
        ElseIf pnlSupMnt.Visible = True Then
            'suppliers detail panel
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\addsup.htm")
        ElseIf pnlSupplierNotes.Visible = True Then
            'suppliers notes panel
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supnotes.htm")
        ElseIf pnlSupplierReports.Visible = True Then
            'reports panel
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supreps.htm")
        ElseIf pnlCatMnt.Visible = True Then
            'category panel
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectorycategorymaint.htm")
        End If


    End Sub


#End Region

#Region "Reporting"

    ''' <summary>
    ''' Each checked option sets the report file and clears gsFormula so no earlier supplier filter
    ''' carries over, then opens a preview window. The three checks are independent Ifs, so they
    ''' rely on the radio buttons allowing only one choice.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If radSup.Checked = True Then
            gsReportFile = "sup.rpt"
            gsFormula = ""
            Dim oPreview As New frmPreview
            oPreview.Show()

        End If

        If radSupCost.Checked = True Then
            gsReportFile = "supcost.rpt"
            gsFormula = ""
            Dim oPreview As New frmPreview
            oPreview.Show()

        End If

        If radSupNotes.Checked = True Then
            gsReportFile = "selsup.rpt"
            gsFormula = ""
            Dim oPreview As New frmPreview
            oPreview.Show()

        End If

    End Sub

#End Region

    ''' <summary>
    ''' Goes back to gFrmReturnTo unless gbReturnToMenu is set, in which case it goes to the main
    ''' menu. Either way the target takes this form's bounds and this form is disposed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click

        If gbReturnToMenu = False Then
            gFrmReturnTo.Show()
            gFrmReturnTo.Top = Me.Top
            gFrmReturnTo.Left = Me.Left
            gFrmReturnTo.Width = Me.Width
            gFrmReturnTo.Height = Me.Height
            Me.Dispose()
        Else
            frmMainMenu.Show()
            frmMainMenu.Top = Me.Top
            frmMainMenu.Left = Me.Left
            frmMainMenu.Width = Me.Width
            frmMainMenu.Height = Me.Height
            Me.Dispose()
        End If

    End Sub

    ''' <summary>
    ''' Saves the supplier currently being entered, then previews its details report filtered to
    ''' that one SupID.
    ''' </summary>
    Private Sub btnPrintSup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSup.Click
        Dim lsupid As Long

        If mMode = "ADD" Then
            ' With nothing chosen, SelectedValue is Nothing, and VB compares Nothing as equal to
            ' 0, so an empty combo also fails this check.
            If cboCategory.SelectedValue = 0 Then
                MessageBox.Show("A category must be specified", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCategory.Focus()
                Exit Sub
            Else
                ' AddSupplier must set miSupID, because that field is the only source of the new
                ' row's ID used in the formula below.
                AddSupplier()
                lsupid = miSupID

            End If
        ElseIf mMode = "EDIT" Then
            ' In edit mode the ID comes from cell 11 of the grid's current row, the same cell the
            ' attachment handlers use.
            UpdateSupplier()

            'get the ID of the current row
            lsupid = Convert.ToInt64(DataGridView1.CurrentRow.Cells(11).Value)

        End If


        ' If mMode is neither ADD nor EDIT, lsupid stays 0 and the formula becomes
        ' "{Suppliers.SupID} = 0". For ID 17 the formula is "{Suppliers.SupID} = 17".
        gsReportFile = "supdetails.rpt"
        gsFormula = "{Suppliers.SupID} = " & lsupid
        Dim oPreview As New frmPreview
        oPreview.Show()

        ' The mode is cleared only after the preview has been started, so the save above ran under
        ' the mode that was active.
        mMode = ""

        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierReports.Visible = False

        DisplayData()

    End Sub

#Region "COMMANDS PANEL"

    ''' <summary>
    ''' Opens category maintenance read-only: the text box is disabled and only Add is offered until
    ''' btnAddCat_Click switches the panel to entry.
    ''' </summary>
    Private Sub btnCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCategory.Click

        txtCatMnt.Enabled = False

        btnAddCat.Visible = True
        btnSavCat.Visible = False

        pnlCatMnt.Visible = True
        pnlCatMnt.BringToFront()

        pnlSuppliers.Visible = False

        txtCatMnt.Text = ""

    End Sub

    ''' <summary>
    ''' Swaps Add for Save and sets mMode to "AddCat" so the panel is in entry state before
    ''' btnSavCat_Click runs.
    ''' </summary>
    Private Sub btnAddCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCat.Click

        btnAddCat.Visible = False
        btnSavCat.Visible = True

        btnSavCat.BringToFront()

        mMode = "AddCat"

        txtCatMnt.Enabled = True
        txtCatMnt.Focus()
        txtCatMnt.Text = ""

    End Sub

    ''' <summary>
    ''' Same in-place switch to the main menu as btnMainMenu6_Click, but it also clears mMode first.
    ''' </summary>
    Private Sub btnMainMenu7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu7.Click

        mMode = ""
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' Cancels category entry by clearing mMode and returning to the supplier list. Unlike
    ''' btnBack5_Click it does not call DisplayData.
    ''' </summary>
    Private Sub btnBackCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackCat.Click

        mMode = ""

        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlCatMnt.Visible = False

    End Sub
    ''' <summary>
    ''' Inserts the category into the control database, then the base database, then each created
    ''' client database. Each insert has its own connection. On the first error a message is shown
    ''' and the method exits, and inserts already made are not undone, so the databases can end up
    ''' holding different category lists.
    ''' </summary>
    Private Sub btnSavCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavCat.Click

        If txtCatMnt.Text = "" Then
            MessageBox.Show("Please enter the new category", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCatMnt.Focus()
            Exit Sub
        End If

        'Add a new category
        Dim ocmdMain As OleDbCommand

        Dim oconnControl As Object

        Dim oconnMain As Object


        Dim scmdString As String

        Dim scmdString2 As String

        ' scmdString first holds the control database's connection string for the ClientDBs
        ' adapter and is later reused for the INSERT text. The adapter is only filled after both
        ' fixed databases have been written.
        scmdString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
             ";Jet OLEDB:Database Password=<password>;"
        scmdString2 = "SELECT * FROM ClientDBs WHERE DBCreated = 'Y';"
        Dim odtaDB As New OleDbDataAdapter(scmdString2, scmdString)

        Dim dtDB As New DataTable


        'add category to control database
        Dim ocmd As New OleDbCommand

        'connection - control
        oconnMain = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
             ";Jet OLEDB:Database Password=<password>;")
        ' The variable named oconnMain is opened on gsCtrlDBFile here, and oconnControl below is
        ' opened on gsBaseDBFile.
        scmdString = "Insert INTO Category (CatNam) VALUES(?);"
        Dim ocmdMain2 = New OleDb.OleDbCommand(scmdString, oconnMain)

        Try
            oconnMain.Open()
            ocmd = New OleDb.OleDbCommand(scmdString, oconnMain)
            ocmd.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
            ocmd.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            oconnMain.Close()
        End Try
        ' Lets the window repaint between database writes, since all of them run on the UI thread.
        System.Windows.Forms.Application.DoEvents()

        'add category to base database
        ocmdMain = New OleDbCommand

        oconnControl = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsBaseDBFile & _
             ";Jet OLEDB:Database Password=<password>;")
        scmdString = "Insert INTO Category (CatNam) VALUES(?);"
        Dim ocmdControl2 = New OleDb.OleDbCommand(scmdString, oconnControl)

        Try
            oconnControl.Open()
            ocmdMain = New OleDb.OleDbCommand(scmdString, oconnControl)
            ocmdMain.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
            ocmdMain.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show(ex.Message, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        Finally
            oconnControl.Close()
        End Try
        System.Windows.Forms.Application.DoEvents()

        'do the same for all client databases
        odtaDB.Fill(dtDB)

        Dim sDBName As String
        Dim sDBFilePath As String

        Dim ocmd2 As OleDbCommand
        Dim oconn2 As Object

        'loop through all the client databases
        For Each drRow As DataRow In dtDB.Rows

            ' DBName is treated as a file name inside gsAppPath; for example "client1.mdb" becomes
            ' gsAppPath & "\client1.mdb".
            sDBName = drRow("DBName").ToString

            'set to current row DBName
            sDBFilePath = gsAppPath & "\" & sDBName

            'add category to client database
            ocmd2 = New OleDb.OleDbCommand

            'connection - client
            oconn2 = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDBFilePath & _
                 ";Jet OLEDB:Database Password=<password>;")
            scmdString = "Insert INTO Category (CatNam) VALUES(?);"
            Dim ocmd2b = New OleDb.OleDbCommand(scmdString, oconn2)

            Try
                oconn2.Open()
                ocmd2 = New OleDb.OleDbCommand(scmdString, oconn2)
                ocmd2.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
                ocmd2.ExecuteNonQuery()
            Catch ex As Exception
                MessageBox.Show(ex.Message, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                ' Exiting here skips the remaining client databases and the panel reset below,
                ' leaving the category panel open.
                Exit Sub
            Finally
                oconn2.Close()
            End Try
            System.Windows.Forms.Application.DoEvents()

        Next

        ' Shown only after every client database has accepted the insert.
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)


        'return to the items list page
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierNotes.Visible = False
        pnlSupplierReports.Visible = False
        pnlAttach.Visible = False
        pnlCatMnt.Visible = False

        mMode = ""

        ' Reloads the category combo from the control database, sorted by name, so the new
        ' category can be picked straight away.
        Dim Sconstring2 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
                 ";Jet OLEDB:Database Password=<password>;"
        Dim Ssqlstring2 As String = "SELECT CatID, CatNam FROM Category ORDER BY CatNam;"
        Dim Data_adapter2 As New OleDb.OleDbDataAdapter(Ssqlstring2, Sconstring2)
        Dim dt2 As New DataTable
        Data_adapter2.Fill(dt2)
        cboCategory.DataSource = dt2
        cboCategory.DisplayMember = "CatNam"
        cboCategory.ValueMember = "CatID"
        ' A value of -1 leaves no item chosen unless a category has ID -1, so the category check
        ' in btnPrintSup_Click still runs before the next ADD save.
        cboCategory.SelectedValue = -1


    End Sub

#End Region

End Class
