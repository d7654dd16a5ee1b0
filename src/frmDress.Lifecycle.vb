Imports System.Data.OleDb
Imports System.IO
Partial Public Class frmDress
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs every time the form gains focus, not just once, so gsReportType is set back to Client
    ''' each time the user returns to this window.
    ''' </summary>
    Private Sub frmDress_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        gsReportType = "Client"

    End Sub

    Private Sub frmDress_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        mlCatID = 16
        Label1.Text = "Wedding and Bridesmaid Dresses"
        lblSupNam.Text = "Wedding and Bridesmaid Dresses"
        lblSupNam2.Text = "Wedding and Bridesmaid Dresses"
        Label3.Text = "Wedding and Bridesmaid Dresses Reports"
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        ' With no wedding date, the date label is cleared and the heading keeps two lines;
        ' otherwise a third line is added, e.g. glDaysLeft = 30 ends it with "(30 days to go)".
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        Dim sConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' Suppliers are sorted by name for display, while SupID is the bound value, so the Dress
        ' row's SupID selects its supplier in DisplayData.
        Dim sqlCommand As String = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        Dim myDBAdapter As OleDbDataAdapter = New OleDbDataAdapter(sqlCommand, sConnectionString)
        Dim myDBTable As DataTable = New DataTable()
        myDBAdapter.Fill(myDBTable)
        cboSupplier.DataSource = myDBTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' This is a placeholder selection only: DisplayData, called next, either sets the saved
        ' supplier or clears the list.
        cboSupplier.SelectedValue = -1
        DisplayData()

        Me.BackColor = Color.FromArgb(255, 240, 245)
        ' Only direct children of the form are recoloured; labels and buttons inside panels keep
        ' their designer colours, although the panels themselves take the form colour.
        For Each c As Control In Me.Controls
            If ((TypeOf c Is Label)) Then
                c.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If ((TypeOf c Is Panel)) Then
                c.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If ((TypeOf c Is Button)) Then
                c.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next

        ' Only direct children of pnlToDoItem are disabled, so inputs nested in other containers
        ' inside that panel stay enabled. DisplayData has already done this pass.
        For Each c As Control In pnlToDoItem.Controls
            If ((TypeOf c Is TextBox)) Then
                c.Enabled = False
            End If
            If ((TypeOf c Is ComboBox)) Then
                c.Enabled = False
            End If
            If ((TypeOf c Is CheckBox)) Then
                c.Enabled = False
            End If
            If ((TypeOf c Is DateTimePicker)) Then
                c.Enabled = False
            End If
        Next

    End Sub

    Private Sub frmDress_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If pnlToDoItem.Visible = False Then
            End
        Else
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            Else
                End
            End If
        End If
    End Sub

    ''' <summary>
    ''' Loads the dress record into the item panel and leaves the panel in its read-only state, with
    ''' Update and Delete offered and Save and Cancel hidden.
    ''' </summary>
    Private Sub DisplayData()

        Dim sConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' The INNER JOIN drops any Dress row whose SupID has no matching supplier, and such a row
        ' is then shown as a blank new record.
        Dim sqlCommand As String = "SELECT Dress.*, Suppliers.SupNam FROM Dress INNER JOIN Suppliers ON Dress.SupID = Suppliers.SupID;"
        Dim myDBAdapter As OleDbDataAdapter = New OleDbDataAdapter(sqlCommand, sConnectionString)
        Dim myDBTable As DataTable = New DataTable()
        ' Clearing mMode here means any reload also ends whatever mode the form was in.
        mMode = ""
        myDBAdapter.Fill(myDBTable)

        Dim myDBRow As DataRow
        'there should only be one row

        If myDBTable.Rows.Count = 0 Then
            'this is a new record
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            ' With no record, every cost, count and description box is emptied so that no values
            ' from a previous display remain.
            txtBDressCos.Text = ""
            txtBDressDes.Text = ""
            txtBVeilCos.Text = ""
            txtBVeilDes.Text = ""
            txtBTiaCos.Text = ""
            txtBTiaDes.Text = ""
            txtBShoeCos.Text = ""
            txtBShoeDes.Text = ""
            txtBJewelCos.Text = ""
            txtBJewelDes.Text = ""
            txtBLinCos.Text = ""
            txtBLinDes.Text = ""
            txtBHairCos.Text = ""
            txtBHairDes.Text = ""
            txtBMDressCos.Text = ""
            txtBMDressNum.Text = ""
            txtBMDressDes.Text = ""
            txtBMShoeCos.Text = ""
            txtBMShoeNum.Text = ""
            txtBMShoeDes.Text = ""
            txtBMJewelCos.Text = ""
            txtBMJewelNum.Text = ""
            txtBMJewelDes.Text = ""
            txtBMHairCos.Text = ""
            txtBMHairNum.Text = ""
            txtBMHairDes.Text = ""

            ' Each date has a check box and a picker that go together: the picker is shown only
            ' while its box is ticked, so both are reset together.
            chkOrdDat.Checked = False
            chkOrdDat2.Checked = False
            chkFitDat.Checked = False
            chkFitDat2.Checked = False
            chkAltDat.Checked = False
            chkAltFitDat.Checked = False
            chkAltDat2.Checked = False
            chkAltFitDat2.Checked = False
            chkDelDat.Checked = False

            datOrdDat.Visible = False
            datOrdDat2.Visible = False
            datFitDat.Visible = False
            datFitDat2.Visible = False
            datAltDat.Visible = False
            datAltFitDat.Visible = False
            datAltDat2.Visible = False
            datAltFitDat2.Visible = False
            datDelDat.Visible = False

            ' The delivery combo is cleared by index, while a loaded record sets it through Text
            ' (see below).
            cboDelCol.SelectedIndex = -1
            txtDelWho.Text = ""
            txtDelInfo.Text = ""
            txtNotes.Text = ""

        Else

            'change controls to the values retrieved
            myDBRow = myDBTable.Rows(0)

            ' Only the first row is read. Each field is converted to text implicitly, so a DBNull
            ' value in any of these columns raises a cast error here rather than showing an empty
            ' box.
            cboSupplier.SelectedValue = myDBRow("SupID")
            txtBDressCos.Text = myDBRow("BDressCos")
            txtBDressDes.Text = myDBRow("BDressDes")
            txtBVeilCos.Text = myDBRow("BVeilCos")
            txtBVeilDes.Text = myDBRow("BVeilDes")
            txtBTiaCos.Text = myDBRow("BTiaCos")
            txtBTiaDes.Text = myDBRow("BTiaDes")
            txtBShoeCos.Text = myDBRow("BShoeCos")
            txtBShoeDes.Text = myDBRow("BShoeDes")
            txtBJewelCos.Text = myDBRow("BJewelCos")
            txtBJewelDes.Text = myDBRow("BJewelDes")
            txtBLinCos.Text = myDBRow("BLinCos")
            txtBLinDes.Text = myDBRow("BLinDes")
            txtBHairCos.Text = myDBRow("BHairCos")
            txtBHairDes.Text = myDBRow("BHairDes")
            txtBMDressCos.Text = myDBRow("BMDressCos")
            txtBMDressNum.Text = myDBRow("BMDressNum")
            txtBMDressDes.Text = myDBRow("BMDressDes")
            txtBMShoeCos.Text = myDBRow("BMShoeCos")
            txtBMShoeNum.Text = myDBRow("BMShoeNum")
            txtBMShoeDes.Text = myDBRow("BMShoeDes")
            txtBMJewelCos.Text = myDBRow("BMJewelCos")
            txtBMJewelNum.Text = myDBRow("BMJewelNum")
            txtBMJewelDes.Text = myDBRow("BMJewelDes")
            txtBMHairCos.Text = myDBRow("BMHairCos")
            txtBMHairNum.Text = myDBRow("BMHairNum")
            txtBMHairDes.Text = myDBRow("BMHairDes")
            ' Setting Text rather than SelectedIndex shows the stored value even when it is not
            ' one of the list's items.
            cboDelCol.Text = myDBRow("DelCol")
            txtDelWho.Text = myDBRow("DelWho")
            txtDelInfo.Text = myDBRow("DelInfo")
            txtNotes.Text = myDBRow("DressNotes")

            ' Dates are stored as text, and an empty string means no date: the box stays unticked
            ' and the picker hidden. Otherwise the text is converted to a Date for the picker, so
            ' it must be in a form that converts.
            If myDBRow("OrdDat") = "" Then
                chkOrdDat.Checked = False
                datOrdDat.Visible = False
            Else
                chkOrdDat.Checked = True
                datOrdDat.Visible = True
                datOrdDat.Value = myDBRow("OrdDat")
            End If
            If myDBRow("OrdDat2") = "" Then
                chkOrdDat2.Checked = False
                datOrdDat2.Visible = False
            Else
                chkOrdDat2.Checked = True
                datOrdDat2.Visible = True
                datOrdDat2.Value = myDBRow("OrdDat2")
            End If

            If myDBRow("FitDat") = "" Then
                chkFitDat.Checked = False
                datFitDat.Visible = False
            Else
                chkFitDat.Checked = True
                datFitDat.Visible = True
                datFitDat.Value = myDBRow("FitDat")
            End If

            If myDBRow("FitDat2") = "" Then
                chkFitDat2.Checked = False
                datFitDat2.Visible = False
            Else
                chkFitDat2.Checked = True
                datFitDat2.Visible = True
                datFitDat2.Value = myDBRow("FitDat2")
            End If

            If myDBRow("AltDat") = "" Then
                chkAltDat.Checked = False
                datAltDat.Visible = False
            Else
                chkAltDat.Checked = True
                datAltDat.Visible = True
                datAltDat.Value = myDBRow("AltDat")
            End If

            If myDBRow("AltFitDat") = "" Then
                chkAltFitDat.Checked = False
                datAltFitDat.Visible = False
            Else
                chkAltFitDat.Checked = True
                datAltFitDat.Visible = True
                datAltFitDat.Value = myDBRow("AltFitDat")
            End If

            If myDBRow("AltDat2") = "" Then
                chkAltDat2.Checked = False
                datAltDat2.Visible = False
            Else
                chkAltDat2.Checked = True
                datAltDat2.Visible = True
                datAltDat2.Value = myDBRow("AltDat2")
            End If

            If myDBRow("AltFitDat2") = "" Then
                chkAltFitDat2.Checked = False
                datAltFitDat2.Visible = False
            Else
                chkAltFitDat2.Checked = True
                datAltFitDat2.Visible = True
                datAltFitDat2.Value = myDBRow("AltFitDat2")
            End If

            If myDBRow("DelDat") = "" Then
                chkDelDat.Checked = False
                datDelDat.Visible = False
            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                datDelDat.Value = myDBRow("DelDat")
            End If

        End If

        ' This is the same locking pass as in the load handler, plus re-enabling any buttons
        ' directly in the panel, so a reload after editing returns to view mode.
        For Each c As Control In pnlToDoItem.Controls
            If ((TypeOf c Is TextBox)) Then
                c.Enabled = False
            End If
            If ((TypeOf c Is ComboBox)) Then
                c.Enabled = False
            End If
            If ((TypeOf c Is CheckBox)) Then
                c.Enabled = False
            End If
            If ((TypeOf c Is DateTimePicker)) Then
                c.Enabled = False
            End If
            If ((TypeOf c Is Button)) Then
                c.Enabled = True
            End If
        Next
        ' Update and Delete are offered in view mode, and Save and Cancel are hidden and disabled
        ' until editing begins.
        btnUpdate.Visible = True
        btnUpdate.Enabled = True
        btnSave.Visible = False
        btnSave.Enabled = False
        btnCancel.Visible = False
        btnCancel.Enabled = False
        btnDelete.Visible = True
        btnDelete.Enabled = True

    End Sub

