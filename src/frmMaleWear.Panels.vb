' Drives a male-wear form built from panels. It loads one MaleWear record, joined to its supplier
' name, into read-only controls, and it switches among the item, notes, attachments and reports
' panels. Notes and attached-file records are written to the Jet database at gsDBFile through
' OleDb commands that use positional ? parameters, while the category key mlCatID is joined into
' the SQL text. On the attachments panel, txtFilePath and txtDocDes hold the current selection: a
' grid click fills them, and the view, save and delete buttons read them. Report buttons set the
' shared gsReportFile and gsFormula and then open a new frmPreview.
Imports System.Data.OleDb

Partial Public Class frmMaleWear
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the item panel from the database and leaves it in view state, with inputs disabled and
    ''' only Update and Delete offered. It runs the same way whether or not a record exists; only
    ''' the control values differ.
    ''' </summary>
    Private Sub DisplayData()

        Dim objMyConnection As OleDbConnection
        Dim objMyDataAdapter As OleDbDataAdapter
        Dim strMyConnection As String
        Dim StrMySQL As String
        strMyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & gsDBFile & ";" _
                        & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        ' Because this is an inner join, a MaleWear row whose SupID has no match in Suppliers
        ' returns no rows, and the form then takes the blank branch below.
        StrMySQL = "SELECT MaleWear.*, Suppliers.SupNam " _
                   & "FROM MaleWear INNER JOIN Suppliers ON " _
                    & "MaleWear.SupID = Suppliers.SupID;"
        objMyDataAdapter = New OleDbDataAdapter(StrMySQL, strMyConnection)
        Dim objMyDataTable As New DataTable
        Dim objMyControl As Control
        Dim objMyRow As DataRow
        ' Clears mMode before loading, the same reset that btnBack3 and btnBack4 do when they
        ' return to this panel.
        mMode = ""
        ' The adapter opens and closes the connection itself inside Fill, so no explicit Open or
        ' Close is needed here.
        objMyDataAdapter.Fill(objMyDataTable)
        If objMyDataTable.Rows.Count <> 0 Then
            ' Only the first returned row is shown; any further rows are ignored.
            objMyRow = objMyDataTable.Rows(0)

            ' Picks the supplier entry by its value (SupID), not by its displayed name.
            cboSupplier.SelectedValue = objMyRow.Item("SupID")
            cboGroomHB.Text = objMyRow.Item("GroomHB")
            cboBMHB.Text = objMyRow.Item("BMHB")
            cboFotBHB.Text = objMyRow.Item("FotBHB")
            cboFotGHB.Text = objMyRow.Item("FotGHB")
            cboUsherHB.Text = objMyRow.Item("UsherHB")
            cboOtherHB.Text = objMyRow.Item("OtherHB")
            txtBMNum.Text = objMyRow.Item("BMNum")
            txtFotBNum.Text = objMyRow.Item("FotBNum")
            txtFotGNum.Text = objMyRow.Item("FotGNum")
            txtUsherNum.Text = objMyRow.Item("UsherNum")
            txtOtherNum.Text = objMyRow.Item("OtherNum")
            txtGroomDes.Text = objMyRow.Item("GroomDes")
            txtBMDes.Text = objMyRow.Item("BMDes")
            txtFotBDes.Text = objMyRow.Item("FotBDes")
            txtFotGDes.Text = objMyRow.Item("FotGDes")
            txtUsherDes.Text = objMyRow.Item("UsherDes")
            txtOtherDes.Text = objMyRow.Item("OtherDes")

            ' Each optional date follows the same rule. An empty stored value means no date, so
            ' the checkbox is cleared and the picker hidden; otherwise the picker is shown with
            ' the stored value. The same pattern repeats for FitDat, HireBkCon, DelDat and RetDat.
            If objMyRow.Item("PurDat") = "" Then
                chkPurDat.Checked = False
                datPurDat.Visible = False
            Else
                chkPurDat.Checked = True
                datPurDat.Visible = True
                datPurDat.Value = objMyRow.Item("PurDat")
            End If
            If objMyRow.Item("FitDat") = "" Then
                chkFitDat.Checked = False
                datFitDat.Visible = False
            Else
                chkFitDat.Checked = True
                datFitDat.Visible = True
                datFitDat.Value = objMyRow.Item("FitDat")
            End If
            If objMyRow.Item("HireBkCon") = "" Then
                chkHireBkCon.Checked = False
                datHireBkCon.Visible = False
            Else
                chkHireBkCon.Checked = True
                datHireBkCon.Visible = True
                datHireBkCon.Value = objMyRow.Item("HireBkCon")
            End If
            If objMyRow.Item("DelDat") = "" Then
                chkDelDat.Checked = False
                datDelDat.Visible = False
            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                datDelDat.Value = objMyRow.Item("DelDat")
            End If
            If objMyRow.Item("RetDat") = "" Then
                chkRetDat.Checked = False
                datRetDat.Visible = False
            Else
                chkRetDat.Checked = True
                datRetDat.Visible = True
                datRetDat.Value = objMyRow.Item("RetDat")
            End If

            cboDelCol.Text = objMyRow.Item("DelCol")
            txtDelWho.Text = objMyRow.Item("DelWho")
            txtRetWho.Text = objMyRow.Item("RetWho")
            txtDelInfo.Text = objMyRow.Item("DelInfo")
            txtNotes.Text = objMyRow.Item("MaleWearNotes")

        Else

            ' No row: every control is reset so that values from an earlier load do not remain on
            ' screen.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            cboGroomHB.SelectedIndex = -1
            cboBMHB.SelectedIndex = -1
            cboFotBHB.SelectedIndex = -1
            cboFotGHB.SelectedIndex = -1
            cboUsherHB.SelectedIndex = -1
            cboOtherHB.SelectedIndex = -1
            txtBMNum.Text = ""
            txtFotBNum.Text = ""
            txtFotGNum.Text = ""
            txtUsherNum.Text = ""
            txtOtherNum.Text = ""
            txtGroomDes.Text = ""
            txtBMDes.Text = ""
            txtFotBDes.Text = ""
            txtFotGDes.Text = ""
            txtUsherDes.Text = ""
            txtOtherDes.Text = ""
            chkPurDat.Checked = False
            datPurDat.Visible = False
            chkFitDat.Checked = False
            datFitDat.Visible = False
            chkHireBkCon.Checked = False
            datHireBkCon.Visible = False
            chkDelDat.Checked = False
            datDelDat.Visible = False
            chkRetDat.Checked = False
            datRetDat.Visible = False
            txtNotes.Text = ""

            cboDelCol.SelectedIndex = -1
            txtDelWho.Text = ""
            txtRetWho.Text = ""
            txtDelInfo.Text = ""


        End If

        ' Only direct children of pnlToDoItem are visited, so controls nested in a child container
        ' keep their state. Inputs are disabled and buttons enabled, which makes the record
        ' read-only until another action changes it.
        For Each objMyControl In pnlToDoItem.Controls
            If TypeOf (objMyControl) Is TextBox Then
                objMyControl.Enabled = False
            End If
            If TypeOf (objMyControl) Is ComboBox Then
                objMyControl.Enabled = False
            End If
            If TypeOf (objMyControl) Is CheckBox Then
                objMyControl.Enabled = False
            End If
            If TypeOf (objMyControl) Is DateTimePicker Then
                objMyControl.Enabled = False
            End If
            If TypeOf (objMyControl) Is Button Then
                objMyControl.Enabled = True
            End If
        Next

        ' View-state buttons: Update and Delete are shown, and Save and Cancel are hidden and
        ' disabled.
        btnUpdate.Visible = True
        btnUpdate.Enabled = True
        btnSave.Visible = False
        btnSave.Enabled = False
        btnCancel.Visible = False
        btnCancel.Enabled = False
        btnDelete.Visible = True
        btnDelete.Enabled = True

    End Sub


    ''' <summary>
    ''' Shows frmToDoList with this form's position and size, so the switch looks like one window,
    ''' and then disposes this form. The other main-menu buttons repeat this exact hand-off.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Returns from the reports panel to the item panel.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Both panels end up visible, but the item panel is brought to the front and sits on top.
    ''' picBoxHELP_Click checks the item panel first, so it gives the item topic in this state.
    ''' </summary>
    Private Sub frmMaleWear_Shown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Shown


        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True


    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Hides every other panel so that only reports remain visible.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub

    ''' <summary>
    ''' Resets mMode and goes back to the item panel, hiding notes and reports. pnlAttach is left as
    ''' it is.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
    End Sub

    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Saves txtNotes into MaleWearNotes. A row count of zero is taken to mean there is no
    ''' male-wear record yet.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim objMyCommand As New OleDbCommand
        Dim cnn As Object
        Dim strMySQL As String, objMyCommand1 As OleDbCommand
        cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & gsDBFile & ";" _
        & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        ' There is no WHERE clause, so the notes are written to every MaleWear row. The count can
        ' only be zero when the table is empty.
        strMySQL = "UPDATE MaleWear " _
        & "SET MaleWearNotes = ?"
        objMyCommand1 = New OleDbCommand(strMySQL, cnn)
        Dim intRows As Integer
        cnn.Open()
        ' Finally closes the connection even if ExecuteNonQuery throws; that exception still
        ' reaches the caller and no message is shown.
        Try
            objMyCommand = New OleDbCommand(strMySQL, cnn)
            ' OleDb binds parameters by position, not by name, so this single value fills the only
            ' ?.
            objMyCommand.Parameters.AddWithValue("@MaleWearNotes", txtNotes.Text)
            intRows = objMyCommand.ExecuteNonQuery()
        Finally
            cnn.Close()
        End Try
        If intRows = 0 Then
            MessageBox.Show("Please save the male wear details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

    End Sub



    ''' <summary>
    ''' Shows the notes panel alone.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
    End Sub

    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        ' Runs the notes save first so that the report sees the current text. If the save only
        ' warns, it still returns here and the preview opens anyway.
        btnSaveNotes.PerformClick()
        gsReportFile = "notmale.rpt"
        gsFormula = ""
        Dim frmPreview As New frmPreview
        frmPreview.Show()
    End Sub



    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click


        Dim objMyConnection As OleDbConnection
        Dim objMyDataAdapter As OleDbDataAdapter
        Dim strMyConnection As String
        Dim StrMySQL As String
        strMyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & gsDBFile & ";" _
                        & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        StrMySQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        objMyDataAdapter = New OleDbDataAdapter(StrMySQL, strMyConnection)
        Dim objMyDataTable As New DataTable
        objMyDataAdapter.Fill(objMyDataTable)
        If objMyDataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = objMyDataTable
            ' With Select *, columns are bound by position. The first two are hidden, and
            ' positions 2 and 3 are taken as file path and description, matching the order of the
            ' INSERT below and the cell indexes that grdDocs_CellClick reads.
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False
        End If
        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlToDoItem.Visible = False
        pnlNotes.Visible = False
        pnlReports.Visible = False

        ' Clears the selection boxes so that no earlier choice carries over into view, save or
        ' delete.
        txtFilePath.Text = ""
        txtDocDes.Text = ""


    End Sub

    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Returns to the item panel, hiding all three other panels.
    ''' </summary>
    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        ' The box takes FileName only when the dialog is closed with OK.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Attaches a file to the category after three checks, in order: a path is given, the file
    ''' exists on disk, and a description is entered. The first check that fails shows its warning
    ''' and stops.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim objMyCommand As New OleDbCommand
        Dim cnn As Object
        Dim strMySQL As String, objMyCommand1 As OleDbCommand
        cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" _
       & "Data Source=" & gsDBFile & ";" _
       & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & vbNewLine & _
                             "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' From here on a runtime error jumps to the handler at the end, which closes the
        ' connection and reports that the file was not attached.
        On Error GoTo SaveDocError
        ' Removes any earlier record for the same category and path before inserting. Attaching
        ' the same file again therefore replaces its description instead of adding a second row.
        strMySQL = "DELETE * " _
           & "FROM ToDoFiles " _
           & "WHERE CatID = " & mlCatID _
           & " AND FilePath = ?"
        objMyCommand1 = New OleDbCommand(strMySQL, cnn)
        cnn.Open()
        objMyCommand = New OleDbCommand(strMySQL, cnn)
        objMyCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        objMyCommand.ExecuteNonQuery()
        ' The connection is closed after each statement and reopened for the next.
        cnn.Close()
        ' mlCatID goes into the SQL text directly, while the path and description are bound in
        ' order to the two ? markers.
        strMySQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) " _
          & "VALUES (" & mlCatID & "," _
                & "?," _
                & "?)"
        objMyCommand1 = New OleDbCommand(strMySQL, cnn)
        cnn.Open()
        objMyCommand = New OleDbCommand(strMySQL, cnn)
        objMyCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        objMyCommand.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        objMyCommand.ExecuteNonQuery()
        cnn.Close()
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

        ' After a successful save, the existing grid columns are dropped and the grid is rebound
        ' to a fresh query, so the new attachment appears in the list.
        grdDocs.Columns.Clear()
        Dim objMyConnection As OleDbConnection
        Dim objMyDataAdapter As OleDbDataAdapter
        Dim strMyConnection As String
        Dim strMySQLSelect As String
        strMyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & gsDBFile & ";" _
                        & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        strMySQLSelect = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        objMyDataAdapter = New OleDbDataAdapter(strMySQLSelect, strMyConnection)
        Dim objMyDataTable As New DataTable
        objMyDataAdapter.Fill(objMyDataTable)
        If objMyDataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = objMyDataTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False
        End If
        ' Stops here on success so that the error handler below runs only when a jump reaches it.
        Exit Sub

SaveDocError:
        cnn.Close()
        MessageBox.Show("The file could not be attached." & vbNewLine & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    ''' <summary>
    ''' Deletes only the database record for the selected path in this category; the file itself
    ''' stays on disk. It first needs a selected path, then a Yes answer to the confirmation.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If
        Dim objMyCommand As New OleDbCommand
        Dim cnn As Object
        Dim strMySQL As String, objMyCommand1 As OleDbCommand
        cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" _
       & "Data Source=" & gsDBFile & ";" _
       & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")
        ' Same statement as the first step of btnSaveDoc_Click, and the path is bound the same
        ' way.
        strMySQL = "DELETE * " _
                   & "FROM ToDoFiles " _
                   & "WHERE CatID = " & mlCatID _
                   & " AND FilePath = ?"
        objMyCommand1 = New OleDbCommand(strMySQL, cnn)
        cnn.Open()
        Try
            objMyCommand = New OleDbCommand(strMySQL, cnn)
            objMyCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            objMyCommand.ExecuteNonQuery()
        Finally
            cnn.Close()
        End Try

        ' Refreshes the grid as btnSaveDoc_Click does. If the deleted record was the last one, the
        ' grid is hidden.
        grdDocs.Columns.Clear()
        Dim objMyConnection As OleDbConnection
        Dim objMyDataAdapter As OleDbDataAdapter
        Dim strMyConnection As String
        Dim strMySQLSelect As String
        strMyConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & gsDBFile & ";" _
                        & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        strMySQLSelect = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        objMyDataAdapter = New OleDbDataAdapter(strMySQLSelect, strMyConnection)
        Dim objMyDataTable As New DataTable
        objMyDataAdapter.Fill(objMyDataTable)
        If objMyDataTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = objMyDataTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False
        End If

        ' Clears the selection because the deleted record no longer exists.
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the clicked row's path and description into the boxes that view, save and delete
    ''' read, using the same column positions that btnAttFil_Click labels.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    ''' <summary>
    ''' Checks that a path is selected and still exists on disk, then hands it to the shell. The
    ''' shell opens it with whatever program is associated with its file type.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbNewLine & _
                             "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        System.Diagnostics.Process.Start(txtFilePath.Text)


    End Sub



    ''' <summary>
    ''' Opens the help topic for the first visible panel, checked in this order: item, attachments,
    ''' notes, reports. For example, after Shown both the item and reports panels are visible, and
    ''' the item topic wins. If no panel is visible, no help is shown.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        If pnlToDoItem.Visible Then

            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listinfo.htm")
        ElseIf pnlAttach.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listfiles.htm")
        ElseIf pnlNotes.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listnotes.htm")
        ElseIf pnlReports.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listreps.htm")
        End If
    End Sub

    ''' <summary>
    ''' Each option is tested on its own, so every checked option opens its own preview with its
    ''' report file and an empty formula. If none is checked, nothing opens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        If rad1.Checked = True Then


            gsReportFile = "male.rpt"
            gsFormula = ""
            Dim frmPreward As New frmPreview

            frmPreward.Show()

        End If
        If rad2.Checked = True Then

            gsReportFile = "supmale.rpt"
            gsFormula = ""
            Dim frmPreward As New frmPreview
            frmPreward.Show()

        End If
        If rad3.Checked = True Then


            gsReportFile = "cosmale.rpt"
            gsFormula = ""
            Dim frmPreward As New frmPreview

            frmPreward.Show()

        End If

    End Sub

    ''' <summary>
    ''' Keeps the delivery-date picker visible only while its checkbox is ticked. The handler also
    ''' runs when DisplayData changes Checked, which agrees with the visibility DisplayData sets.
    ''' </summary>
    Private Sub chkDelDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelDat.CheckedChanged
        If chkDelDat.Checked = True Then
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same rule for the return-date picker and its checkbox.
    ''' </summary>
    Private Sub chkRetDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkRetDat.CheckedChanged
        If chkRetDat.Checked = True Then
            datRetDat.Visible = True
        Else
            datRetDat.Visible = False
        End If
    End Sub

End Class
