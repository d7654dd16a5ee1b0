' Windows form for the videographer entry of the wedding plan. It shows and edits one row of the
' Video table, joined to Suppliers for the name, and has separate panels for notes, file
' attachments and reports. DisplayData loads that row into locked controls, btnUpdate_Click
' unlocks them, and btnSave_Click writes them back by emptying the table and inserting one row
' before DisplayData reloads. Dates are kept in the table as short-date strings, an empty string
' meaning no date, and each checkbox decides whether its picker is shown and saved. Module-level
' globals such as gsDBFile, gsReportFile, glCatID and gFrmReturnTo carry state to and from the
' other forms.
Imports System.Data.OleDb
Public Class frmVideographer
    ''' <summary>
    ''' Set to an empty string by DisplayData, btnSave_Click and the back buttons; nothing in this
    ''' form reads it.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    Private Sub frmVideographer_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        'Need to set report type each time form loads as
        'another form may have been loaded with a different report type
        gsReportType = "Client"

    End Sub

    ''' <summary>
    ''' The supplier list is bound before DisplayData runs, so that DisplayData can select the saved
    ''' supplier by its SupID through SelectedValue.
    ''' </summary>
    Private Sub frmVideographer_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim s As String
        Dim objconn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataTable
        Dim ctl As Control
        Dim row As DataRow

        ' Set here rather than in the declaration, so every query below that uses mlCatID runs
        ' after Load has set it.
        mlCatID = 11
        Me.Label1.Text = "Videographer"
        Me.lblSupNam.Text = "Videographer"
        Me.lblSupNam2.Text = "Videographer"
        Me.Label3.Text = "Videographer Reports"
        ' Builds a two- or three-line heading: the user's name, then "Wedding of <bride> and
        ' <groom>", and a date line only when a wedding date is known.
        Me.lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        ' With no wedding date, the date label is blanked and the heading keeps only its first two
        ' lines.
        If gsWeddingDate = "" Then
            Me.lblWeddingDate.Text = ""
        Else
            ' glDaysLeft is concatenated as it stands, so a value of 30 gives a line such as "on
            ' <date> (30 days to go)".
            Me.lblBrideGroom.Text = Me.lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        s = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        'DATA FOR COMBO BOX for Suppliers
        s = "SELECT SupID, SupNam " & _
            "FROM Suppliers " & _
            "ORDER BY SupNam;"
        ' Given a connection string, the adapter makes its own connection, and Fill opens and
        ' closes it, so no connection is managed here.
        da = New OleDb.OleDbDataAdapter(s, _
            "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ds = New DataTable
        da.Fill(ds)
        ' DisplayMember shows the name, and ValueMember makes SelectedValue hold the SupID stored
        ' in Video.SupID.
        cboSupplier.DataSource = ds
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' DisplayData, called next, sets the saved SupID when a Video row exists.
        cboSupplier.SelectedValue = -1 'makes selected value blank until later below

        ' Retrieve the data
        Call DisplayData()

        ' Only the form's direct children are visited by this loop. Controls nested inside panels
        ' are not reached, and the panels themselves get the form colour.
        Me.BackColor = Color.FromArgb(255, 240, 245)
        For Each ctl In Me.Controls
            If TypeOf ctl Is Label Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctl Is Panel Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctl Is Button Then
                ctl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next

        ' Starts the details panel locked for viewing. DisplayData has already done the same, and
        ' its loop also enables the panel's buttons.
        For Each ctl In pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is CheckBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is DateTimePicker Then
                ctl.Enabled = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' When this form closes, the whole program ends. A question is asked first only while the
    ''' details panel is visible, and answering No keeps the form open.
    ''' </summary>
    Private Sub frmVideographer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing

        ' Ask before closing the app if the to do list detail is visible
        ' and the user hits the X button
        If Me.pnlToDoItem.Visible = True Then
            If MessageBox.Show( _
                "Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
                "Any unsaved work will be lost.", _
                "Confetti and Cake Professional", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                ' Cancel stops the close, and Exit Sub keeps the End statement below from running.
                e.Cancel = True
                Exit Sub
            End If
        End If
        ' Close all forms etc.
        End

    End Sub


    ''' <summary>
    ''' Loads the saved videographer entry and returns the details panel to view mode: inputs are
    ''' locked, Update and Delete are shown, and Save and Cancel are hidden. It is also how
    ''' btnSave_Click, btnCancel_Click and btnDelete_Click refresh the screen.
    ''' </summary>
    Private Sub DisplayData()
        Dim s As String
        Dim objconn As OleDb.OleDbConnection
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataTable
        Dim ctl As Control
        Dim row As DataRow

        s = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' With an INNER JOIN, a Video row whose SupID has no match in Suppliers is not returned,
        ' so the form shows the empty entry for it.
        s = "SELECT Video.*, Suppliers.SupNam " & _
            "FROM Video INNER JOIN Suppliers ON Video.SupID = Suppliers.SupID;"

        da = New OleDb.OleDbDataAdapter(s, _
            "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ds = New DataTable

        mMode = ""
        da.Fill(ds)

        ' Only the first row is read. btnSave_Click keeps the table to a single row.
        If ds.Rows.Count <> 0 Then
            row = ds.Rows(0)
            ' The combo box must already be bound with SupID as its ValueMember for this lookup to
            ' select the supplier.
            Me.cboSupplier.SelectedValue = row("SupID")
            Me.txtPackage.Text = row("Package")
            Me.txtPhotoTime.Text = row("PhotoTime")
            ' An empty string is what btnSave_Click stores for an unticked date. It unticks the
            ' box and hides the picker, while a stored date string ticks the box and is converted
            ' back into the picker's date.
            If row("ConDat") = "" Then
                chkConDat.Checked = False
                Me.datConDat.Visible = False
            Else
                chkConDat.Checked = True
                datConDat.Visible = True
                ' The stored text is converted to a Date implicitly. It was written with the
                ' current culture's short date, so it is read back in that same format.
                Me.datConDat.Value = row("ConDat")
            End If
            If row("ProvBkDat") = "" Then
                chkProvBkDat.Checked = False
                Me.datProvBkDat.Visible = False
            Else
                chkProvBkDat.Checked = True
                datProvBkDat.Visible = True
                Me.datProvBkDat.Value = row("ProvBkDat")
            End If
            If row("BkCon") = "" Then
                chkBkCon.Checked = False
                Me.datBkCon.Visible = False
            Else
                chkBkCon.Checked = True
                datBkCon.Visible = True
                Me.datBkCon.Value = row("BkCon")
            End If
            If row("OrdDat") = "" Then
                chkOrdDat.Checked = False
                Me.datOrdDat.Visible = False
            Else
                chkOrdDat.Checked = True
                datOrdDat.Visible = True
                Me.datOrdDat.Value = row("OrdDat")
            End If
            If row("DelDat") = "" Then
                chkDelDat.Checked = False
                Me.datDelDat.Visible = False
            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                Me.datDelDat.Value = row("DelDat")
            End If
            ' Set through Text rather than SelectedIndex, so any stored text is shown, whether or
            ' not it is one of the list items.
            Me.cboDelCol.Text = row("DelCol")
            Me.txtDelWho.Text = row("DelWho")
            Me.txtDelInfo.Text = row("DelInfo")
            Me.txtNotes.Text = row("PhotoNotes")
        Else
            ' With no saved entry, every field is cleared and every date is unticked and hidden,
            ' so nothing stays from the previous display.
            Me.cboSupplier.Text = ""
            Me.cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            Me.cboSupplier.SelectedIndex = -1
            Me.txtPackage.Text = ""
            Me.txtPhotoTime.Text = ""
            chkConDat.Checked = False
            Me.datConDat.Visible = False
            chkProvBkDat.Checked = False
            Me.datProvBkDat.Visible = False
            chkBkCon.Checked = False
            Me.datBkCon.Visible = False
            chkOrdDat.Checked = False
            Me.datOrdDat.Visible = False
            chkDelDat.Checked = False
            Me.datDelDat.Visible = False
            ' SelectedIndex -1 clears the selection of the delivery list.
            Me.cboDelCol.SelectedIndex = -1
            Me.txtDelWho.Text = ""
            Me.txtDelInfo.Text = ""
            Me.txtNotes.Text = ""
        End If

        'Disabling input controls, enabling buttons
        For Each ctl In pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is CheckBox Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is DateTimePicker Then
                ctl.Enabled = False
            End If
            If TypeOf ctl Is Button Then
                ctl.Enabled = True
            End If
        Next
        ' These four lines run after the loop and set these buttons last. btnUpdate_Click swaps
        ' the same four buttons to the opposite state for editing.
        Me.btnUpdate.Visible = True
        Me.btnUpdate.Enabled = True
        Me.btnSave.Visible = False
        Me.btnSave.Enabled = False
        Me.btnCancel.Visible = False
        Me.btnCancel.Enabled = False
        Me.btnDelete.Visible = True
        Me.btnDelete.Enabled = True

    End Sub

    ''' <summary>
    ''' Returns to the to-do list. That form takes this form's position and size so it appears in
    ''' the same place, and this form is then disposed rather than hidden.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click

        ' The list form is shown first and then given this form's bounds.
        frmToDoList.Show()
        ' Position new form top left of this one
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Leaves the reports panel and puts the details panel back on top.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' Runs once, after the first display. Both panels are made visible with details in front, so
    ''' the help icon chooses the details topic first.
    ''' </summary>
    Private Sub frmVideographer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlReports.Visible = True


    End Sub

    ''' <summary>
    ''' Same steps as btnMainMenu2_Click.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click

        frmToDoList.Show()
        ' Position new form top left of this one
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Shows only the reports panel. The details, attachments and notes panels are hidden, so the
    ''' help icon chooses the reports topic.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click

        Me.pnlReports.Visible = True
        Me.pnlReports.BringToFront()
        Me.pnlToDoItem.Visible = False
        Me.pnlAttach.Visible = False
        Me.pnlNotes.Visible = False

    End Sub

    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click

        'Set mode to Blank so no update or insert attempted on btnBack3 Click
        mMode = ""
        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlNotes.Visible = False
        Me.pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' Same steps as btnMainMenu2_Click.
    ''' </summary>
    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click

        frmToDoList.Show()
        ' Position new form top left of this one
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' The UPDATE has no WHERE clause, so it writes the notes into every Video row, and btnSave
    ''' keeps that to one row. If no Video row exists yet, nothing is stored, and the user is
    ''' told so.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim s As String
        Dim cmd As New OleDb.OleDbCommand
        Dim m As Object
        Dim cmd2 As OleDb.OleDbCommand

        ' m is typed as Object, so Open, Close and the other connection calls on it are resolved
        ' at run time.
        m = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        s = "UPDATE Video " & _
            "SET PhotoNotes = ?"

        cmd2 = New OleDb.OleDbCommand(s, m)

        Dim nRows As Integer
        m.Open()
        ' If the update throws an exception, Finally still closes the connection, and the
        ' exception leaves the handler before any message is shown.
        Try
            cmd = New OleDb.OleDbCommand(s, m)
            ' OleDb parameters are matched by position, not by name, so this value fills the
            ' single ? in the statement.
            cmd.Parameters.AddWithValue("PhotoNotes", Me.txtNotes.Text)
            nRows = cmd.ExecuteNonQuery()
        Finally
            m.Close()
        End Try

        If nRows = 0 Then
            MessageBox.Show("Please save the videographer details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)


    End Sub

    ''' <summary>
    ''' Shows only the notes panel. The notes text box is loaded by DisplayData, so it holds the
    ''' saved notes.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click

        Me.pnlNotes.Visible = True
        Me.pnlNotes.BringToFront()
        Me.pnlAttach.Visible = False
        Me.pnlToDoItem.Visible = False
        Me.pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' Saves the notes first so the report reads the current text. If that save warns that there is
    ''' no Video row yet, the preview still opens.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        Dim frwReport As frmPreview
        ' PerformClick raises the button's Click only when the button can be selected, which means
        ' it is visible and enabled.
        Call btnSaveNotes.PerformClick()

        ' Both globals are set before the preview form is created and shown.
        gsReportFile = "notvideo.rpt"
        gsFormula = ""

        frwReport = New frmPreview
        frwReport.Show()

    End Sub

    ''' <summary>
    ''' Lists the attachments stored for this category and switches to the attachments panel.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click

        ' Find number of attachments
        Dim s As String
        Dim s2 As String
        s = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        Dim da As OleDb.OleDbDataAdapter
        ' The category number is joined into the SQL text as a plain number, so with mlCatID = 11
        ' the query ends "WHERE CatID = 11".
        s2 = "Select * from ToDoFiles WHERE CatID = " & mlCatID

        da = New OleDb.OleDbDataAdapter(s2, s)
        Dim dt1 As New DataTable
        da.Fill(dt1)
        If dt1.Rows.Count <> 0 Then
            Me.grdDocs.Visible = True
            Me.grdDocs.DataSource = dt1
            Me.grdDocs.Columns(0).Visible = False
            Me.grdDocs.Columns(1).Visible = False
            Me.grdDocs.Columns(2).HeaderText = "File name"
            Me.grdDocs.Columns(3).HeaderText = "Description"
            Me.grdDocs.Font = New System.Drawing.Font("Arial", 10)

        Else
            ' With no attachments, the grid is hidden.
            Me.grdDocs.Visible = False
        End If
        Me.pnlAttach.Visible = True
        Me.pnlAttach.BringToFront()
        Me.pnlToDoItem.Visible = False
        Me.pnlNotes.Visible = False
        Me.pnlReports.Visible = False

        ' Every time the panel opens, the path and description boxes start empty.
        Me.txtFilePath.Text = ""
        Me.txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Same steps as btnMainMenu2_Click.
    ''' </summary>
    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click

        frmToDoList.Show()
        ' Position new form top left of this one
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()

    End Sub

    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click

        'Set mode to Blank so no update or insert attempted on btnBack4 Click
        mMode = ""
        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlNotes.Visible = False
        Me.pnlReports.Visible = False
        Me.pnlAttach.Visible = False

    End Sub

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        ' The path is taken only when a file is chosen. If the dialog is cancelled, the box is
        ' left as it is.
        If OpenFileDialog1.ShowDialog() = DialogResult.OK Then
            Me.txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Attaches a file to this category by path and description, then reloads the grid.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim cmd As New OleDb.OleDbCommand
        Dim m As Object
        Dim s As String
        Dim s2 As String
        Dim i As Integer
        Dim cmd2 As OleDb.OleDbCommand
        Dim ds As DataTable
        Dim da As OleDb.OleDbDataAdapter

        ' The checks run in order: a path is chosen, the file exists on disk, and a description is
        ' given. The first one that fails shows its warning and nothing is written.
        If Me.txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Not System.IO.File.Exists(Me.txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Me.txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        m = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' From here to the end of the method, any runtime error is skipped, but a failed delete
        ' or insert is reported instead of the success message.
        On Error Resume Next
        ' Deleting the same category and path before the insert means that attaching a file
        ' already listed replaces its description rather than adding a second row.
        s = "DELETE * " & _
            "FROM ToDoFiles " & _
            "WHERE CatID = " & mlCatID & " AND FilePath = ?"

        cmd2 = New OleDb.OleDbCommand(s, m)

        m.Open()
        cmd = New OleDb.OleDbCommand(s, m)
        ' The path is passed as a parameter, so quotes or other characters in it do not change the
        ' SQL text.
        cmd.Parameters.AddWithValue("FilePath", Me.txtFilePath.Text)
        cmd.ExecuteNonQuery()
        m.Close()

        s = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) " & _
            "VALUES (" & mlCatID & "," & _
                    "?" & "," & _
                    "?" & ")"

        cmd2 = New OleDb.OleDbCommand(s, m)

        m.Open()
        cmd = New OleDb.OleDbCommand(s, m)
        ' The parameters are added in the order of the two ? marks: path first, then description.
        cmd.Parameters.AddWithValue("FilePath", Me.txtFilePath.Text)
        cmd.Parameters.AddWithValue("DocDes", Me.txtDocDes.Text)
        cmd.ExecuteNonQuery()
        m.Close()

        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be saved." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End If
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        'Refresh file attached Rows
        Me.grdDocs.Columns.Clear()
        s = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        s2 = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        da = New OleDb.OleDbDataAdapter(s2, s)
        ds = New DataTable
        da.Fill(ds)
        If ds.Rows.Count <> 0 Then
            Me.grdDocs.Visible = True
            Me.grdDocs.DataSource = ds
            Me.grdDocs.Columns(0).Visible = False
            Me.grdDocs.Columns(1).Visible = False
            Me.grdDocs.Columns(2).HeaderText = "File name"
            Me.grdDocs.Columns(3).HeaderText = "Description"
            Me.grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            Me.grdDocs.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Removes the attachment whose path is in the text box, for this category, after a Yes/No
    ''' question. If no row matches, nothing is deleted and no message is shown.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        Dim cmd As New OleDb.OleDbCommand
        Dim m As Object
        Dim s As String
        Dim s2 As String
        Dim i As Integer
        Dim cmd2 As OleDb.OleDbCommand
        Dim ds As DataTable
        Dim da As OleDb.OleDbDataAdapter

        If Me.txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show( _
                "Are you sure you wish to delete the selected file?", _
                "Confetti and Cake Professional", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        m = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' Only the database row is removed. The file on disk is not touched.
        s = "DELETE * " & _
            "FROM ToDoFiles " & _
            "WHERE CatID = " & mlCatID & " AND FilePath = ?"

        cmd2 = New OleDb.OleDbCommand(s, m)

        m.Open()
        Try
            cmd = New OleDb.OleDbCommand(s, m)
            cmd.Parameters.AddWithValue("FilePath", Me.txtFilePath.Text)
            cmd.ExecuteNonQuery()
        Finally
            m.Close()
        End Try

        'Refresh file attached Rows
        Me.grdDocs.Columns.Clear()
        s = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        s2 = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        da = New OleDb.OleDbDataAdapter(s2, s)
        ds = New DataTable
        da.Fill(ds)
        If ds.Rows.Count <> 0 Then
            Me.grdDocs.Visible = True
            Me.grdDocs.DataSource = ds
            Me.grdDocs.Columns(0).Visible = False
            Me.grdDocs.Columns(1).Visible = False
            Me.grdDocs.Columns(2).HeaderText = "File name"
            Me.grdDocs.Columns(3).HeaderText = "Description"
            Me.grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            Me.grdDocs.Visible = False
        End If

        ' The boxes are cleared so that the next delete or view needs a new selection.
        Me.txtFilePath.Text = ""
        Me.txtDocDes.Text = ""


    End Sub

    ''' <summary>
    ''' Copies the path and description of the current grid row into the boxes, which
    ''' btnDeleteDoc_Click and btnViewDoc_Click then use.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick

        Me.txtFilePath.Text = Me.grdDocs.CurrentRow.Cells(2).Value
        Me.txtDocDes.Text = Me.grdDocs.CurrentRow.Cells(3).Value

    End Sub

    ''' <summary>
    ''' Opens the file in the text box with the program that the system links to its file type.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        If Me.txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' Checked first, so a stored path whose file has since been moved or deleted shows a
        ' warning instead of failing in Process.Start.
        If Not System.IO.File.Exists(Me.txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        System.Diagnostics.Process.Start(Me.txtFilePath.Text)


    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click

        ' Need to set namespace EACH time help icon tapped as
        ' namespace may be reset by another program in between help
        ' provider being set for this form only
        HelpProvider1.HelpNamespace = gsHelpFile

        ' Show the help topic for the visible panel
        If (pnlToDoItem.Visible = True) Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, _
                "topic files\listinfo.htm")
        ElseIf (pnlAttach.Visible = True) Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, _
                "topic files\listfiles.htm")
        ElseIf (pnlNotes.Visible = True) Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, _
                "topic files\listnotes.htm")
        ElseIf (pnlReports.Visible = True) Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, _
                "topic files\listreps.htm")
        End If
    End Sub


    ''' <summary>
    ''' Opens a preview for each checked option. If none is checked, nothing opens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        Dim frwReport As frmPreview

        If Me.rad1.Checked = True Then
            gsReportFile = "video.rpt"
            gsFormula = ""
            frwReport = New frmPreview
            frwReport.Show()
        End If
        If Me.rad2.Checked = True Then
            gsReportFile = "supvideo.rpt"
            gsFormula = ""
            frwReport = New frmPreview
            frwReport.Show()
        End If
        If Me.rad3.Checked = True Then
            gsReportFile = "cosvideo.rpt"
            gsFormula = ""
            frwReport = New frmPreview
            frwReport.Show()
        End If

    End Sub

    Private Sub chkProv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chkProvBkDat.Checked = True Then
            datProvBkDat.Visible = True
        Else
            datProvBkDat.Visible = False
        End If

    End Sub

    Private Sub chkConf_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

        If chkBkCon.Checked = True Then
            datBkCon.Visible = True
        Else
            datBkCon.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Writes the whole entry as the single Video row, updates the countdown calendar for each
    ''' date, and then returns to view mode.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' SelectedValue is Nothing when no supplier is chosen, and the save stops before the
        ' database is touched.
        If Me.cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        Dim cmd As New OleDb.OleDbCommand
        Dim m As Object

        m = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        Dim s As String
        Dim i As Integer
        Dim cmd2 As OleDb.OleDbCommand
        Dim conDat, provBkDat, bkCon, ordDat, delDat As String
        ' A ticked box stores the picker's date as text. An unticked box stores an empty string,
        ' which DisplayData reads back as no date.
        If chkConDat.Checked = True Then
            ' ToShortDateString uses the current culture's short date, without the time. Left 10
            ' keeps at most 10 characters, so "dd/MM/yyyy" is stored.
            conDat = datConDat.Value.ToShortDateString()
            conDat = Strings.Left(conDat, 10)
        Else
            conDat = ""
        End If
        If chkProvBkDat.Checked = True Then
            provBkDat = datProvBkDat.Value.ToShortDateString()
            provBkDat = Strings.Left(provBkDat, 10)
        Else
            provBkDat = ""
        End If
        If chkBkCon.Checked = True Then
            bkCon = datBkCon.Value.ToShortDateString()
            bkCon = Strings.Left(bkCon, 10)
        Else
            bkCon = ""
        End If
        If chkOrdDat.Checked = True Then
            ordDat = datOrdDat.Value.ToShortDateString()
            ordDat = Strings.Left(ordDat, 10)
        Else
            ordDat = ""
        End If
        If chkDelDat.Checked = True Then
            delDat = datDelDat.Value.ToShortDateString()
            delDat = Strings.Left(delDat, 10)
        Else
            delDat = ""
        End If
        If chkConDat.Checked = True Then
            conDat = datConDat.Value.ToShortDateString()
            conDat = Strings.Left(conDat, 10)
        Else
            conDat = ""
        End If
        If chkProvBkDat.Checked = True Then
            provBkDat = datProvBkDat.Value.ToShortDateString()
            provBkDat = Strings.Left(provBkDat, 10)
        Else
            provBkDat = ""
        End If
        If chkBkCon.Checked = True Then
            bkCon = datBkCon.Value.ToShortDateString()
            bkCon = Strings.Left(bkCon, 10)
        Else
            bkCon = ""

        End If
        ' The whole Video table is emptied before the single row is inserted, so the table never
        ' holds more than one row.
        s = "DELETE * " & _
            "FROM Video"

        cmd2 = New OleDb.OleDbCommand(s, m)

        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        m.Open()
        Dim oTrans As OleDb.OleDbTransaction = m.BeginTransaction()
        Try
            cmd = New OleDb.OleDbCommand(s, m, oTrans)
            cmd.ExecuteNonQuery()

            ' There are twelve columns and twelve ? marks. The AddWithValue calls below must
            ' follow the same order, because OleDb fills the marks by position.
            s = "INSERT INTO Video (" & _
                "SupID, " & _
                "Package, " & _
                "PhotoTime, " & _
                "PhotoNotes, " & _
                "ConDat, " & _
                "ProvBkDat, " & _
                "BkCon, " & _
                "OrdDat, " & _
                "DelDat, " & _
                "DelCol, " & _
                "DelWho, " & _
                "DelInfo" & _
                ") "
            s = s & _
                "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"


            cmd2 = New OleDb.OleDbCommand(s, m)

            cmd = New OleDb.OleDbCommand(s, m, oTrans)
            ' SelectedValue holds the SupID, because the combo box's ValueMember is SupID.
            cmd.Parameters.AddWithValue("SupID", Me.cboSupplier.SelectedValue)
            cmd.Parameters.AddWithValue("Package", Me.txtPackage.Text)
            cmd.Parameters.AddWithValue("PhotoTime", Me.txtPhotoTime.Text)
            cmd.Parameters.AddWithValue("PhotoNotes", Me.txtNotes.Text)
            cmd.Parameters.AddWithValue("ConDat", conDat)
            cmd.Parameters.AddWithValue("ProvBkDat", provBkDat)
            cmd.Parameters.AddWithValue("BkCon", bkCon)
            cmd.Parameters.AddWithValue("OrdDat", ordDat)
            cmd.Parameters.AddWithValue("DelDat", delDat)
            cmd.Parameters.AddWithValue("DelCol", Me.cboDelCol.Text)
            cmd.Parameters.AddWithValue("DelWho", Me.txtDelWho.Text)
            cmd.Parameters.AddWithValue("DelInfo", Me.txtDelInfo.Text)
            cmd.ExecuteNonQuery()
            ' Commit runs only when both statements succeed. If either throws, the exception goes
            ' past the message and the reload below.
            oTrans.Commit()
        Finally
            m.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' If a countdown date exists and it is less than 365 days away,
        ' update the countdown calendar to show the event
        UpdateCountDownCalendar(conDat, "AUTO", "Video.ConDat", "", 0)
        ' Each call passes a tag naming its table and column. btnDelete_Click passes the same five
        ' tags with empty dates.
        UpdateCountDownCalendar(provBkDat, "AUTO", "Video.ProvBkDat", "", 0)
        UpdateCountDownCalendar(bkCon, "AUTO", "Video.BkCon", "", 0)
        UpdateCountDownCalendar(ordDat, "AUTO", "Video.OrdDat", "", 0)
        UpdateCountDownCalendar(delDat, "AUTO", "Video.DelDat", "", 0)

        ' Returns to the details panel and reloads from the database, which locks the inputs
        ' again.
        mMode = ""
        Me.pnlToDoItem.Visible = True
        Me.pnlToDoItem.BringToFront()
        Me.pnlReports.Visible = False

        DisplayData()

    End Sub

    ''' <summary>
    ''' Unticking only hides the picker and keeps its value. btnSave_Click reads the checkbox, so a
    ''' hidden date is saved as empty.
    ''' </summary>
    Private Sub chkConDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConDat.CheckedChanged

        If chkConDat.Checked = True Then
            datConDat.Visible = True
        Else
            datConDat.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same show/hide rule as chkConDat_CheckedChanged.
    ''' </summary>
    Private Sub chkOrdDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOrdDat.CheckedChanged

        If chkOrdDat.Checked = True Then
            datOrdDat.Visible = True
        Else
            datOrdDat.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same show/hide rule as chkConDat_CheckedChanged.
    ''' </summary>
    Private Sub chkDelDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelDat.CheckedChanged

        If chkDelDat.Checked = True Then
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Opens the supplier form with the current supplier's ID and a reference back to this form.
    ''' This form is hidden, not disposed, so its state remains for the return.
    ''' </summary>
    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click

        glSupID = Me.cboSupplier.SelectedValue
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmSuppliers.Show()
        ' Position new form top left of this one
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width
        frmSuppliers.Height = Me.Height
        Me.Visible = False

    End Sub

    ''' <summary>
    ''' Opens the costs form for this category. As with the supplier form, this form is hidden and
    ''' kept so it can be shown again.
    ''' </summary>
    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click

        glCatID = mlCatID
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmCosts.Show()
        ' Position new form top left of this one
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width
        frmCosts.Height = Me.Height
        Me.Visible = False

    End Sub

    ''' <summary>
    ''' Runs the supplier query again each time the list opens, so suppliers added or renamed
    ''' elsewhere appear without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim s As String
        Dim da As OleDb.OleDbDataAdapter
        Dim ds As DataTable

        s = "Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        'DATA FOR COMBO BOX for Suppliers
        s = "SELECT SupID, SupNam " & _
            "FROM Suppliers " & _
            "ORDER BY SupNam;"
        da = New OleDb.OleDbDataAdapter(s, _
            "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsDBFile & ";" & _
            "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ds = New DataTable
        da.Fill(ds)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = ds
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' When nothing was selected, -1 is set so that no supplier gets picked by the new binding.
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub

    ''' <summary>
    ''' Switches the details panel to edit mode: inputs are unlocked, the panel's other buttons are
    ''' disabled, and Save and Cancel replace Update and Delete.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim ctl As Control

        'Enabling controls
        For Each ctl In pnlToDoItem.Controls
            ' Only text boxes, combo boxes, checkboxes and date pickers are unlocked. Other
            ' control types in the panel keep their state.
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is CheckBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is DateTimePicker Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is Button Then
                ctl.Enabled = False
            End If
        Next
        Me.btnUpdate.Visible = False
        Me.btnSave.Visible = True
        Me.btnSave.Enabled = True
        Me.btnCancel.Visible = True
        Me.btnCancel.Enabled = True
        Me.btnDelete.Visible = False
        Me.btnDelete.Enabled = False

    End Sub

    ''' <summary>
    ''' Drops any edits by loading the saved row again. This also restores view mode.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Reload current data
        DisplayData()

    End Sub

    ''' <summary>
    ''' Removes the entry after a Yes/No question. The whole Video table is emptied, since it holds
    ''' only this entry.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If MessageBox.Show( _
            "Are you sure you wish to delete this entry?" & vbCrLf & _
                     "This cannot be undone.", _
            "Confetti and Cake Professional", _
            MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        Dim cmd As New OleDb.OleDbCommand
        Dim m As Object
        Dim s As String
        Dim i As Integer
        Dim cmd2 As OleDb.OleDbCommand

        ' Delete current record
        m = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & "Data Source=" & gsDBFile & ";" & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        s = "DELETE * " & _
            "FROM Video"
        cmd2 = New OleDb.OleDbCommand(s, m)
        m.Open()
        Try
            cmd = New OleDb.OleDbCommand(s, m)
            cmd.ExecuteNonQuery()
        Finally
            m.Close()
        End Try

        ' Delete countdown entry if any exists
        UpdateCountDownCalendar("", "AUTO", "Video.ConDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Video.ProvBkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Video.BkCon", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Video.OrdDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Video.DelDat", "", 0)

        ' Display fields
        DisplayData()
    End Sub

    ''' <summary>
    ''' Same show/hide rule as chkConDat_CheckedChanged.
    ''' </summary>
    Private Sub chkProvBkDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkProvBkDat.CheckedChanged

        If chkProvBkDat.Checked = True Then
            datProvBkDat.Visible = True
        Else
            datProvBkDat.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same show/hide rule as chkConDat_CheckedChanged.
    ''' </summary>
    Private Sub chkBkCon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkBkCon.CheckedChanged

        If chkBkCon.Checked = True Then
            datBkCon.Visible = True
        Else
            datBkCon.Visible = False
        End If

    End Sub

End Class