#Region "Bottom Buttons"
    ''' <summary>
    ''' Copies this form's bounds onto frmToDoList so the switch looks like one window, then
    ''' disposes this form; btnMainMenu, btnMainMenu4 and btnMainMenu5 repeat these steps.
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
    ''' Only the reports panel is hidden here; the notes and attachment panels are left as they are.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

    End Sub

#End Region


    ''' <summary>
    ''' Once the form is shown, both panels are visible, with the item panel stacked in front of the
    ''' reports panel.
    ''' </summary>
    Private Sub frmDress_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True

    End Sub

#Region "Top Menu Tab"
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Hides the item, attachment and notes panels so that only the reports panel remains over the
    ''' form.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub
#End Region

#Region "Toolnbar1"
    ''' <summary>
    ''' Leaving the notes view also clears mMode, as DisplayData does.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
    End Sub
#End Region

#Region "Toolnbar2"

    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

#End Region

#Region "Toolbar3"

    ''' <summary>
    ''' Writes the notes box into Dress. The statement has no WHERE clause, so it sets DressNotes on
    ''' every row of the table, and lRows counts those rows; zero means no dress record exists yet.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click

        Dim sConnectionString As String
        Dim CMD As New OleDbCommand
        Dim DBCONN As Object

        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        DBCONN = New OleDbConnection(sConnectionString)

        Dim sSQL As String = "UPDATE Dress SET DressNotes = ?"
        Dim cmditem As OleDbCommand = New OleDbCommand(sSQL, DBCONN)

        Dim lRows As Integer
        Try
            DBCONN.Open()
            CMD = New OleDbCommand(sSQL, DBCONN)
            ' OLE DB binds ? placeholders by position, so the parameter name is only a label and
            ' the order of the AddWithValue calls is what counts.
            CMD.Parameters.AddWithValue("@DressNotes", txtNotes.Text)
            lRows = CMD.ExecuteNonQuery()
        Finally
            DBCONN.Close()
        End Try
        If lRows = 0 Then
            MessageBox.Show("The notes could not be saved because no dress details have been saved yet." & vbCrLf & "Please save the dress details first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub

    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Saves the notes first so the report reads what is on screen. If the save shows its no-record
    ''' warning, the report is still opened.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click

        btnSaveNotes.PerformClick()

        ' The report file and an empty formula are placed in shared variables before frmPreview is
        ' created and shown.
        gsReportFile = "notdresses.rpt"

        gsFormula = ""

        Dim frm As New frmPreview
        frm.Show()

    End Sub

#End Region

#Region "Toolbar4"
    ''' <summary>
    ''' Lists the files already attached for this category, then switches to the attachment panel
    ''' with empty inputs.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim sSQL As String
        Dim sConnectionString As String
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID

        Dim myDBAdapter As OleDbDataAdapter = New OleDbDataAdapter(sSQL, sConnectionString)
        Dim myDBTable As DataTable = New DataTable()
        myDBAdapter.Fill(myDBTable)
        If myDBTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = myDBTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        pnlAttach.Visible = True
        pnlAttach.BringToFront()

        pnlToDoItem.Visible = False
        pnlNotes.Visible = False
        pnlReports.Visible = False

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

    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False
    End Sub

    ''' <summary>
    ''' The dialog result decides the outcome: Cancel leaves any earlier path in the box.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        ' The text box takes the chosen file only when the dialog is closed with OK.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Validation runs in order: a path is required, the file must exist on disk, and a description
    ''' is required; the first failure shows a warning and stops.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim oFile As File
        If Not oFile.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim CMD As New OleDbCommand
        Dim DBCONN As Object
        Dim sSQL As String

        Dim sConnectionString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        DBCONN = New OleDbConnection(sConnectionString)

        ' If the delete or insert throws, the handler at the end of the method closes the
        ' connection and reports the failure instead of the success message.
        On Error GoTo SaveDocErr
        ' Any earlier row for the same category and path is deleted before the insert, so
        ' attaching the same file again replaces its description instead of adding a second row.
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        Dim cmditem As OleDbCommand = New OleDbCommand(sSQL, DBCONN)

        ' The delete and the insert each open and close the connection as separate commands with
        ' no transaction between them, so if the insert fails after the delete, that path has no
        ' row.
        DBCONN.Open()
        CMD = New OleDbCommand(sSQL, DBCONN)
        CMD.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        CMD.ExecuteNonQuery()
        DBCONN.Close()

        sSQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & mlCatID & ", ?, ?)"
        cmditem = New OleDbCommand(sSQL, DBCONN)
        DBCONN.Open()
        CMD = New OleDbCommand(sSQL, DBCONN)
        CMD.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        CMD.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        CMD.ExecuteNonQuery()
        DBCONN.Close()
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        ' From here on, errors are skipped rather than sent to SaveDocErr, so a failure while
        ' refreshing the grid does not report the already-saved attachment as failed.
        On Error Resume Next

        ' Clearing the columns before rebinding makes the grid generate columns from the new
        ' table, so the positional hiding and relabelling below apply to it, as in
        ' btnAttFil_Click.
        grdDocs.Columns.Clear()
        Dim sConnectionString1 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim sSQL1 As String

        sSQL1 = "Select * from ToDoFiles WHERE CatID = " & mlCatID

        Dim myDBAdapter As OleDbDataAdapter = New OleDbDataAdapter(sSQL1, sConnectionString1)
        Dim myDBTable As DataTable = New DataTable()
        myDBAdapter.Fill(myDBTable)
        If myDBTable.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = myDBTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
        ' Without this exit the success path would fall through into the error handler and show a
        ' failure message.
        Exit Sub

SaveDocErr:
        ' Close is called whether or not the connection is open at the point of failure, and
        ' Err.Description carries the reason into the message.
        DBCONN.Close()
        MessageBox.Show("The file could not be attached." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)

    End Sub

#End Region

End Class
