''' <summary>
''' Edits the gift-list record in the GiftList table, along with its supplier, milestone dates,
''' notes, attached files and the gifts recorded against guests, all on one form that switches
''' between panels. Load fills the supplier list and calls DisplayData, which reads the first joined
''' GiftList row into the controls and leaves them read-only. Update enables the controls; Save
''' replaces the table contents in one transaction and calls DisplayData again; Cancel only calls
''' DisplayData. Buttons show and hide the panels pnlToDoItem, pnlReports, pnlNotes, pnlAttach and
''' pnlSeatingPlan, and whichever is visible decides the help topic and whether closing asks for
''' confirmation. Every database call builds its own Jet connection from the shared gsDBFile path.
''' Reports are launched by setting gsReportFile and gsFormula before opening frmPreview.
''' </summary>
Public Class frmGiftList
    ''' <summary>
    ''' Cleared to an empty string whenever the form returns to viewing (in DisplayData, after a
    ''' save, or from a Back button); no code in this form sets it to anything else.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    Private Sub frmGiftList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        ' Runs each time the form gains focus, including on return from the suppliers or costs
        ' form, so gsReportType is reset to "Client" whichever form last changed it.
        gsReportType = "Client"
    End Sub

    ''' <summary>
    ''' Load fills the header labels and binds the supplier combo before calling DisplayData,
    ''' because DisplayData selects the saved supplier by SupID and that only matches once the combo
    ''' is bound.
    ''' </summary>
    Private Sub frmGiftList_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim loadSupConn As OleDb.OleDbConnection
        Dim loadSupCmd As String
        Dim loadSupDat As OleDb.OleDbDataAdapter
        Dim loadSupTab As DataTable
        Dim ctrl As Control

        mlCatID = 22
        Label1.Text = "Gift List"
        lblSupNam.Text = "Gift List"
        lblSupNam2.Text = "Gift List"
        Label3.Text = "Gift List Reports"

        ' The header is built from the shared name globals. A wedding date adds a third line with
        ' the countdown from glDaysLeft, so glDaysLeft of 30 ends the header with "(30 days to
        ' go)".
        lblBrideGroom.Text = gsYourName & vbCrLf & _
            "Wedding of " & gsBride & " and " & gsGroom

        ' With no date the separate date label is blanked and the header keeps two lines;
        ' lblWeddingDate is not filled in the other branch.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        ' *********************
        '
        '   Load suppliers
        '
        ' *********************
        loadSupConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Ordered by name so the drop-down lists suppliers alphabetically; the same query runs
        ' again each time the list is opened.
        loadSupCmd = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        loadSupDat = New OleDb.OleDbDataAdapter(loadSupCmd, loadSupConn)
        loadSupTab = New DataTable
        ' Fill opens and closes the connection itself, so no Open or Close is needed around it.
        loadSupDat.Fill(loadSupTab)

        cboSupplier.DataSource = loadSupTab
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' Setting a value that no supplier row carries leaves the combo with nothing selected,
        ' until DisplayData picks the saved supplier.
        cboSupplier.SelectedValue = -1

        DisplayData()

        Me.BackColor = Color.FromArgb(&HFF, &HF0, &HF5)

        ' Me.Controls holds only the form's direct children, so labels, panels and buttons nested
        ' inside panels keep their designer colours.
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is Label Then
                ctrl.BackColor = Color.FromArgb(&HFF, &HF0, &HF5)
            End If
            If TypeOf ctrl Is Panel Then
                ctrl.BackColor = Color.FromArgb(&HFF, &HF0, &HF5)
            End If
            If TypeOf ctrl Is Button Then
                ctrl.BackColor = Color.FromArgb(&HC2, &HC2, &HC2)
            End If
        Next

        ' Input controls on the info panel start disabled, so the record is shown read-only until
        ' Update enables them.
        For Each ctrl In pnlToDoItem.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is CheckBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker Then
                ctrl.Enabled = False
            End If
        Next

    End Sub

    ''' <summary>
    ''' Closing from the info panel asks for confirmation, and answering No cancels the close. From
    ''' any other panel, or after Yes, End runs, which ends the whole application at once rather
    ''' than only this form.
    ''' </summary>
    Private Sub frmGiftList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' *********************
        '
        '   Exit here
        '
        ' *********************
        If pnlToDoItem.Visible = True Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
              "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
                e.Cancel = True
            Else
                End
            End If
        Else
            End
        End If

    End Sub

    ''' <summary>
    ''' Reloads the stored record into the info panel and puts the panel back in view mode: inputs
    ''' disabled, Update and Delete shown, Save and Cancel hidden. Load, Save, Cancel, Delete and
    ''' the seating-plan save all call it, so it is the one place that resets the panel after a
    ''' change.
    ''' </summary>
    Private Sub DisplayData()
        Dim DispGiftConn As OleDb.OleDbConnection
        Dim DispGiftCmd As String
        Dim DispGiftDat As OleDb.OleDbDataAdapter
        Dim DispGiftTab As DataTable
        Dim ctrl As Control

        DispGiftConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' The inner join drops a GiftList row whose SupID has no matching supplier, so such a row
        ' is shown as if no record existed.
        DispGiftCmd = "SELECT GiftList.*, Suppliers.SupNam FROM GiftList INNER JOIN Suppliers ON GiftList.SupID = Suppliers.SupID;"
        DispGiftDat = New OleDb.OleDbDataAdapter(DispGiftCmd, DispGiftConn)
        DispGiftTab = New DataTable

        mMode = ""

        DispGiftDat.Fill(DispGiftTab)
        ' Only the first row is read. Save deletes every GiftList row before inserting its one
        ' row, so after a save there is a single row.
        If DispGiftTab.Rows.Count <> 0 Then
            With DispGiftTab.Rows(0)
                cboSupplier.SelectedValue = .Item("SupID")
                txtListRef.Text = .Item("ListRef")
                ' Save stores MonVou as "Y" or "N"; any value other than "Y" shows the box
                ' unchecked.
                If .Item("MonVou") = "Y" Then
                    chkMonVou.Checked = True
                Else
                    chkMonVou.Checked = False
                End If

                ' Each date column holds short-date text, or an empty string for "not set". An
                ' empty value hides the picker and clears its box; otherwise the text is converted
                ' back to a date for the picker, reversing ToShortDateString in Save.
                If .Item("ConDat") = "" Then
                    chkConDat.Checked = False
                    datConDat.Visible = False
                Else
                    chkConDat.Checked = True
                    datConDat.Visible = True
                    datConDat.Value = .Item("ConDat")
                End If

                If .Item("OrdDat") = "" Then
                    chkOrdDat.Checked = False
                    datOrdDat.Visible = False
                Else
                    chkOrdDat.Checked = True
                    datOrdDat.Visible = True
                    datOrdDat.Value = .Item("OrdDat")
                End If

                If .Item("AvailDat") = "" Then
                    chkAvailDat.Checked = False
                    datAvailDat.Visible = False
                Else
                    chkAvailDat.Checked = True
                    datAvailDat.Visible = True
                    datAvailDat.Value = .Item("AvailDat")
                End If

                If .Item("AvailDat") = "" Then
                    chkAvailDat.Checked = False
                    datAvailDat.Visible = False
                Else
                    chkAvailDat.Checked = True
                    datAvailDat.Visible = True
                    datAvailDat.Value = .Item("AvailDat")
                End If

                If .Item("DelDat") = "" Then
                    chkDelDat.Checked = False
                    datDelDat.Visible = False
                Else
                    chkDelDat.Checked = True
                    datDelDat.Visible = True
                    datDelDat.Value = .Item("DelDat")
                End If

                ' Notes live in the same row, so the notes panel shows what was last saved with
                ' the record.
                txtNotes.Text = .Item("GiftListNotes")
            End With
        Else
            ' With no record every input is reset, so values from a deleted record do not stay on
            ' screen.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtListRef.Text = ""
            chkMonVou.Checked = False
            chkConDat.Checked = False
            datConDat.Visible = False
            chkOrdDat.Checked = False
            datOrdDat.Visible = False
            chkAvailDat.Checked = False
            datAvailDat.Visible = False
            chkDelDat.Checked = False
            datDelDat.Visible = False
            txtNotes.Text = ""
        End If

        ' Buttons inside the panel are re-enabled here because Update disabled them. The lines
        ' after then hide and disable Save and Cancel again, so that order must be kept.
        For Each ctrl In pnlToDoItem.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is CheckBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is Button Then
                ctrl.Enabled = True
            End If
        Next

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
    ''' Shows the to-do list form at this form's position and size, then disposes this one. Dispose
    ''' comes last because the bounds are read from Me first.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        ' *********************
        '
        '   Return to main menu
        '
        ' *********************
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Dispose()

    End Sub

    ''' <summary>
    ''' Returns from the reports panel to the info panel.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' *********************
        '
        '   Go back to ToDoList
        '
        ' *********************
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' After first showing, both the info and reports panels are visible, with the info panel
    ''' brought in front. The help picker tests the info panel first, so it still wins.
    ''' </summary>
    Private Sub frmGiftList_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True
    End Sub

    ''' <summary>
    ''' Same hand-back to the to-do list as btnMainMenu2: copy bounds, then dispose.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        ' *********************
        '
        '   Return to main menu
        '
        ' *********************
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Dispose()

    End Sub

    ''' <summary>
    ''' Puts the reports panel in front and hides the info, attachments and notes panels, so the
    ''' help and close logic treat reports as the active view.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        ' *********************
        '
        '   Go to reports
        '
        ' *********************
        pnlReports.Visible = True
        pnlReports.BringToFront()
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False
    End Sub

    ''' <summary>
    ''' Back from the notes panel. The notes text box keeps what was typed, so unsaved notes stay
    ''' until DisplayData reloads them.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        ' *********************
        '
        '   Return to ToDoList
        '
        ' *********************
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' Same hand-back to the to-do list as the other main-menu buttons.
    ''' </summary>
    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        ' *********************
        '
        '   Return to main menu
        '
        ' *********************
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Dispose()

    End Sub

    ''' <summary>
    ''' Writes the notes into the gift-list record. The UPDATE has no WHERE, so it sets
    ''' GiftListNotes on every GiftList row, which is the one row Save keeps. If no row exists,
    ''' ExecuteNonQuery returns 0 and the user is told to save the record first; nothing is
    ''' inserted.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        Dim loadNotCmd As OleDb.OleDbCommand
        Dim loadNotCon As OleDb.OleDbConnection
        Dim loadNotSQL As OleDb.OleDbCommand
        Dim loadNotCmdStr As String
        Dim loadNotCmd1 As New OleDb.OleDbCommand

        ' *********************
        '
        '   Save notes
        '
        ' *********************
        loadNotCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' Notes
        loadNotCmdStr = "UPDATE GiftList SET GiftListNotes = ?"
        loadNotCmd = New OleDb.OleDbCommand(loadNotCmdStr, loadNotCon)
        loadNotCon.Open()
        loadNotCmd1 = New OleDb.OleDbCommand(loadNotCmdStr, loadNotCon)
        loadNotCmd1.Parameters.AddWithValue("@GiftListNotes", txtNotes.Text)
        ' The connection is closed before the warning, so it is not held open while the dialog
        ' waits.
        If loadNotCmd1.ExecuteNonQuery() = 0 Then
            loadNotCon.Close()
            MessageBox.Show("Please save the gift list information before adding notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        loadNotCon.Close()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub

    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        ' *********************
        '
        '   View Notes
        '
        ' *********************
        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False
        pnlToDoItem.Visible = False
        pnlReports.Visible = False

    End Sub

    ''' <summary>
    ''' Clicks Save Notes first so the preview reads the current notes text. If no record exists,
    ''' that click only shows its warning, and the preview still opens.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        ' *********************
        '
        '   Preview Notes
        '
        ' *********************
        btnSaveNotes.PerformClick()

        ' Report file and selection formula are passed in shared globals, set before the preview
        ' form is created; an empty formula adds no extra selection.
        gsReportFile = "notgiftlist.rpt"
        gsFormula = ""

        Dim frmPreview As New frmPreview
        frmPreview.Show()

    End Sub

    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        Dim loadToDoDocDat As OleDb.OleDbDataAdapter
        Dim loadToDoDocTab As DataTable
        Dim loadToDoDocCmd As String
        Dim DBConnection As String

        ' **************************************
        '
        '   Populate grid with attached links
        '
        ' **************************************
        DBConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        ' mlCatID is a Long set in code, so concatenating it into the SQL only adds digits.
        loadToDoDocCmd = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        loadToDoDocDat = New OleDb.OleDbDataAdapter(loadToDoDocCmd, DBConnection)
        loadToDoDocTab = New DataTable

        loadToDoDocDat.Fill(loadToDoDocTab)

        ' Show Files tab
        If loadToDoDocTab.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = loadToDoDocTab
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
        ' Both entry boxes are cleared on entry, so Delete and View need a grid click or a new
        ' selection first.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        ' *********************
        '
        '   Return to main menu
        '
        ' *********************
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Dispose()

    End Sub

    ''' <summary>
    ''' Returns from attachments to the info panel and hides every other panel it could be behind.
    ''' </summary>
    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        ' *********************
        '
        '   Return to ToDoList
        '
        ' *********************
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False

    End Sub

    ''' <summary>
    ''' Only copies the chosen path into the box; nothing is stored until Save Doc is clicked.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        ' *********************
        '
        '   Select File
        '
        ' *********************
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    ''' <summary>
    ''' Attaches the file in txtFilePath to this category with the description in txtDocDes, then
    ''' reloads the grid. Checks run in this order: a path is given, the file exists on disk, a
    ''' description is given; the first failing check warns and stops.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        Dim loadToDoDocDat As OleDb.OleDbDataAdapter
        Dim loadToDoDocTab As DataTable
        Dim loadToDoDocCmd As String
        Dim DBConnection As String
        Dim delToDoDoc As OleDb.OleDbCommand
        Dim delToDoDocConn As OleDb.OleDbConnection
        Dim delToDoDocSQL As OleDb.OleDbCommand
        Dim delToDoDocCmdStr As String
        Dim delToDoDocCM As New OleDb.OleDbCommand
        Dim addToDoDocConn As OleDb.OleDbConnection
        Dim addToDoDoc As OleDb.OleDbCommand
        Dim addToDoDocCmdStr As String
        Dim addToDoDocCM As New OleDb.OleDbCommand

        ' *********************
        '
        '   Check there is something entered
        '
        ' *********************
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' *********************************************
        '
        ' First, delete entry if it's already in table
        '
        ' *********************************************
        delToDoDocConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' From here on, any runtime error jumps to SaveDocError, including a failure in the grid
        ' refresh after the success message.
        On Error GoTo SaveDocError
        ' Removing any row with the same category and path before inserting keeps one row per
        ' path. Attaching a path first as "Quote" and then as "Final" leaves a single row
        ' described "Final".
        delToDoDocCmdStr = "DELETE * " & _
                    "FROM ToDoFiles " & _
                    "WHERE CatID = " & mlCatID & " AND " & _
                    "FilePath = ?"
        delToDoDoc = New OleDb.OleDbCommand(delToDoDocCmdStr, delToDoDocConn)
        delToDoDocConn.Open()
        delToDoDocCM = New OleDb.OleDbCommand(delToDoDocCmdStr, delToDoDocConn)
        delToDoDocCM.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        delToDoDocCM.ExecuteNonQuery()
        delToDoDocConn.Close()

        ' *********************************************
        '
        ' Second, add entry to table
        '
        ' *********************************************
        addToDoDocConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' The category goes in as digits. Path and description are positional parameters added in
        ' the order FilePath, DocDes to match the column list.
        addToDoDocCmdStr = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & _
                    mlCatID & ",?,?)"
        addToDoDoc = New OleDb.OleDbCommand(addToDoDocCmdStr, addToDoDocConn)
        addToDoDocConn.Open()
        addToDoDocCM = New OleDb.OleDbCommand(addToDoDocCmdStr, addToDoDocConn)
        addToDoDocCM.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        addToDoDocCM.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        addToDoDocCM.ExecuteNonQuery()
        addToDoDocConn.Close()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' *********************
        '
        '   Refresh list of attachments
        '
        ' *********************


        ' Show attachments
        grdDocs.Columns.Clear()
        DBConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        loadToDoDocCmd = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        loadToDoDocDat = New OleDb.OleDbDataAdapter(loadToDoDocCmd, DBConnection)
        loadToDoDocTab = New DataTable

        loadToDoDocDat.Fill(loadToDoDocTab)

        ' Show Files tab
        If loadToDoDocTab.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = loadToDoDocTab
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
        ' Exit Sub keeps the success path from falling into the error handler below.
        Exit Sub

' delToDoDocConn was created before On Error, so it always exists here. addToDoDocConn is Nothing
' if the failure came before it was created, hence the check. Closing a connection that is already
' closed does nothing.
SaveDocError:
        delToDoDocConn.Close()
        If addToDoDocConn IsNot Nothing Then addToDoDocConn.Close()
        MessageBox.Show("The file could not be attached." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        Dim loadToDoDocDat As OleDb.OleDbDataAdapter
        Dim loadToDoDocTab As DataTable
        Dim loadToDoDocCmd As String
        Dim DBConnection As String
        Dim delToDoDoc As OleDb.OleDbCommand
        Dim delToDoDocConn As OleDb.OleDbConnection
        Dim delToDoDocSQL As OleDb.OleDbCommand
        Dim delToDoDocCmdStr As String
        Dim delToDoDocCM As New OleDb.OleDbCommand

        ' *********************
        '
        '   Check if there is something selected to delete
        '
        ' *********************
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        ' *********************************************
        '
        ' First, delete entry if it's already in table
        '
        ' *********************************************
        delToDoDocConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        delToDoDocCmdStr = "DELETE * FROM ToDoFiles " & _
                    "WHERE CatID = " & mlCatID & " AND " & _
                    "FilePath = ?"
        delToDoDoc = New OleDb.OleDbCommand(delToDoDocCmdStr, delToDoDocConn)
        delToDoDocConn.Open()
        ' Finally closes the connection even if the delete throws; the exception still passes on
        ' to the caller.
        Try
            delToDoDocCM = New OleDb.OleDbCommand(delToDoDocCmdStr, delToDoDocConn)
            delToDoDocCM.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            delToDoDocCM.ExecuteNonQuery()
        Finally
            delToDoDocConn.Close()
        End Try

        ' *********************
        '
        '   Refresh list of attachments
        '
        ' *********************


        ' Show attachments
        grdDocs.Columns.Clear()
        DBConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        loadToDoDocCmd = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        loadToDoDocDat = New OleDb.OleDbDataAdapter(loadToDoDocCmd, DBConnection)
        loadToDoDocTab = New DataTable

        loadToDoDocDat.Fill(loadToDoDocTab)

        ' Show Files tab
        If loadToDoDocTab.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = loadToDoDocTab
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New System.Drawing.Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
        ' The boxes are cleared, so a second Delete needs a fresh selection.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the row's path and description into the entry boxes, which is how Delete, View and a
    ''' re-save learn which file is meant. It uses the current row rather than the clicked cell, and
    ''' reads columns 2 and 3 as laid out when the grid was bound.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value

    End Sub

    ''' <summary>
    ''' Checks that a path is given and the file still exists before starting it; Process.Start
    ''' receives the path itself, not a program name.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        ' *********************
        '
        '   Check if there is something selected to view
        '
        ' *********************
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        System.Diagnostics.Process.Start(txtFilePath.Text)
    End Sub

    ''' <summary>
    ''' Picks the help topic from the first visible panel, tested in the order info, attachments,
    ''' notes, reports. If none of these is visible, no help is shown.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        ' *********************************
        '
        '   Look for help depending on view
        '
        ' *********************************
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
    ''' Opens a preview for each checked option; rad2 also passes a selection formula joining
    ''' suppliers to the gift list. With no option checked, nothing opens.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' *********************
        '
        '   Preview Report
        '
        ' *********************
        Dim frmPreview As frmPreview
        If rad1.Checked = True Then
            gsReportFile = "giftlist.rpt"
            gsFormula = ""
            frmPreview = New frmPreview
            frmPreview.Show()
        End If
        If rad2.Checked = True Then
            gsReportFile = "supgiftlist.rpt"
            gsFormula = "{Suppliers.SupID} = {GiftList.SupID}"
            frmPreview = New frmPreview
            frmPreview.Show()
        End If
        If rad3.Checked = True Then
            gsReportFile = "cosgiftlist.rpt"
            gsFormula = ""
            frmPreview = New frmPreview
            frmPreview.Show()
        End If


    End Sub

    ''' <summary>
    ''' The picker's visibility follows the box. Save stores an empty string for an unchecked box,
    ''' whatever date the hidden picker holds.
    ''' </summary>
    Private Sub chkOrdDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOrdDat.CheckedChanged
        ' *********************
        '
        '   Ask for order date
        '
        ' *********************
        If chkOrdDat.Checked = True Then
            datOrdDat.Visible = True
        Else
            datOrdDat.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Same show-or-hide rule for the available-date picker.
    ''' </summary>
    Private Sub chkAvailDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkAvailDat.CheckedChanged
        ' *********************
        '
        '   Ask for available date
        '
        ' *********************
        If chkAvailDat.Checked = True Then
            datAvailDat.Visible = True
        Else
            datAvailDat.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Saves the info panel as the gift-list record. It builds the Y/N and short-date strings,
    ''' requires a supplier, and then, in one transaction, deletes all GiftList rows and inserts the
    ''' new one. Afterwards it updates the countdown calendar for the four dates and reloads the
    ''' panel through DisplayData.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim loadToDoCmd As OleDb.OleDbCommand
        Dim loadToDoCon As OleDb.OleDbConnection
        Dim loadToDoSQL As OleDb.OleDbCommand
        Dim loadToDoCmdStr As String
        Dim loadToDoCmd1 As New OleDb.OleDbCommand
        Dim MonVou As String
        Dim ConDat As String
        Dim OrdDat As String
        Dim AvailDat As String
        Dim DelDat As String

        ' ***********************
        '
        '   Save gift list info
        '
        ' ***********************
        loadToDoCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        If chkMonVou.Checked = True Then
            MonVou = "Y"
        Else
            MonVou = "N"
        End If
        ' An unchecked date becomes an empty string, which DisplayData reads as "not set" and
        ' which is also the value passed to the calendar update.
        If chkConDat.Checked = True Then
            ConDat = datConDat.Value.ToShortDateString()
        Else
            ConDat = ""
        End If
        If chkOrdDat.Checked = True Then
            OrdDat = datOrdDat.Value.ToShortDateString()
        Else
            OrdDat = ""
        End If
        If chkAvailDat.Checked = True Then
            AvailDat = datAvailDat.Value.ToShortDateString()
        Else
            AvailDat = ""
        End If
        If chkDelDat.Checked = True Then
            DelDat = datDelDat.Value.ToShortDateString()
        Else
            DelDat = ""
        End If

        ' SelectedValue is Nothing when no supplier is selected, as after the -1 assignments in
        ' Load and DisplayData. The check runs before any connection is opened.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' First, delete entry if it's already in table
        loadToDoCmdStr = "DELETE * FROM GiftList"
        loadToDoCmd = New OleDb.OleDbCommand(loadToDoCmdStr, loadToDoCon)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        loadToDoCon.Open()
        Dim oTrans As OleDb.OleDbTransaction = loadToDoCon.BeginTransaction()
        Try
            ' Each command is given oTrans because OleDb refuses to run a command without the
            ' transaction while one is pending on its connection.
            loadToDoCmd1 = New OleDb.OleDbCommand(loadToDoCmdStr, loadToDoCon, oTrans)
            loadToDoCmd1.ExecuteNonQuery()

            ' Second, add entry to table
            loadToDoCmdStr = "INSERT INTO GiftList (SupID, ListComp, MonVou, VouComp, ConDat, OrdDat, AvailDat, DelDat, GiftListNotes, ListRef) "
            loadToDoCmdStr = loadToDoCmdStr & _
                "VALUES (" & cboSupplier.SelectedValue & ",""" & "" & _
                """,""" & MonVou & "" & _
                """,""" & "" & "" & _
                """,""" & ConDat & "" & _
                """,""" & OrdDat & "" & _
                """,""" & AvailDat & "" & _
                """,""" & DelDat & "" & _
                """,?,?)"
            loadToDoCmd = New OleDb.OleDbCommand(loadToDoCmdStr, loadToDoCon)
            loadToDoCmd1 = New OleDb.OleDbCommand(loadToDoCmdStr, loadToDoCon, oTrans)
            ' Notes and list reference are bound in the order of the two ? placeholders.
            loadToDoCmd1.Parameters.AddWithValue("@GiftListNotes", txtNotes.Text)
            loadToDoCmd1.Parameters.AddWithValue("@ListRef", txtListRef.Text)
            loadToDoCmd1.ExecuteNonQuery()
            ' Commit runs only if both statements succeeded; otherwise Finally closes the
            ' connection with the transaction still uncommitted.
            oTrans.Commit()
        Finally
            loadToDoCon.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Called once per date, with the column name as its tag and an empty string for any unset
        ' date; btnDelete passes empty strings for the same four tags.
        UpdateCountDownCalendar(ConDat, "AUTO", "GiftList.ConDat", "", 0)
        UpdateCountDownCalendar(OrdDat, "AUTO", "GiftList.OrdDat", "", 0)
        UpdateCountDownCalendar(AvailDat, "AUTO", "GiftList.AvailDat", "", 0)
        UpdateCountDownCalendar(DelDat, "AUTO", "GiftList.DelDat", "", 0)

        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

        ' Reloading through DisplayData returns the panel to read-only and shows what was actually
        ' stored.
        DisplayData()

    End Sub

    ''' <summary>
    ''' Same show-or-hide rule for the consultation-date picker.
    ''' </summary>
    Private Sub chkConDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkConDat.CheckedChanged
        ' *********************
        '
        '   Ask for consultation date
        '
        ' *********************
        If chkConDat.Checked = True Then
            datConDat.Visible = True
        Else
            datConDat.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Opens the seating panel with each guest's name, head-of-family value and gift. GuestID stays
    ''' in column 0, hidden, because the save reads it from there. Only the gift column is marked
    ''' editable, and the whole grid is read-only until Update Seating Plan is clicked. With no
    ''' guests, the grid is left bound to whatever it held before.
    ''' </summary>
    Private Sub btnSeatingPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSeatingPlan.Click
        Dim DBConnection As String
        Dim loadSeatingData As OleDb.OleDbDataAdapter
        Dim loadSeatingTable As DataTable
        Dim loadSeatingDataSQL As String


        ' *********************************
        '
        '   Populate grid with guests
        '
        ' *********************************
        DBConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' Guest list;
        DBConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        loadSeatingDataSQL = "Select GuestID, GstNam, Head, Gift from Guests"
        loadSeatingData = New OleDb.OleDbDataAdapter(loadSeatingDataSQL, DBConnection)
        loadSeatingTable = New DataTable
        loadSeatingData.Fill(loadSeatingTable)
        If loadSeatingTable.Rows.Count <> 0 Then
            grdSeatingPlan.DataSource = loadSeatingTable
            grdSeatingPlan.Columns(0).HeaderText = "GuestID"
            grdSeatingPlan.Columns(1).HeaderText = "Name"
            grdSeatingPlan.Columns(2).HeaderText = "Head of family"
            grdSeatingPlan.Columns(3).HeaderText = "Gift given"
            ' Widths are in pixels; the hidden ID column keeps its default width.
            grdSeatingPlan.Columns(1).Width = 100
            grdSeatingPlan.Columns(2).Width = 373
            grdSeatingPlan.Columns(3).Width = 373
            grdSeatingPlan.Columns(0).ReadOnly = True
            grdSeatingPlan.Columns(1).ReadOnly = True
            grdSeatingPlan.Columns(2).ReadOnly = True
            grdSeatingPlan.Columns(3).ReadOnly = False
            grdSeatingPlan.Columns(0).Visible = False
            grdSeatingPlan.Font = New System.Drawing.Font("Arial", 10)
        End If
        DBConnection = Nothing

        pnlSeatingPlan.Visible = True
        pnlSeatingPlan.BringToFront()
        pnlToDoItem.Visible = False
        ' The grid as a whole starts read-only here; btnUpdateSeatingPlan clears this flag to
        ' allow editing.
        grdSeatingPlan.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Back from the seating plan to the info panel.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
        ' *********************
        '
        '   Go back to gift list information screen
        '
        ' *********************
        mMode = ""
        pnlToDoItem.Visible = True
        pnlSeatingPlan.Visible = False

    End Sub

    ''' <summary>
    ''' Same hand-back to the to-do list as the other main-menu buttons.
    ''' </summary>
    Private Sub btnMainMenu7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu7.Click
        ' *********************
        '
        '   Return to main menu
        '
        ' *********************
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Dispose()

    End Sub

    ''' <summary>
    ''' Previews the gifts-received report with no selection formula.
    ''' </summary>
    Private Sub btnPrintGifts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintGifts.Click
        ' *********************
        '
        '   Preview Report
        '
        ' *********************

        gsReportFile = "giftsrec.rpt"
        gsFormula = ""
        Dim frmPreview As New frmPreview
        frmPreview.Show()

    End Sub

    ''' <summary>
    ''' Same show-or-hide rule for the delivery-date picker.
    ''' </summary>
    Private Sub chkDelDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkDelDat.CheckedChanged
        ' *********************
        '
        '   Ask for delivery date
        '
        ' *********************
        If chkDelDat.Checked = True Then
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If


    End Sub

    ''' <summary>
    ''' Opens the suppliers form with the selected supplier's id in glSupID. This form is hidden,
    ''' not disposed, and is left in gFrmReturnTo with gbReturnToMenu False, so its state survives
    ''' until it is shown again.
    ''' </summary>
    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        ' *********************
        '
        '   Go to suppliers
        '
        ' *********************
        glSupID = cboSupplier.SelectedValue
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmSuppliers.Show()
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width
        frmSuppliers.Height = Me.Height
        Visible = False

    End Sub

    ''' <summary>
    ''' Same hand-over for the costs form, passing this form's category through glCatID.
    ''' </summary>
    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click
        ' *********************
        '
        '   Go to costs
        '
        ' *********************
        glCatID = mlCatID
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmCosts.Show()
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width
        frmCosts.Height = Me.Height
        Visible = False
    End Sub

    ''' <summary>
    ''' Queries the suppliers again each time the list opens, so suppliers added or renamed on the
    ''' suppliers form appear without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim loadSupConn As OleDb.OleDbConnection
        Dim loadSupCmd As String
        Dim loadSupDat As OleDb.OleDbDataAdapter
        Dim loadSupTab As DataTable

        ' *********************
        '
        '   Load suppliers
        '
        ' *********************
        loadSupConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        loadSupCmd = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        loadSupDat = New OleDb.OleDbDataAdapter(loadSupCmd, loadSupConn)
        loadSupTab = New DataTable
        loadSupDat.Fill(loadSupTab)

        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = loadSupTab
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If() keeps the earlier value when it is not Nothing: a previous SupID of 4 is selected
        ' again, while no earlier selection gives -1 and leaves nothing selected. A supplier
        ' deleted in the meantime also ends with nothing selected.
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub

    ''' <summary>
    ''' Switches the info panel to edit mode. The loop disables every button in the panel, which
    ''' blocks navigation while editing; the lines after it then show and enable Save and Cancel, so
    ''' they must stay after the loop.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' *********************
        '
        '   Enable data for saving
        '
        ' *********************
        Dim ctrl As Control

        For Each ctrl In pnlToDoItem.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is CheckBox Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is DateTimePicker Then
                ctrl.Enabled = True
            End If
            If TypeOf ctrl Is Button Then
                ctrl.Enabled = False
            End If
        Next

        btnUpdate.Visible = False
        btnSave.Visible = True
        btnSave.Enabled = True
        btnCancel.Visible = True
        btnCancel.Enabled = True
        btnDelete.Visible = False
        btnDelete.Enabled = False

    End Sub

    ''' <summary>
    ''' Discards edits by reloading the stored record, which also returns the panel to read-only.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        DisplayData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim loadToDoCmd As OleDb.OleDbCommand
        Dim loadToDoCon As OleDb.OleDbConnection
        Dim loadToDoSQL As OleDb.OleDbCommand
        Dim loadToDoCmdStr As String
        Dim loadToDoCmd1 As New OleDb.OleDbCommand

        ' ***********************
        '
        '   Delete gift list info
        '
        ' ***********************
        If MessageBox.Show _
            ("Are you sure you wish to delete this entry?" & vbCrLf & "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then Exit Sub

        loadToDoCon = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' Delete entry if it's already in table
        loadToDoCmdStr = "DELETE * FROM GiftList"
        loadToDoCmd = New OleDb.OleDbCommand(loadToDoCmdStr, loadToDoCon)
        loadToDoCon.Open()
        Try
            loadToDoCmd1 = New OleDb.OleDbCommand(loadToDoCmdStr, loadToDoCon)
            loadToDoCmd1.ExecuteNonQuery()
        Finally
            loadToDoCon.Close()
        End Try

        UpdateCountDownCalendar("", "AUTO", "GiftList.ConDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "GiftList.OrdDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "GiftList.AvailDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "GiftList.DelDat", "", 0)

        DisplayData()

    End Sub

    ''' <summary>
    ''' Writes each grid row's gift text back to Guests by GuestID, with one UPDATE and one open and
    ''' close per row. It then returns the grid to read-only and shows the Update button again.
    ''' </summary>
    Private Sub btnSaverSeatPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaverSeatPlan.Click
        Dim extSeatSQL As String
        Dim extSeatConn As OleDb.OleDbConnection
        Dim extSeatCmd As OleDb.OleDbCommand
        Dim extSeatCmd1 As New OleDb.OleDbCommand
        Dim rowCounter As Decimal
        Dim loadEventID As Long
        Dim loadGuestName As String
        Dim loadGift As String
        Dim gridRow As DataGridViewRow

        extSeatConn = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        rowCounter = 0

        ' rowCounter rises by one on each pass, so Rows(rowCounter) is the same row as gridRow.
        For Each gridRow In grdSeatingPlan.Rows
            loadEventID = grdSeatingPlan.Rows(Convert.ToInt32(rowCounter)).Cells(0).Value
            ' FormattedValue is the text shown in the cell, so what the user sees is what is
            ' stored.
            loadGift = grdSeatingPlan.Rows(Convert.ToInt32(rowCounter)).Cells(3).FormattedValue

            ' GuestID comes from the hidden column as a number; the gift text goes in as a
            ' parameter.
            extSeatSQL = "Update Guests SET Gift = ? WHERE GuestID = " & loadEventID & ";"
            extSeatCmd = New OleDb.OleDbCommand(extSeatSQL, extSeatConn)
            extSeatConn.Open()
            Try
                extSeatCmd1 = New OleDb.OleDbCommand(extSeatSQL, extSeatConn)
                extSeatCmd1.Parameters.AddWithValue("@Gift", loadGift)
                extSeatCmd1.ExecuteNonQuery()
            Finally
                extSeatConn.Close()
            End Try

            rowCounter += 1
        Next

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        mMode = ""
        btnUpdateSeatingPlan.Visible = True
        btnUpdateSeatingPlan.Enabled = True
        btnSaverSeatPlan.Enabled = False
        btnSaverSeatPlan.Visible = False
        grdSeatingPlan.ReadOnly = True
        ' DisplayData reloads the record and resets the info panel's buttons; it changes no panel
        ' visibility, so the seating panel stays in front.
        DisplayData()

    End Sub

    ''' <summary>
    ''' Lets the user edit the grid and swaps the Update button for Save; leaving edit mode is done
    ''' only by the save handler.
    ''' </summary>
    Private Sub btnUpdateSeatingPlan_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateSeatingPlan.Click
        grdSeatingPlan.ReadOnly = False
        btnUpdateSeatingPlan.Visible = False
        btnUpdateSeatingPlan.Enabled = False
        btnSaverSeatPlan.Enabled = True
        btnSaverSeatPlan.Visible = True
    End Sub
End Class
