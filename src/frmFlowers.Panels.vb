Imports System.Data.OleDb
Imports VB = Microsoft.VisualBasic
Partial Public Class frmFlowers
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the item panel from the database and returns it to read-only view mode. Only the first
    ''' row of the joined result is shown, so any further Flowers rows are never displayed. Because
    ''' the join is inner, a Flowers row whose SupID has no match in Suppliers returns nothing, and
    ''' the panel is then shown empty.
    ''' </summary>
    Private Sub DisplayData()
        Dim cnCN As OleDbConnection
        Dim daAd As OleDbDataAdapter
        Dim sQry As String
        Dim sConnet As String
        Dim snapDisp As DataTable
        Dim drRows As DataRow
        Dim oneCont As Control

        'Open the database
        sConnet = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        'SQL QUERY
        sQry = "SELECT Flowers.*, Suppliers.SupNam FROM Flowers INNER JOIN Suppliers ON Flowers.SupID = Suppliers.SupID;"
        ' Establish a DataAdapter to fill the datatable
        daAd = New OleDbDataAdapter(sQry, sConnet)
        ' Establish dataTable to hold the data
        snapDisp = New DataTable

        ' Clearing mMode puts the form back into its no-edit state before the data is shown;
        ' btnBack3 and btnBack4 clear it the same way.
        mMode = ""
        'Open the recordset
        daAd.Fill(snapDisp)
        'Display the data if recordset has records
        If snapDisp.Rows.Count <> 0 Then
            drRows = snapDisp.Rows(0)
            ' The supplier combo is matched by its SupID value, not by the SupNam text the query
            ' also fetches.
            cboSupplier.SelectedValue = drRows("SupID")
            txtBBouNum.Text = drRows("BBouNum")
            txtBMBouNum.Text = drRows("BMBouNum")
            txtFGPosNum.Text = drRows("FGPosNum")
            txtButNum.Text = drRows("ButNum")
            txtRegNum.Text = drRows("RegNum")
            txtRecNum.Text = drRows("RecNum")
            txtTableNum.Text = drRows("TableNum")
            txtCakeNum.Text = drRows("CakeNum")
            txtAltarNum.Text = drRows("AltarNum")
            txtPewNum.Text = drRows("PewNum")
            txtBBouDes.Text = drRows("BBouDes")
            txtBMBouDes.Text = drRows("BMBouDes")
            txtFGPosDes.Text = drRows("FGPosDes")
            txtButDes.Text = drRows("ButDes")
            txtRegDes.Text = drRows("RegDes")
            txtRecDes.Text = drRows("RecDes")
            txtTableDes.Text = drRows("TableDes")
            txtCakeDes.Text = drRows("CakeDes")
            txtAltarDes.Text = drRows("AltarDes")
            txtPewDes.Text = drRows("PewDes")
            ' A blank stored date means that step has not happened, so the box is unticked and its
            ' picker hidden; otherwise the stored text is parsed with CDate into the picker. The
            ' same rule is repeated for all four dates below.
            If drRows("ConDat") = "" Then
                chkConDat.Checked = False
                datConDat.Visible = False
            Else
                chkConDat.Checked = True
                datConDat.Visible = True
                datConDat.Value = CDate(drRows("ConDat"))
            End If
            If drRows("ProvBkDat") = "" Then
                chkProvBkDat.Checked = False
                datProvBkDat.Visible = False
            Else
                chkProvBkDat.Checked = True
                datProvBkDat.Visible = True
                datProvBkDat.Value = CDate(drRows("ProvBkDat"))
            End If
            If drRows("BkCon") = "" Then
                chkBkCon.Checked = False
                datBkCon.Visible = False
            Else
                chkBkCon.Checked = True
                datBkCon.Visible = True
                datBkCon.Value = CDate(drRows("BkCon"))
            End If
            If drRows("DelDat") = "" Then
                chkDelDat.Checked = False
                datDelDat.Visible = False
            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                datDelDat.Value = CDate(drRows("DelDat"))
            End If
            cboDelCol.Text = drRows("DelCol")
            txtDelWho.Text = drRows("DelWho")
            txtDelInfo.Text = drRows("DelInfo")
            txtNotes.Text = drRows("FlowerNotes")
        Else
            'Record set empty, therefore display as empty
            'Supplier bookings
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtBBouNum.Text = ""
            txtBMBouNum.Text = ""
            txtFGPosNum.Text = ""
            txtButNum.Text = ""
            txtRegNum.Text = ""
            txtRecNum.Text = ""
            txtTableNum.Text = ""
            txtCakeNum.Text = ""
            txtAltarNum.Text = ""
            txtPewNum.Text = ""
            txtBBouDes.Text = ""
            txtBMBouDes.Text = ""
            txtFGPosDes.Text = ""
            txtButDes.Text = ""
            txtRegDes.Text = ""
            txtRecDes.Text = ""
            txtTableDes.Text = ""
            txtCakeDes.Text = ""
            txtAltarDes.Text = ""
            txtPewDes.Text = ""
            'Contact with supplier
            chkConDat.Checked = False
            datConDat.Visible = False
            'Prov contract booking
            chkProvBkDat.Checked = False
            datProvBkDat.Visible = False
            'Booking confirmation
            chkBkCon.Checked = False
            datBkCon.Visible = False
            'Items delivered
            chkDelDat.Checked = False
            datDelDat.Visible = False
            cboDelCol.SelectedIndex = -1
            txtDelWho.Text = ""
            txtDelInfo.Text = ""
            txtNotes.Text = ""
        End If

        'General

        For Each oneCont In Me.pnlToDoItem.Controls
            ' Within pnlToDoItem each text, combo, check and date input is disabled while each
            ' Button is enabled, so the panel is view-only but its buttons still work. Only direct
            ' children of the panel are visited, so inputs inside a nested container are not
            ' changed by this loop.
            If TypeOf oneCont Is TextBox Then
                oneCont.Enabled = False
            End If
            If TypeOf oneCont Is ComboBox Then
                oneCont.Enabled = False
            End If
            If TypeOf oneCont Is CheckBox Then
                oneCont.Enabled = False
            End If
            If TypeOf oneCont Is DateTimePicker Then
                oneCont.Enabled = False
            End If
            If TypeOf oneCont Is Button Then
                oneCont.Enabled = True
            End If
        Next
        ' Update and Delete are shown and Save and Cancel hidden, which marks view mode. These are
        ' set after the loop, so their state holds even if the buttons sit inside the panel.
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
    ''' Shows frmToDoList at this form's exact position and size, then disposes this form.
    ''' btnMainMenu, btnMainMenu4 and btnMainMenu5 repeat the same steps from the other panels.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Going back from reports hides only pnlReports, so any other panel left visible stays visible
    ''' beneath the item panel.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' On first display both the item and reports panels are visible, with the item panel on top.
    ''' picBoxHELP_Click checks pnlToDoItem first, so help still opens the item topic.
    ''' </summary>
    Private Sub frmFlowers_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True
    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Each panel button shows one panel, brings it to the front and hides the others it sets. This
    ''' is what lets picBoxHELP_Click find the active panel by visibility.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnReports.Click
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub

    ''' <summary>
    ''' Going back from notes also clears mMode, as DisplayData does, so returning to the item panel
    ''' leaves no edit mode pending.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
    End Sub

    Private Sub btnMainMenu4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the notes text to FlowerNotes through a parameter, so quotes or line breaks in the
    ''' notes need no escaping. The statement has no WHERE clause and so applies to every Flowers
    ''' row. lRows is therefore 0 only when the table has no rows, which is why that case asks for
    ''' the flower details to be saved first.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim daComm1 As New OleDbCommand
        Dim cnCN As Object
        Dim daComm As OleDbCommand
        Dim sUpdate As String
        Dim sCommand As String
        Dim sConnet As String

        sConnet = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        cnCN = New OleDbConnection(sConnet)

        sUpdate = "UPDATE Flowers SET FlowerNotes = ?"
        daComm = New OleDbCommand(sUpdate, cnCN)

        Dim lRows As Integer
        cnCN.Open()
        ' Finally closes the connection on both paths. After the Exit Sub in Catch, the row-count
        ' check and the success message are skipped.
        Try
            daComm1 = New OleDbCommand(sUpdate, cnCN)
            daComm1.Parameters.AddWithValue("@FlowerNotes", txtNotes.Text)
            lRows = daComm1.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("The notes could not be saved." & vbCrLf & ex.Message, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            cnCN.Close()
        End Try

        If lRows = 0 Then
            MessageBox.Show("Please save the flower details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub

    ''' <summary>
    ''' Same panel-switch pattern as btnReports_Click, here bringing the notes panel to the front.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' PerformClick runs btnSaveNotes_Click synchronously, so the notes are written and its message
    ''' boxes answered before the report opens. The preview is shown even if that save failed.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click

        'Save data in case not saved
        btnSaveNotes.PerformClick()

        ' The report name and an empty formula go into shared globals before frmPreview is created
        ' and shown; btnPrint_Click follows the same order.
        gsReportFile = "notflowers.rpt"
        gsFormula = ""
        Dim frmPreview As New frmPreview 'Dimension the report
        frmPreview.Show()

    End Sub

    Private Sub btnAttFil_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim cnCN As OleDbConnection
        Dim daAd As OleDbDataAdapter
        Dim sQry As String
        Dim sConnet As String

        sConnet = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sQry = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        daAd = New OleDbDataAdapter(sQry, sConnet)
        'Establish datatable
        Dim snapPers As DataTable
        snapPers = New DataTable
        'Open the recordset
        daAd.Fill(snapPers)

        If snapPers.Rows.Count <> 0 Then
            grdDocs.Visible = True
            'Load the recordset details to the grid
            grdDocs.DataSource = snapPers
            'Hide the first two columns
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

        ' The entry boxes are cleared each time the panel opens, so a path from an earlier visit
        ' is not carried over.
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub

    Private Sub btnMainMenu5_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnBack4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Checks run in order and the first failure shows its message and stops: a path must be given,
    ''' the file must exist on disk at that moment, and a description must be entered. Only the path
    ''' and description are stored, not the file's contents, so the attachment depends on the file
    ''' staying at that path.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If System.IO.File.Exists(txtFilePath.Text) <> True Then
            MessageBox.Show("The selected file to attach does not exist." & vbCr & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim cnCN2 As OleDbConnection
        Dim daComm2 As OleDbCommand
        Dim sDel As String
        Dim daAd2 As OleDbDataAdapter
        Dim sQry2 As String
        Dim sConnet2 As String

        Dim daComm1 As New OleDbCommand
        Dim cnCN As Object
        Dim daComm As OleDbCommand
        Dim sCommand As String
        Dim sConnet As String

        sConnet = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        cnCN = New OleDbConnection(sConnet)

        ' The delete and the insert run in one transaction; if either raises an error, both are
        ' undone, the existing row is kept and no success message is shown.
        Dim txTrans As OleDbTransaction = Nothing
        ' From here, any runtime error jumps to SaveFailed, including a failure to open the
        ' connection or to begin the transaction.
        On Error GoTo SaveFailed
        ' Deleting any row with the same CatID and path before inserting makes a repeat attach
        ' replace the earlier row. For example, attaching the same file twice with a new
        ' description leaves one row that carries the new description.
        sDel = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        daComm2 = New OleDbCommand(sDel, cnCN)
        cnCN.Open()
        txTrans = cnCN.BeginTransaction()
        daComm1 = New OleDbCommand(sDel, cnCN)
        daComm1.Transaction = txTrans
        daComm1.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        daComm1.ExecuteNonQuery()

        sCommand = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & mlCatID & ",?,?)"
        daComm = New OleDbCommand(sCommand, cnCN)
        'Execute the command
        daComm1 = New OleDbCommand(sCommand, cnCN)
        daComm1.Transaction = txTrans
        daComm1.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        daComm1.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        daComm1.ExecuteNonQuery()
        txTrans.Commit()
        'Close the connection
        cnCN.Close()
        ' Error handling is switched off once the commit has happened, so an error while reloading
        ' the grid is not reported as a failed attach.
        On Error GoTo 0

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Drops the columns from the earlier binding, so the new DataSource generates a fresh set
        ' in table order and positions 0 to 3 line up again.
        grdDocs.Columns.Clear()

        sConnet2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sQry2 = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        daAd2 = New OleDbDataAdapter(sQry2, sConnet2)
        'Establish datatable
        Dim snapPers2 As DataTable
        snapPers2 = New DataTable
        'Open the recordset
        daAd2.Fill(snapPers2)

        If snapPers2.Rows.Count <> 0 Then
            grdDocs.Visible = True
            'Load the recordset details to the grid
            grdDocs.DataSource = snapPers2
            'Hide the first two columns
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
        Exit Sub

SaveFailed:
        ' Closing the connection rolls back the uncommitted delete and insert.
        cnCN.Close()
        MessageBox.Show("The file could not be attached.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
    End Sub

    Private Sub btnDeleteDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Dim cnCN2 As OleDbConnection
        Dim daComm2 As OleDbCommand
        Dim sDel As String
        Dim daAd2 As OleDbDataAdapter
        Dim sQry2 As String
        Dim sConnet2 As String

        Dim daComm1 As New OleDbCommand
        Dim cnCN As Object
        Dim daComm As OleDbCommand
        Dim sCommand As String
        Dim sConnet As String

        sConnet = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        cnCN = New OleDbConnection(sConnet)

        sDel = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        daComm2 = New OleDbCommand(sDel, cnCN)
        cnCN.Open()
        Try
            daComm1 = New OleDbCommand(sDel, cnCN)
            daComm1.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            daComm1.ExecuteNonQuery()
        Catch ex As Exception
            MessageBox.Show("The file could not be deleted." & vbCrLf & ex.Message, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        Finally
            cnCN.Close()
        End Try

        ' The grid is reloaded the same way as after a save. The entry boxes are then cleared,
        ' because the row they showed is gone.
        grdDocs.Columns.Clear()

        sConnet2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sQry2 = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        daAd2 = New OleDbDataAdapter(sQry2, sConnet2)
        'Establish datatable
        Dim snapPers2 As DataTable
        snapPers2 = New DataTable
        'Open the recordset
        daAd2.Fill(snapPers2)

        If snapPers2.Rows.Count <> 0 Then
            grdDocs.Visible = True
            'Load the recordset details to the grid
            grdDocs.DataSource = snapPers2
            'Hide the first two columns
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub

    ''' <summary>
    ''' Copies the clicked row's path and description into the entry boxes, which btnSaveDoc,
    ''' btnDeleteDoc and btnViewDoc all read. It uses CurrentRow rather than the row index carried
    ''' in e.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    ''' <summary>
    ''' Checks that a path is given and that the file still exists. It then passes the path to
    ''' Process.Start, so the file opens in the program the system associates with its type.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If System.IO.File.Exists(txtFilePath.Text) <> True Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Process.Start(txtFilePath.Text)
    End Sub

    ''' <summary>
    ''' Chooses a help topic from the first visible panel, checked in the order items, attachments,
    ''' notes, reports. Panels can be visible together behind the front one, so this order decides
    ''' the topic; with none visible, no help opens.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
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

    ''' <summary>
    ''' Each ticked option sets its own report file and opens its own preview; with no option
    ''' ticked, nothing opens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        '///////////////////////////////////////////
        '// Purpose: Display report if selected  ///
        '///////////////////////////////////////////

        If rad1.Checked = True Then
            gsReportFile = "flowers.rpt"
            gsFormula = ""
            Dim frmPreview As New frmPreview 'Dimension the report
            frmPreview.Show()
        End If

        If rad2.Checked = True Then
            gsReportFile = "supflowers.rpt"
            gsFormula = ""
            Dim frmPreview As New frmPreview 'Dimension the report
            frmPreview.Show()
        End If
        If rad3.Checked = True Then
            gsReportFile = "cosflowers.rpt"
            gsFormula = ""
            Dim frmPreview As New frmPreview 'Dimension the report
            frmPreview.Show()
        End If

    End Sub

    ''' <summary>
    ''' Shows the date picker only while its box is ticked, matching how DisplayData sets the pair.
    ''' Unticking hides the picker but leaves its value as it was.
    ''' </summary>
    Private Sub chkProvBkDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProvBkDat.CheckedChanged
        If chkProvBkDat.Checked = True Then
            datProvBkDat.Visible = True
        Else
            datProvBkDat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same visibility rule as chkProvBkDat_CheckedChanged, here for the booking confirmation date.
    ''' </summary>
    Private Sub chkBkCon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBkCon.CheckedChanged
        If chkBkCon.Checked = True Then
            datBkCon.Visible = True
        Else
            datBkCon.Visible = False
        End If
    End Sub

End Class
