Public Class frmPhotographer

    ''' <summary>
    ''' Cleared to an empty string by DisplayData, by the two back buttons and after a successful
    ''' save.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    ''' <summary>
    ''' Resets the shared gsReportType on every activation, not only the first, so the value is back
    ''' in place whenever the user returns to this form.
    ''' </summary>
    Private Sub frmPhotographer_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        gsReportType = "Client"

    End Sub

    Private Sub frmPhotographer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim mstrConnection As String
        Dim mstrCommand As String
        Dim mdatAdapter As OleDb.OleDbDataAdapter
        Dim mtblLocal As DataTable
        Dim ctl As Control

        ' Must be set before any attachment or costs button runs, since those read it; 10 is the
        ' category under which this form's files are stored.
        mlCatID = 10

        Label1.Text = "Photographer"

        lblSupNam.Text = "Photographer"
        lblSupNam2.Text = "Photographer"
        Label3.Text = "Photographer Reports"

        ' Builds a heading of two or three lines: the name, the couple, and, when a wedding date
        ' exists, the date with glDaysLeft; with glDaysLeft at 42 the last line ends in "(42 days
        ' to go)".
        lblBrideGroom.Text = gsYourName & vbCrLf & _
                             "Wedding of " & gsBride & " and " & gsGroom

        ' With no wedding date the date label is blanked and the heading keeps two lines; in the
        ' other branch the date goes only into lblBrideGroom, and lblWeddingDate is left as it
        ' was.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""

        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & _
                                 "on " & gsWeddingDate & _
                                 " (" & glDaysLeft & " days to go)"

        End If

        mstrConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                             "Data Source=" & gsDBFile & ";" & _
                             "Jet OLEDB:Database Password=DB_PASSWORD;"

        '********Fill the supplier combobox/Add Suppliers********'

        mstrCommand = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        ' The adapter opens and closes its own connection around Fill, so no explicit Open is
        ' needed here or in the other adapter queries.
        mdatAdapter = New OleDb.OleDbDataAdapter(mstrCommand, mstrConnection)
        mtblLocal = New DataTable
        mdatAdapter.Fill(mtblLocal)

        ' DataSource is set first, then the display and value columns, so SelectedValue can
        ' afterwards be matched against SupID.
        cboSupplier.DataSource = mtblLocal
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' Asks for SupID -1 so that no real supplier is picked before DisplayData sets the saved
        ' one; when there is no saved row, DisplayData clears the box itself.
        cboSupplier.SelectedValue = -1

        '*****************************************************'

        DisplayData()

        'color the form
        Me.BackColor = Color.FromArgb(255, 240, 245)

        ' The loop visits only the form's direct children, not controls inside panels; labels and
        ' panels take the form's background color and buttons a grey.
        For Each ctl In Me.Controls

            If TypeOf (ctl) Is Label Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If

            If TypeOf (ctl) Is Panel Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If

            If TypeOf (ctl) Is Button Then
                ctl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next

        ' Starts the item panel read-only; DisplayData repeats this and also enables the panel's
        ' buttons, and btnUpdate is the only place that unlocks the fields.
        For Each ctl In Me.pnlToDoItem.Controls
            If TypeOf (ctl) Is TextBox Then
                ctl.Enabled = False
            End If
            If TypeOf (ctl) Is ComboBox Then
                ctl.Enabled = False
            End If
            If TypeOf (ctl) Is CheckBox Then
                ctl.Enabled = False
            End If
            If TypeOf (ctl) Is DateTimePicker Then
                ctl.Enabled = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' What happens depends on the open panel: with the item panel visible the user must confirm
    ''' and No cancels the close; Yes, and every other path, ends the whole application with End
    ''' rather than closing only this form.
    ''' </summary>
    Private Sub frmPhotographer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        If pnlToDoItem.Visible = True Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf &
                                "Any unsaved work will be lost.", "Confetti and Cake Professional",
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True


            Else
                End
            End If


        Else
            End

        End If

    End Sub

    ''' <summary>
    ''' Reloads the saved photographer entry and resets the form to its read-only view; Load, Save,
    ''' Cancel and Delete all call it. Only the first row is read, which fits btnSave keeping at
    ''' most one row in Photo. The inner join drops a row whose SupID has no match in Suppliers, so
    ''' such an entry shows as empty.
    ''' </summary>
    Private Sub DisplayData()

        Dim mstrConnection As String
        Dim mstrCommand As String
        Dim mdatAdapter As OleDb.OleDbDataAdapter
        Dim mtblLocal As DataTable
        Dim mRow As DataRow
        Dim ctl As Control

        'Connecting to the database
        mstrConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                         "Data Source=" & gsDBFile & ";" & _
                         "Jet OLEDB:Database Password=DB_PASSWORD;"

        'Which records are we interested in?
        mstrCommand = "SELECT Photo.*, Suppliers.SupNam " &
                      "FROM Photo INNER JOIN Suppliers ON Photo.SupID = Suppliers.SupID;"
        mdatAdapter = New OleDb.OleDbDataAdapter(mstrCommand, mstrConnection)
        mtblLocal = New DataTable
        ' Every reload clears mMode, whatever the caller had set.
        mMode = ""
        mdatAdapter.Fill(mtblLocal)

        ' No row means nothing has been saved yet or Delete removed it; the Else branch then
        ' blanks every field.
        If mtblLocal.Rows.Count <> 0 Then
            mRow = mtblLocal.Rows.Item(0)

            cboSupplier.SelectedValue = mRow.Item("SupID")
            txtPackage.Text = mRow.Item("Package")
            txtPhotoTime.Text = mRow.Item("PhotoTime")

            ' Each of the six dates is stored as text, with empty meaning not set: an empty value
            ' unchecks its box and hides its picker, otherwise the text converts back to the
            ' picker's date. Setting Checked also fires the matching CheckedChanged handler, which
            ' sets the same visibility, so the two stay in step.
            If mRow.Item("ConDat") = "" Then
                chkConDat.Checked = False
                datConDat.Visible = False


            Else
                chkConDat.Checked = True
                datConDat.Visible = True
                datConDat.Value = mRow.Item("ConDat")


            End If

            If mRow.Item("ProvBkDat") = "" Then
                chkProvBkDat.Checked = False
                datProvBkDat.Visible = False


            Else
                chkProvBkDat.Checked = True
                datProvBkDat.Visible = True
                datProvBkDat.Value = mRow.Item("ProvBkDat")


            End If

            If mRow.Item("BkCon") = "" Then
                chkBkCon.Checked = False
                datBkCon.Visible = False


            Else
                chkBkCon.Checked = True
                datBkCon.Visible = True
                datBkCon.Value = mRow.Item("BkCon")


            End If

            If mRow.Item("ProfDat") = "" Then
                chkProfDat.Checked = False
                datProfDat.Visible = False


            Else
                chkProfDat.Checked = True
                datProfDat.Visible = True
                datProfDat.Value = mRow.Item("ProfDat")


            End If

            If mRow.Item("OrdDat") = "" Then
                chkOrdDat.Checked = False
                datOrdDat.Visible = False


            Else
                chkOrdDat.Checked = True
                datOrdDat.Visible = True
                datOrdDat.Value = mRow.Item("OrdDat")


            End If

            If mRow.Item("DelDat") = "" Then
                chkDelDat.Checked = False
                datDelDat.Visible = False


            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                datDelDat.Value = mRow.Item("DelDat")


            End If

            cboDelCol.Text = mRow.Item("DelCol")
            txtDelWho.Text = mRow.Item("DelWho")
            txtDelInfo.Text = mRow.Item("DelInfo")

            ' The notes live in the same row as the other fields, so btnSave writes them too and
            ' btnSaveNotes updates them in place.
            txtNotes.Text = mRow.Item("PhotoNotes")

        Else
            ' Clears both the shown text and the selection, so btnSave finds SelectedValue to be
            ' Nothing and refuses to save until a photographer is picked.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtPackage.Text = ""
            txtPhotoTime.Text = ""
            chkConDat.Checked = False
            datConDat.Visible = False

            chkProvBkDat.Checked = False
            datProvBkDat.Visible = False

            chkBkCon.Checked = False
            datBkCon.Visible = False

            chkProfDat.Checked = False
            datProfDat.Visible = False

            chkOrdDat.Checked = False
            datOrdDat.Visible = False

            chkDelDat.Checked = False
            datDelDat.Visible = False

            cboDelCol.SelectedIndex = -1

            txtDelWho.Text = ""
            txtDelInfo.Text = ""

            txtNotes.Text = ""

        End If

        ' Locks data entry but enables every button inside the panel, so Update and panel
        ' navigation work while the fields cannot be edited.
        For Each ctl In Me.pnlToDoItem.Controls
            If TypeOf (ctl) Is TextBox Then
                ctl.Enabled = False
            End If
            If TypeOf (ctl) Is ComboBox Then
                ctl.Enabled = False
            End If
            If TypeOf (ctl) Is CheckBox Then
                ctl.Enabled = False
            End If
            If TypeOf (ctl) Is DateTimePicker Then
                ctl.Enabled = False
            End If
            If TypeOf (ctl) Is Button Then
                ctl.Enabled = True
            End If
        Next

        ' View state: Update and Delete are offered and Save and Cancel are hidden; btnUpdate
        ' swaps these four.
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
    ''' Returns to frmToDoList at this form's position and size, then disposes this form, so its
    ''' unsaved edits are lost; btnMainMenu, btnMainMenu4 and btnMainMenu5 do the same.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click

        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height

        ' Dispose comes last because the size and position are copied from Me first.
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Leaves the reports panel for the item panel; the notes and attachments panels are not
    ''' touched here.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' After the first display the item panel is brought on top; the reports panel is also made
    ''' visible but stays behind it, and picBoxHELP picks the item topic because it checks
    ''' pnlToDoItem first.
    ''' </summary>
    Private Sub frmPhotographer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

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
    ''' Each panel switcher shows one panel, brings it forward and hides the rest, since picBoxHELP
    ''' and FormClosing decide by which panels are visible.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click

        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False

    End Sub

    ''' <summary>
    ''' Back from notes: clears mMode and returns to the item panel; pnlAttach is left as it is.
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
    ''' Writes the notes text into PhotoNotes with no WHERE clause, so it updates the one saved
    ''' photographer row; zero rows affected means no entry exists yet, and the user is told to save
    ''' the details first. The connection is opened before Try, so Finally only ever closes a
    ''' connection that opened.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click

        Dim mCmd As OleDb.OleDbCommand
        Dim mstrConnection As Object
        Dim mstrCommand As String
        Dim mCmdLocal As New OleDb.OleDbCommand

        mstrConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";" & _
                            "Jet OLEDB:Database Password=DB_PASSWORD;")


        'Save Notes
        mstrCommand = "UPDATE Photo SET PhotoNotes = ?"
        mCmd = New OleDb.OleDbCommand(mstrCommand, mstrConnection)
        Dim mRows As Integer
        mstrConnection.Open()
        Try
            mCmdLocal = New OleDb.OleDbCommand(mstrCommand, mstrConnection)
            ' OLE DB binds ? placeholders by position, so the parameter name is only a label; the
            ' same holds for every AddWithValue in this form.
            mCmdLocal.Parameters.AddWithValue("@PhotoNotes", txtNotes.Text)
            mRows = mCmdLocal.ExecuteNonQuery()
        Finally
            mstrConnection.Close()
        End Try

        If mRows = 0 Then
            MessageBox.Show("Please save the photographer details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub

    ''' <summary>
    ''' Shows the notes panel; txtNotes already holds the text DisplayData loaded, so no query runs
    ''' here.
    ''' </summary>
    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click

        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' Saves the notes through btnSaveNotes first so the report reads the current text; the preview
    ''' still opens when that save found no row and showed its warning. gsReportFile and gsFormula
    ''' are set before frmPreview is created.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click

        btnSaveNotes.PerformClick()

        gsReportFile = "notphoto.rpt"
        gsFormula = ""
        Dim frmPreview As New frmPreview
        frmPreview.Show()


    End Sub

    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click

        Dim mstrConnection As String
        Dim mstrCommand As String
        Dim mdatAdapter As OleDb.OleDbDataAdapter
        Dim mtblLocal As DataTable

        mstrConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                         "Data Source=" & gsDBFile & ";" & _
                         "Jet OLEDB:Database Password=DB_PASSWORD;"

        'Which records are we interested in?
        mstrCommand = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        mdatAdapter = New OleDb.OleDbDataAdapter(mstrCommand, mstrConnection)
        mtblLocal = New DataTable
        mdatAdapter.Fill(mtblLocal)

        If mtblLocal.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = mtblLocal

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
    ''' Only fills txtFilePath; nothing is stored until btnSaveDoc runs.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Checks run in order: a path, a file that exists on disk, then a description; the first
    ''' failure warns and stops. The save then deletes any row for this category with the same path
    ''' and inserts a fresh one, so attaching the same file twice replaces its description instead
    ''' of adding a duplicate.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        Dim mstrConnection As String
        Dim mstrCommand As String
        Dim mdatAdapter As OleDb.OleDbDataAdapter
        Dim mtblLocal As DataTable

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & _
                            "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        Dim mCmdLocal As New OleDb.OleDbCommand
        Dim mcmd As OleDb.OleDbCommand
        Dim mstrConnectoin As Object

        mstrConnectoin = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";" & _
                            "Jet OLEDB:Database Password=DB_PASSWORD;")
        ' From here on, a runtime error jumps to SaveDocFailed, which closes the connection and
        ' reports the error instead of the success message.
        On Error GoTo SaveDocFailed

        ' mlCatID is a number and goes straight into the SQL text; the path the user chose goes in
        ' as a parameter.
        mstrCommand = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND " & _
                       "FilePath = ?"
        mcmd = New OleDb.OleDbCommand(mstrCommand, mstrConnectoin)
        mstrConnectoin.Open()
        mCmdLocal = New OleDb.OleDbCommand(mstrCommand, mstrConnectoin)
        mCmdLocal.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        mCmdLocal.ExecuteNonQuery()
        ' Each statement opens and closes the connection on its own.
        mstrConnectoin.Close()

        mstrCommand = "INSERT INTO ToDoFiles (" & _
                        "CatID, " & _
                        "FilePath, " & _
                        "DocDes) " & _
                      "VALUES (" & _
                        mlCatID & "," & _
                        "?,?)"
        mcmd = New OleDb.OleDbCommand(mstrCommand, mstrConnectoin)
        mstrConnectoin.Open()
        mCmdLocal = New OleDb.OleDbCommand(mstrCommand, mstrConnectoin)
        mCmdLocal.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        mCmdLocal.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        mCmdLocal.ExecuteNonQuery()
        mstrConnectoin.Close()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Clears the old columns before re-binding, so the grid is rebuilt from the refreshed
        ' table and the index-based settings below apply to its new columns.
        grdDocs.Columns.Clear()

        mstrConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                         "Data Source=" & gsDBFile & ";" & _
                         "Jet OLEDB:Database Password=DB_PASSWORD;"

        'Which records are we interested in?
        mstrCommand = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        mdatAdapter = New OleDb.OleDbDataAdapter(mstrCommand, mstrConnection)
        mtblLocal = New DataTable
        mdatAdapter.Fill(mtblLocal)

        If mtblLocal.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = mtblLocal

            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)

        Else
            grdDocs.Visible = False

        End If

        ' Exit Sub keeps the success path from falling into the error handler below it.
        Exit Sub

