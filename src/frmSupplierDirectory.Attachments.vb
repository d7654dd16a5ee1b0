' Event handlers for the supplier directory form, working on the supplier selected in
' DataGridView1 and on the panels layered on the form. Supplier details are read from fixed cell
' positions of the current row, and cell 11 is used as the supplier ID for the attachment queries.
' Attachments are rows in the SupFiles table, edited through txtFilePath and txtDocDes; grdDocs is
' reloaded after each save or delete. The handlers also export suppliers to CSV, choose help
' topics and reports by the visible panel, and fill the client grid for the copy panel.
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmSupplierDirectory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Cell 6 of the current supplier row is sent to the default mail program as a mailto link.
    ''' Nothing happens when that cell is empty.
    ''' </summary>
    Private Sub btnEmail_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEmail.Click

        If DataGridView1.CurrentRow.Cells(6).Value <> "" Then
            Process.Start("mailto:" & DataGridView1.CurrentRow.Cells(6).Value)
        End If

    End Sub

    ''' <summary>
    ''' Cell 7 is passed unchanged to Process.Start, so the shell decides which program opens it,
    ''' usually the default browser for a web address.
    ''' </summary>
    Private Sub btnWebsite_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnWebsite.Click

        If DataGridView1.CurrentRow.Cells(7).Value <> "" Then
            Process.Start(DataGridView1.CurrentRow.Cells(7).Value)
        End If

    End Sub

    ''' <summary>
    ''' Builds a clipboard text from cells 8, 0, 2 and 3 of the current row, in that order, one
    ''' value per line. Empty cells are skipped. For example, if cell 8 is empty and cells 0, 2 and
    ''' 3 hold "A", "B" and "C", the clipboard gets "A", CR LF, "B", CR LF, "C".
    ''' </summary>
    Private Sub btnCopy_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCopy.Click
        ' ClipText decides whether a separator is needed: a CR LF is put before a value only when
        ' ClipText already holds text.
        Dim ClipText As String = ""

        If DataGridView1.CurrentRow.Cells(8).Value <> "" Then
            If ClipText <> "" Then
                ClipText = ClipText & Chr(13) & Chr(10) & DataGridView1.CurrentRow.Cells(8).Value
            Else
                ClipText = DataGridView1.CurrentRow.Cells(8).Value
            End If
        End If

        If DataGridView1.CurrentRow.Cells(0).Value <> "" Then
            If ClipText <> "" Then
                ClipText = ClipText & Chr(13) & Chr(10) & DataGridView1.CurrentRow.Cells(0).Value
            Else
                ClipText = DataGridView1.CurrentRow.Cells(0).Value
            End If
        End If

        If DataGridView1.CurrentRow.Cells(2).Value <> "" Then
            If ClipText <> "" Then
                ClipText = ClipText & Chr(13) & Chr(10) & DataGridView1.CurrentRow.Cells(2).Value
            Else
                ClipText = DataGridView1.CurrentRow.Cells(2).Value
            End If
        End If


        If DataGridView1.CurrentRow.Cells(3).Value <> "" Then
            If ClipText <> "" Then
                ClipText = ClipText & Chr(13) & Chr(10) & DataGridView1.CurrentRow.Cells(3).Value
            Else
                ClipText = DataGridView1.CurrentRow.Cells(3).Value
            End If
        End If

        ' The clipboard is only set when at least one of the four cells had text, so an all-empty
        ' row leaves the clipboard as it was.
        If ClipText <> "" Then
            My.Computer.Clipboard.SetText(ClipText)
        End If
    End Sub

    ''' <summary>
    ''' Cell 3 is escaped with Uri.EscapeDataString before it goes into the search query, so spaces,
    ''' ampersands and similar characters do not break the URL.
    ''' </summary>
    Private Sub btnGoogleMap_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGoogleMap.Click

        If DataGridView1.CurrentRow.Cells(3).Value <> "" Then
            Process.Start("http://www.google.com/search?num=100&hl=en&safe=off&q=" & Uri.EscapeDataString(DataGridView1.CurrentRow.Cells(3).Value.ToString) & "&btnG=Search&meta=")
        End If

    End Sub

    ''' <summary>
    ''' The main menu is given this form's position and size, then this form is disposed, so the
    ''' switch looks like one window changing its contents.
    ''' </summary>
    Private Sub btnMainMenu5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Top
        frmMainMenu.Left = Left
        frmMainMenu.Width = Width
        frmMainMenu.Height = Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Resets mMode to "" and makes the supplier list the only visible panel of the ones named
    ''' here, then refreshes it with DisplayData.
    ''' </summary>
    Private Sub btnBack4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack4.Click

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
    ''' The dialog's file name is copied into txtFilePath only when the user picks a file and
    ''' presses OK.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        ' The path is taken only when a file is chosen. If the dialog is cancelled, the box is
        ' left as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If


    End Sub

    ''' <summary>
    ''' Saves an attachment for the current supplier. Three checks come first: a path is given, the
    ''' file exists, and a description is entered. Then any SupFiles row with the same SupID and
    ''' FilePath is deleted and a new row is inserted. Saving the same file twice with a new
    ''' description therefore leaves one row, carrying the new description.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Not File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & Chr(13) & Chr(10) & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'delete any existing matched row
        'insert new row
        'fill GridView and make visible
        Dim oleDbCommand1 As New OleDb.OleDbCommand()
        ' Each query below opens this connection and closes it in a Finally block, so the
        ' connection is closed even when a command throws.
        Dim dbConn As Object = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' SupID comes from cell 11 of the current supplier row.
        Dim sql As String = "DELETE * FROM SupFiles WHERE SupID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value) & " AND FilePath = ?"
        Dim oleCmd As New OleDb.OleDbCommand(sql, dbConn)

        dbConn.Open()
        Try
            oleDbCommand1 = New OleDb.OleDbCommand(sql, dbConn)
            ' OleDb parameters are matched by position to the ? markers, not by name. The order of
            ' the AddWithValue calls must follow the order of the markers in the SQL.
            oleDbCommand1.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            oleDbCommand1.ExecuteNonQuery()
        Finally
            dbConn.Close()
        End Try

        ' The two parameters fill FilePath and then DocDes, matching the column list of the
        ' INSERT.
        sql = "INSERT INTO SupFiles (SupID, FilePath, DocDes) VALUES (" & Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value) & ",?,?)"
        oleCmd = New OleDb.OleDbCommand(sql, dbConn)

        dbConn.Open()
        Try
            oleDbCommand1 = New OleDb.OleDbCommand(sql, dbConn)
            oleDbCommand1.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            oleDbCommand1.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
            oleDbCommand1.ExecuteNonQuery()
        Finally
            dbConn.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Old columns are cleared before rebinding, so the hiding and header settings below act on
        ' the columns of the new table.
        grdDocs.Columns.Clear()
        Dim ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim strSelectFrom As String = "Select * from SupFiles WHERE SupID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)
        Dim dadCc As New OleDbDataAdapter(strSelectFrom, ConnectionString)
        Dim tblCc As New DataTable
        dadCc.Fill(tblCc)

        ' The grid is shown only when the supplier has at least one attachment. Columns 1 and 2
        ' are used as the file path and description, and grdDocs_CellClick reads them back at the
        ' same positions.
        If tblCc.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = tblCc
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Asks for confirmation, then removes the SupFiles row whose SupID and FilePath match the
    ''' current supplier and the path box. It then reloads grdDocs the same way as btnSaveDoc_Click
    ''' and clears both text boxes.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Answering No ends the handler before any database work is done.
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Dim oleDbCommand1 As New OleDb.OleDbCommand()
        Dim dbConn As Object = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        Dim sql As String = "DELETE * FROM SupFiles WHERE SupID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value) & " AND FilePath = ?"
        Dim oleCmd As New OleDb.OleDbCommand(sql, dbConn)

        dbConn.Open()
        Try
            oleDbCommand1 = New OleDb.OleDbCommand(sql, dbConn)
            oleDbCommand1.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            oleDbCommand1.ExecuteNonQuery()
        Finally
            dbConn.Close()
        End Try

        grdDocs.Columns.Clear()
        Dim ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim strSelectFrom As String = "Select * from SupFiles WHERE SupID = " & Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)
        Dim dadCc As New OleDbDataAdapter(strSelectFrom, ConnectionString)
        Dim tblCc As New DataTable
        dadCc.Fill(tblCc)

        If tblCc.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = tblCc
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        ' The boxes are emptied so the deleted path cannot be deleted or viewed again by mistake.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the file path and description of the clicked attachment row into the edit boxes. The
    ''' save, delete and view buttons all read those boxes.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick

        txtFilePath.Text = grdDocs.CurrentRow.Cells(1).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(2).Value

    End Sub

    ''' <summary>
    ''' Opens the attachment with the program associated with its file type. It first checks that
    ''' the path is given and that the file still exists on disk.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If Not File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & Chr(13) & Chr(10) & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Process.Start(txtFilePath.Text)

    End Sub

    ''' <summary>
    ''' Works like btnBack4_Click, but also hides pnlExport.
    ''' </summary>
    Private Sub btnBack5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack5.Click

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

    Private Sub btnMainMenu6_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu6.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Top
        frmMainMenu.Left = Left
        frmMainMenu.Width = Width
        frmMainMenu.Height = Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Exports suppliers to a CSV or text file the user chooses. The Suppliers table is read first,
    ''' and the export stops with a message when it has no rows. radExpAll writes nine columns per
    ''' supplier; radExpNam writes only name, address and postcode.
    ''' </summary>
    Private Sub btnExport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnExport.Click

        'check table for records

        Dim tblSup As New DataTable
        Dim dadSup As OleDbDataAdapter
        Dim ConnectionString As String
        Dim strSelectFrom As String

        ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        strSelectFrom = "Select * from Suppliers"
        dadSup = New OleDbDataAdapter(strSelectFrom, ConnectionString)

        dadSup.Fill(tblSup)

        If tblSup.Rows.Count = 0 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        SaveFileDialog1.Filter = "CSV Files|*.csv|Text Files|*.txt"
        If SaveFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub

        If SaveFileDialog1.FileName = "" Then
            MessageBox.Show("Please select a file.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' The rows below are appended with WriteAllText(..., True). Deleting an existing file
        ' first keeps them from being added after its old contents.
        If File.Exists(SaveFileDialog1.FileName) Then
            Kill(SaveFileDialog1.FileName)
        End If

        If radExpAll.Checked = True Then
            Dim writer1 As String

            ' The header line has a space after each comma, while the data rows below do not.
            writer1 = "Name, Address, Postcode, Telephone, Fax, Email, Website, MainContact, AdditionalContact" & Chr(13) & Chr(10)
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, writer1, True)

            For Each drSup As DataRow In tblSup.Rows
                ' The address is always wrapped in quotes, and any quote inside it is doubled. For
                ' example, 12 "Rose" Lane is written as "12 ""Rose"" Lane". That way commas in the
                ' address do not split the field.
                writer1 = CsvField(drSup.Item("SupNam").ToString) & ",""" & drSup.Item("SupAdd").ToString.Replace("""", """""") & _
                        """," & drSup.Item("SupPcd").ToString & _
                        "," & drSup.Item("SupTel").ToString & _
                        "," & drSup.Item("SupFax").ToString & _
                        "," & drSup.Item("SupMail").ToString & _
                        "," & drSup.Item("SupWeb").ToString & _
                        "," & CsvField(drSup.Item("SupCon").ToString) & _
                        "," & CsvField(drSup.Item("SupAddCon").ToString) & vbNewLine

                ' Each row is written with its own WriteAllText call, which appends to the file
                ' and so keeps the header and the earlier rows.
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, writer1, True)
            Next

        ElseIf radExpNam.Checked = True Then
            Dim writer1 As String

            writer1 = "Name, Address, Postcode" & Chr(13) & Chr(10)
            My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, writer1, True)

            For Each drSup As DataRow In tblSup.Rows
                ' Uses the same address quoting as the full export.
                writer1 = CsvField(drSup.Item("SupNam").ToString) & ",""" & _
                        drSup.Item("SupAdd").ToString.Replace("""", """""") & """," & _
                        drSup.Item("SupPcd").ToString & vbNewLine
                My.Computer.FileSystem.WriteAllText(SaveFileDialog1.FileName, writer1, True)
            Next

        End If

        MessageBox.Show(SaveFileDialog1.FileName & " created successfully.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

    ''' <summary>
    ''' Opens the help topic of the first visible panel, checked in the order written here. If
    ''' several panels are visible, the earlier check wins. If none of them is visible, no help is
    ''' shown.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        ' The help file path is set from gsHelpFile on every click, before any topic is opened.
        HelpProvider1.HelpNamespace = gsHelpFile
        If pnlSuppliers.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectory.htm")
        ElseIf pnlEstMnt.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectoryestmaint.htm")
        ElseIf pnlCatMnt.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectorycategorymaint.htm")
        ElseIf pnlExport.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectoryexport.htm")
        ElseIf pnlAttach.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectoryattach.htm")
        ElseIf pnlCopySup.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectorycopysupplier.htm")
        ElseIf pnlEstReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectoryestimatereps.htm")
        ElseIf pnlSupplierReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectoryreps.htm")
        ElseIf pnlSupplierNotes.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectorynotes.htm")
        ElseIf pnlSupMnt.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectorymaint.htm")
        ElseIf pnlSupEst.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectoryestimates.htm")
        End If
    End Sub

    ''' <summary>
    ''' Sets gsReportFile and gsFormula, then creates and shows a frmPreview. The formula SupID
    ''' &lt;&gt; 0 selects every supplier with a non-zero ID. Both radio buttons are checked
    ''' separately, so the report name and formula are set before each preview is created.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If radSup.Checked = True Then
            gsReportFile = "comsup.rpt"
            gsFormula = "{Suppliers.SupID} <> 0"
            Dim tbl As New frmPreview
            tbl.Show()
        End If

        If radSupNotes.Checked = True Then
            gsReportFile = "comsupnot.rpt"
            gsFormula = "{Suppliers.SupID} <> 0"
            Dim tbl As New frmPreview
            tbl.Show()
        End If

    End Sub

    ''' <summary>
    ''' gbReturnToMenu chooses where to go: False goes back to the form held in gFrmReturnTo, True
    ''' goes to the main menu. Either way the target takes this form's bounds and this form is
    ''' disposed.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        If gbReturnToMenu = False Then
            gFrmReturnTo.Show()
            gFrmReturnTo.Top = Top
            gFrmReturnTo.Left = Left
            gFrmReturnTo.Width = Width
            gFrmReturnTo.Height = Height
            Me.Dispose()
        Else
            frmMainMenu.Show()
            frmMainMenu.Top = Top
            frmMainMenu.Left = Left
            frmMainMenu.Width = Width
            frmMainMenu.Height = Height
            Me.Dispose()
        End If
    End Sub

    ''' <summary>
    ''' Saves the supplier being edited and then previews its report. In ADD mode a category is
    ''' required, and the new ID is read from miSupID after AddSupplier. In EDIT mode the ID comes
    ''' from cell 11 after UpdateSupplier. In any other mode lSupID stays 0, so the formula becomes
    ''' SupID = 0.
    ''' </summary>
    Private Sub btnPrintSup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSup.Click
        Dim lSupID As Long

        If mMode = "ADD" Then
            ' A category value of 0 stops the save and returns focus to the category box.
            If cboCategory.SelectedValue = 0 Then
                MessageBox.Show("A category must be specified", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCategory.Focus()
                Exit Sub
            Else
                AddSupplier()
            End If
            lSupID = miSupID
        ElseIf mMode = "EDIT" Then
            UpdateSupplier()
            lSupID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(11).Value)
        End If

        ' The report settings are set only after the supplier has been saved, so the formula uses
        ' the ID that is in use at this point.
        gsReportFile = "comsup.rpt"
        gsFormula = "{Suppliers.SupID} = " & lSupID
        Dim tbl As New frmPreview
        tbl.Show()

        ' After the preview opens, the form goes back to the supplier list with mMode cleared, and
        ' the list is refreshed.
        mMode = ""
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierReports.Visible = False
        DisplayData()

    End Sub

    ''' <summary>
    ''' Fills the supplier grid and the client grid before the copy panel is shown, so the panel
    ''' opens with current data.
    ''' </summary>
    Private Sub btnCopyToClientDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCopyToClientDB.Click

        FillSupplierGrid()
        FillClientGrid()
        pnlCopySup.Visible = True
        pnlCopySup.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
        pnlExport.Visible = False
        pnlSupplierReports.Visible = False

    End Sub

    ''' <summary>
    ''' Loads the ClientDBs rows whose DBCreated is 'Y', ordered by WedDat, into grdClients. It
    ''' shows only the Client and wedding date columns and adds a "Copy to" check box in front of
    ''' them. The table must have at least 24 columns, since columns 0 to 23 are set by index.
    ''' </summary>
    Public Sub FillClientGrid()
        ' Clearing the columns first removes the check box column added by an earlier call, so
        ' repeated calls do not add another one.
        grdClients.Columns.Clear()
        Dim strSelectFrom As String
        Dim ConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        strSelectFrom = "SELECT * FROM(ClientDBs) WHERE DBCreated = 'Y' ORDER BY WedDat;"
        Dim dad As New OleDbDataAdapter(strSelectFrom, ConnectionString)

        Dim chkColumn As DataGridViewCheckBoxColumn
        Dim tbl As New DataTable
        'fill data to datatable
        dad.Fill(tbl)

        grdClients.DataSource = tbl
        grdClients.Font = New Font("Arial", 10)
        ' Of the columns 0 to 23, only 2 and 5 stay visible.
        grdClients.Columns(0).Visible = False
        grdClients.Columns(1).Visible = False
        grdClients.Columns(3).Visible = False
        grdClients.Columns(4).Visible = False
        grdClients.Columns(6).Visible = False
        grdClients.Columns(7).Visible = False
        grdClients.Columns(8).Visible = False
        grdClients.Columns(9).Visible = False
        grdClients.Columns(10).Visible = False
        grdClients.Columns(11).Visible = False
        grdClients.Columns(12).Visible = False
        grdClients.Columns(13).Visible = False
        grdClients.Columns(14).Visible = False
        grdClients.Columns(15).Visible = False
        grdClients.Columns(16).Visible = False
        grdClients.Columns(17).Visible = False
        grdClients.Columns(18).Visible = False
        grdClients.Columns(19).Visible = False
        grdClients.Columns(20).Visible = False
        grdClients.Columns(21).Visible = False
        grdClients.Columns(22).Visible = False
        grdClients.Columns(23).Visible = False


        grdClients.Columns(0).HeaderText = "dbid"
        grdClients.Columns(1).HeaderText = "dbname"
        grdClients.Columns(2).HeaderText = "Client"
        grdClients.Columns(3).HeaderText = "Bride"
        grdClients.Columns(4).HeaderText = "Groom"
        grdClients.Columns(5).HeaderText = "Wedding Date"
        grdClients.Columns(6).HeaderText = "Address"

        ' The widths and read-only settings are applied while Client and Wedding Date are still at
        ' positions 2 and 5.
        grdClients.Columns(2).Width = 420
        grdClients.Columns(5).Width = 155

        grdClients.Columns(2).ReadOnly = True
        grdClients.Columns(5).ReadOnly = True

        chkColumn = New DataGridViewCheckBoxColumn
        chkColumn.HeaderText = "Copy to"
        chkColumn.Width = 80
        ' Inserting the check box at position 0 moves every bound column one place to the right.
        ' After this line, Client is at index 3 and Wedding Date at index 6.
        grdClients.Columns.Insert(0, chkColumn)
        ' The grid is made editable so the check boxes can be ticked, while the Client and date
        ' columns stay read-only through their own settings.
        grdClients.ReadOnly = False
    End Sub

End Class