' Close runs even if the error came before Open or after a Close; calling Close on an
' OleDbConnection that is already closed does nothing.
SaveDocFailed:
        mstrConnectoin.Close()
        MessageBox.Show("An error occurred while saving the attached file." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)

    End Sub

    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click

        Dim mstrConnection As String
        Dim mstrCommand As String
        Dim mdatAdapter As OleDb.OleDbDataAdapter
        Dim mtblLocal As DataTable

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional",
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim mCmdLocal As New OleDb.OleDbCommand
        Dim mcmd As OleDb.OleDbCommand
        Dim mstrConnectoin As Object

        mstrConnectoin = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";" & _
                            "Jet OLEDB:Database Password=DB_PASSWORD;")

        mstrCommand = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND " & _
                       "FilePath = ?"
        mcmd = New OleDb.OleDbCommand(mstrCommand, mstrConnectoin)
        mstrConnectoin.Open()
        Try
            mCmdLocal = New OleDb.OleDbCommand(mstrCommand, mstrConnectoin)
            mCmdLocal.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            mCmdLocal.ExecuteNonQuery()
        Finally
            mstrConnectoin.Close()
        End Try

        grdDocs.Columns.Clear()

        mstrConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                         "Data Source=" & gsDBFile & ";" & _
                         "Jet OLEDB:Database Password=DB_PASSWORD;"

        'Which records are we interested in?
        mstrCommand = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        mdatAdapter = New OleDb.OleDbDataAdapter(mstrCommand, mstrConnection)
        mtblLocal = New DataTable
        mdatAdapter.Fill(mtblLocal)

        If mtblLocal.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = mtblLocal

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
    ''' Copies the clicked row's path and description into the inputs that btnDeleteDoc and
    ''' btnViewDoc then use; cell indexes 2 and 3 match the columns labeled in the grid setup.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick

        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value

    End Sub

    ''' <summary>
    ''' Checks that a path is given and that the file still exists, since an attachment stores only
    ''' its path and the file can be moved or deleted later; Process.Start then opens the file with
    ''' the program registered for its type.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & _
                            "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub

        End If

        System.Diagnostics.Process.Start(txtFilePath.Text)

    End Sub

    ''' <summary>
    ''' Picks the help topic from the first visible panel in the order item, attachments, notes,
    ''' reports; if none is visible, no help is shown.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click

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
    ''' The three checks are independent, so each checked option opens its own preview; if none is
    ''' checked, nothing opens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If rad1.Checked = True Then
            gsReportFile = "photo.rpt"
            gsFormula = ""
            Dim frmPreview As New frmPreview
            frmPreview.Show()

        End If

        If rad2.Checked = True Then
            gsReportFile = "supphoto.rpt"
            gsFormula = ""
            Dim frmPreview As New frmPreview
            frmPreview.Show()

        End If

        If rad3.Checked = True Then
            gsReportFile = "cosphoto.rpt"
            gsFormula = ""
            Dim frmPreview As New frmPreview
            frmPreview.Show()

        End If

    End Sub

    ''' <summary>
    ''' Each date checkbox only shows or hides its picker; btnSave reads the checkbox, not the
    ''' picker's visibility, to decide whether the date is saved.
    ''' </summary>
    Private Sub chkProvBkDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProvBkDat.CheckedChanged

        If chkProvBkDat.Checked Then
            datProvBkDat.Visible = True

        Else
            datProvBkDat.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Same show-or-hide pattern as the other date checkboxes.
    ''' </summary>
    Private Sub chkBkCon_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkBkCon.CheckedChanged

        If chkBkCon.Checked Then
            datBkCon.Visible = True

        Else
            datBkCon.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Saves the item panel as the single Photo row: it builds the six date strings, requires a
    ''' photographer, replaces the table content inside a transaction, updates the countdown
    ''' calendar and reloads through DisplayData.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim mCmd As OleDb.OleDbCommand
        Dim mstrConnection As Object
        Dim mstrCommand As String
        Dim mCmdLocal As New OleDb.OleDbCommand
        Dim mdatCon As String
        Dim mdatProvBk As String
        Dim mdatConf As String
        Dim mdatProf As String
        Dim mdatOrd As String
        Dim mdatDel As String

        mstrConnection = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";" & _
                            "Jet OLEDB:Database Password=DB_PASSWORD;")


        If chkConDat.Checked Then
            ' Dates are stored as text. ToShortDateString uses the machine's short date format
            ' and leaves out the time of day. DisplayData converts the text back with the same regional
            ' settings, so saving and loading must happen under the same culture.
            mdatCon = datConDat.Value.ToShortDateString()

        Else
            ' Empty text marks an unset date for both DisplayData and UpdateCountDownCalendar.
            mdatCon = ""

        End If

        If chkProvBkDat.Checked Then
            mdatProvBk = datProvBkDat.Value.ToShortDateString()

        Else
            mdatProvBk = ""

        End If

        If chkBkCon.Checked Then
            mdatConf = datBkCon.Value.ToShortDateString()

        Else
            mdatConf = ""

        End If

        If chkProfDat.Checked Then
            mdatProf = datProfDat.Value.ToShortDateString()

        Else
            mdatProf = ""

        End If

        If chkOrdDat.Checked Then
            mdatOrd = datOrdDat.Value.ToShortDateString()

        Else
            mdatOrd = ""

        End If

        If chkDelDat.Checked Then
            mdatDel = datDelDat.Value.ToShortDateString()

        Else
            mdatDel = ""

        End If


        ' SelectedValue is Nothing when no supplier is chosen, for example after DisplayData
        ' cleared the box; the dates above are computed first, but nothing is written before this
        ' check.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a photographer.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'Save Photography.
        'First delete existing records.
        mstrCommand = "DELETE * FROM Photo"
        mCmd = New OleDb.OleDbCommand(mstrCommand, mstrConnection)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        mstrConnection.Open()
        ' The transaction is passed to both commands because, in ADO.NET, a command run on a
        ' connection with a pending local transaction must carry that transaction.
        Dim oTrans As OleDb.OleDbTransaction = mstrConnection.BeginTransaction()
        Try
            mCmdLocal = New OleDb.OleDbCommand(mstrCommand, mstrConnection, oTrans)
            mCmdLocal.ExecuteNonQuery()

            'Insert a single record.

            mstrCommand = "INSERT INTO Photo (" & _
                            "SupID, " & _
                            "Package, " & _
                            "PhotoTime, " & _
                            "PhotoNotes, " & _
                            "ConDat, " & _
                            "ProvBkDat, " & _
                            "BkCon, " & _
                            "ProfDat, " & _
                            "OrdDat, " & _
                            "DelDat, " & _
                            "DelCol, " & _
                            "DelWho, " & _
                            "DelInfo) "
            ' The supplier ID comes from the bound list as a number and is concatenated; the
            ' twelve ? marks match the twelve AddWithValue calls below, in the order of the column
            ' list.
            mstrCommand = mstrCommand & "VALUES (" & cboSupplier.SelectedValue & ",?,?,?,?,?,?,?,?,?,?,?,?)"
            mCmd = New OleDb.OleDbCommand(mstrCommand, mstrConnection)
            mCmdLocal = New OleDb.OleDbCommand(mstrCommand, mstrConnection, oTrans)
            ' Parameters must follow the column list order because OLE DB matches them by
            ' position; PhotoNotes comes third here even though it is edited on the notes panel.
            mCmdLocal.Parameters.AddWithValue("@Package", txtPackage.Text)
            mCmdLocal.Parameters.AddWithValue("@PhotoTime", txtPhotoTime.Text)
            mCmdLocal.Parameters.AddWithValue("@PhotoNotes", txtNotes.Text)
            mCmdLocal.Parameters.AddWithValue("@ConDat", mdatCon)
            mCmdLocal.Parameters.AddWithValue("@ProvBkDat", mdatProvBk)
            mCmdLocal.Parameters.AddWithValue("@BkCon", mdatConf)
            mCmdLocal.Parameters.AddWithValue("@ProfDat", mdatProf)
            mCmdLocal.Parameters.AddWithValue("@OrdDat", mdatOrd)
            mCmdLocal.Parameters.AddWithValue("@DelDat", mdatDel)
            mCmdLocal.Parameters.AddWithValue("@DelCol", cboDelCol.Text)
            mCmdLocal.Parameters.AddWithValue("@DelWho", txtDelWho.Text)
            mCmdLocal.Parameters.AddWithValue("@DelInfo", txtDelInfo.Text)
            mCmdLocal.ExecuteNonQuery()
            ' Commit runs only after both statements succeed; an exception skips it, and Finally
            ' still closes the connection.
            oTrans.Commit()
        Finally
            mstrConnection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        '*********Update the count down calendar**************'
        UpdateCountDownCalendar(mdatCon, "AUTO", "Photo.ConDat", "", 0)
        ' Called once per date, with an empty string for an unchecked one; the third argument
        ' names the Photo column each date belongs to.
        UpdateCountDownCalendar(mdatProvBk, "AUTO", "Photo.ProvBkDat", "", 0)
        UpdateCountDownCalendar(mdatConf, "AUTO", "Photo.BkCon", "", 0)
        UpdateCountDownCalendar(mdatProf, "AUTO", "Photo.ProfDat", "", 0)
        UpdateCountDownCalendar(mdatOrd, "AUTO", "Photo.OrdDat", "", 0)
        UpdateCountDownCalendar(mdatDel, "AUTO", "Photo.DelDat", "", 0)

        ' Returns to the item panel and reloads from the table, which also puts the controls back
        ' in the read-only view.
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
        DisplayData()

    End Sub

    Private Sub chkConDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkConDat.CheckedChanged

        If chkConDat.Checked Then
            datConDat.Visible = True

        Else
            datConDat.Visible = False

        End If

    End Sub

    Private Sub chkProfDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProfDat.CheckedChanged

        If chkProfDat.Checked Then
            datProfDat.Visible = True

        Else
            datProfDat.Visible = False

        End If

    End Sub

    Private Sub chkOrdDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOrdDat.CheckedChanged

        If chkOrdDat.Checked Then
            datOrdDat.Visible = True

        Else
            datOrdDat.Visible = False

        End If

    End Sub

    Private Sub chkDelDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDelDat.CheckedChanged

        If chkDelDat.Checked Then
            datDelDat.Visible = True

        Else
            datDelDat.Visible = False

        End If

    End Sub

    ''' <summary>
    ''' Hands the current supplier to frmSuppliers through glSupID, records this form in
    ''' gFrmReturnTo and only hides itself, so its loaded values remain when it is shown again.
    ''' </summary>
    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click

        glSupID = cboSupplier.SelectedValue

        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmSuppliers.Show()
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width
        frmSuppliers.Height = Me.Height
        Me.Visible = False

    End Sub

    ''' <summary>
    ''' Same hand-off as btnSuppliers, passing this form's category 10 through glCatID.
    ''' </summary>
    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click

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

    ''' <summary>
    ''' Reloads the supplier list each time it drops down, so suppliers added elsewhere appear
    ''' without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown

        Dim mstrConnection As String
        Dim mstrCommand As String
        Dim mdatAdapter As OleDb.OleDbDataAdapter
        Dim mtblLocal As DataTable

        mstrConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                         "Data Source=" & gsDBFile & ";" & _
                         "Jet OLEDB:Database Password=DB_PASSWORD;"


        'Which records are we interested in?
        mstrCommand = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        mdatAdapter = New OleDb.OleDbDataAdapter(mstrCommand, mstrConnection)
        mtblLocal = New DataTable
        mdatAdapter.Fill(mtblLocal)

        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = mtblLocal
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' The two-argument If returns oSupID unless it is Nothing, and -1 in that case.
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub

    ''' <summary>
    ''' Unlocks data entry in the item panel and disables its buttons, so the user cannot switch
    ''' panels through them mid-edit; Save and Cancel become the way out.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim ctlTB As Control

        For Each ctlTB In Me.pnlToDoItem.Controls
            If TypeOf (ctlTB) Is TextBox Then
                ctlTB.Enabled = True
            End If
            If TypeOf (ctlTB) Is ComboBox Then
                ctlTB.Enabled = True
            End If
            If TypeOf (ctlTB) Is CheckBox Then
                ctlTB.Enabled = True
            End If
            If TypeOf (ctlTB) Is DateTimePicker Then
                ctlTB.Enabled = True
            End If
            If TypeOf (ctlTB) Is Button Then
                ctlTB.Enabled = False
            End If
        Next

        ' These lines run after the loop, so for any of these four buttons that sit in the panel,
        ' they override what the loop set.
        btnUpdate.Visible = False

        btnSave.Visible = True
        btnSave.Enabled = True

        btnCancel.Visible = True
        btnCancel.Enabled = True

        btnDelete.Visible = False
        btnDelete.Enabled = False

    End Sub

    ''' <summary>
    ''' Cancel discards edits by reloading the saved row; nothing is written.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        DisplayData()

    End Sub

    ''' <summary>
    ''' After confirmation, removes the photographer entry by deleting every Photo row. It then
    ''' clears the six calendar entries with empty dates, the same way btnSave passes an unchecked
    ''' date, and reloads so the form shows empty fields.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & _
                           "This cannot be undone.", "Confetti and Cake Professional", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim mCmdLocal As New OleDb.OleDbCommand
        Dim mcmd As OleDb.OleDbCommand
        Dim mstrConnectoin As Object
        Dim mstrCommand As String

        mstrConnectoin = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" & _
                            "Data Source=" & gsDBFile & ";" & _
                            "Jet OLEDB:Database Password=DB_PASSWORD;")

        'First delete existing records.
        mstrCommand = "DELETE * FROM Photo"
        mcmd = New OleDb.OleDbCommand(mstrCommand, mstrConnectoin)
        mstrConnectoin.Open()
        Try
            mCmdLocal = New OleDb.OleDbCommand(mstrCommand, mstrConnectoin)
            mCmdLocal.ExecuteNonQuery()
        Finally
            mstrConnectoin.Close()
        End Try

        '*********Update the count down calendar**************'
        UpdateCountDownCalendar("", "AUTO", "Photo.ConDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Photo.ProvBkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Photo.BkCon", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Photo.ProfDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Photo.OrdDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Photo.DelDat", "", 0)

        DisplayData()

    End Sub

End Class
