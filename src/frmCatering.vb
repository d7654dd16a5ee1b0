Imports System.Data.OleDb
Imports System.IO
Public Class frmCatering

    Public mMode As String
    ''' <summary>
    ''' Passed to the costs form as glCatID. The attachment queries use the same value 5 for CatID.
    ''' </summary>
    Public mlCatID As Long = 5

    ''' <summary>
    ''' Runs each time the form becomes active, including on return from the suppliers and costs
    ''' forms. This lets the header pick up the current wedding details.
    ''' </summary>
    Private Sub frmCatering_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        'Display title
        gsReportType = "Client"
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        ' With no wedding date, only the names are shown. Otherwise the date and days left are
        ' appended to the same label.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
    End Sub

    ''' <summary>
    ''' A confirmation is asked only while the main panel is showing. From the sub-screens the
    ''' window closes without asking.
    ''' </summary>
    Private Sub frmCatering_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        'If to do item is displayed then ask if user wants to exit
        If pnlToDoItem.Visible Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
                "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If
        End If

        'Close application
        End

    End Sub

    ''' <summary>
    ''' Shows the first Cater row joined to its supplier. A Cater row whose SupID has no match in
    ''' Suppliers is not returned, so the form shows blanks as if nothing were booked.
    ''' </summary>
    Private Sub DisplayData()
        'Purpose: To fill selected data from database onto form.

        'Declare Local Variables
        Dim sConn As String                'Connection string for the database
        Dim sSQL As String                 'SQL String
        Dim MyAdapter As OleDbDataAdapter 'Data adapter – retrieves data from database
        Dim MyTable As DataTable          'Datatable – holds data in memory
        Dim objPnl As Control

        'Define the connection string to the database
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "SELECT Cater.*, Suppliers.SupNam FROM Cater INNER JOIN Suppliers ON Cater.SupID = Suppliers.SupID;"
        'Retrieve the data
        MyAdapter = New OleDbDataAdapter(sSQL, sConn)

        MyTable = New DataTable()

        'Reset the edit/add/find mode
        mMode = ""

        'Retrieve the data
        MyAdapter.Fill(MyTable)

        'If no catering found then blank out the data
        If MyTable.Rows.Count = 0 Then
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            chkVenue.Checked = False
            txtWRMenu.Text = ""
            txtWRDrink.Text = ""
            txtWBMenu.Text = ""
            txtWBDrink.Text = ""
            txtRecMenu.Text = ""
            txtRecDrink.Text = ""
            cboDelCol.SelectedIndex = -1
            txtDelWho.Text = ""
            txtDelInfo.Text = ""
            chkCons.Checked = False
            datCons.Visible = False
            chkProv.Checked = False
            datProv.Visible = False
            chkConf.Checked = False
            datConf.Visible = False
            chkDelDat.Checked = False
            datDelDat.Visible = False
            txtNotes.Text = ""
        Else
            ' Fields are assigned with no null checks, so every text and date column must hold a
            ' string, even an empty one. btnSave always writes strings.
            Dim row As DataRow
            row = MyTable.Rows(0)
            ' This only selects an item if cboSupplier is already bound to the supplier table.
            ' Load binds it before calling DisplayData.
            cboSupplier.SelectedValue = row("SupID")
            ' Venue is stored as "Y" or "N" by btnSave.
            If row("Venue") = "Y" Then chkVenue.Checked = True Else chkVenue.Checked = False
            txtWRMenu.Text = row("WRMenu")
            txtWRDrink.Text = row("WRDrink")
            txtWBMenu.Text = row("WBMenu")
            txtWBDrink.Text = row("WBDrink")
            txtRecMenu.Text = row("RecMenu")
            txtRecDrink.Text = row("RecDrink")
            txtDelWho.Text = row("DelWho")
            txtDelInfo.Text = row("DelInfo")
            cboDelCol.Text = row("DelCol")
            ' An empty ConDat means the date was not set, so the checkbox and picker are hidden.
            ' Otherwise the text is parsed with CDate in the current culture.
            If row("ConDat") = "" Then
                chkCons.Checked = False
                datCons.Visible = False
            Else
                chkCons.Checked = True
                datCons.Visible = True
                datCons.Value = CDate(row("ConDat"))
            End If
            If row("ProvBkDat") = "" Then
                chkProv.Checked = False
                datProv.Visible = False
            Else
                chkProv.Checked = True
                datProv.Visible = True
                datProv.Value = CDate(row("ProvBkDat"))
            End If
            If row("BkCon") = "" Then
                chkConf.Checked = False
                datConf.Visible = False
            Else
                chkConf.Checked = True
                datConf.Visible = True
                datConf.Value = CDate(row("BkCon"))
            End If
            If row("DelDat") = "" Then
                chkDelDat.Checked = False
                datDelDat.Visible = False
            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                datDelDat.Value = CDate(row("DelDat"))
            End If

            txtNotes.Text = row("CatNotes")
        End If


        ' Puts the panel into read-only view: input controls are locked and every button is
        ' enabled. btnUpdate_Click reverses this.
        For Each objPnl In pnlToDoItem.Controls
            If TypeOf objPnl Is TextBox Then objPnl.Enabled = False
            If TypeOf objPnl Is ComboBox Then objPnl.Enabled = False
            If TypeOf objPnl Is CheckBox Then objPnl.Enabled = False
            If TypeOf objPnl Is DateTimePicker Then objPnl.Enabled = False
            If TypeOf objPnl Is Button Then objPnl.Enabled = True
        Next

        ' Read-only view shows Update and Delete. Save and Cancel appear only while editing.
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
    ''' Opens the to-do list at this window's position and size, then disposes this form.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top : frmToDoList.Left = Me.Left : frmToDoList.Width = Me.Width : frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' The supplier list is bound before DisplayData, so the stored SupID can be selected.
    ''' </summary>
    Private Sub frmCatering_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        'Purpose: Initialise form

        Dim sConn As String                'Connection string for the database
        Dim sSQL As String                 'SQL String
        Dim MyAdapter As OleDbDataAdapter 'Data adapter – retrieves data from database
        Dim MyTable As DataTable          'Datatable – holds data in memory
        Dim objPnl As Control

        'Define the connection string to the database
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        'Create the SQL query
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        'Retrieve the data
        MyAdapter = New OleDbDataAdapter(sSQL, sConn)
        MyTable = New DataTable()
        MyAdapter.Fill(MyTable)

        cboSupplier.DataSource = MyTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' Starts with no supplier selected, in case no catering row is found.
        cboSupplier.SelectedValue = -1

        'Display data
        DisplayData()

        BackColor = Color.FromArgb(255, 240, 245)
        ' Only direct children of the form are visited, so controls inside the panels keep their
        ' designer colours. The value 255, 240, 245 is LavenderBlush, the colour the designer sets
        ' on the form.
        For Each objPnl In Controls
            If TypeOf objPnl Is Label Then objPnl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf objPnl Is Panel Then objPnl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf objPnl Is Button Then objPnl.BackColor = Color.FromArgb(194, 194, 194)
        Next

        For Each objPnl In pnlToDoItem.Controls
            If TypeOf objPnl Is TextBox Then objPnl.Enabled = False
            If TypeOf objPnl Is ComboBox Then objPnl.Enabled = False
            If TypeOf objPnl Is CheckBox Then objPnl.Enabled = False
            If TypeOf objPnl Is DateTimePicker Then objPnl.Enabled = False
        Next
    End Sub

    ''' <summary>
    ''' pnlToDoItem is brought to the front. pnlReports becomes visible but stays behind it, and the
    ''' help handler checks pnlToDoItem first.
    ''' </summary>
    Private Sub frmCatering_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        'Show to do item panel
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True
    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top : frmToDoList.Left = Me.Left : frmToDoList.Width = Me.Width : frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        'Purpose: Display reports sub screen

        'Display sub screen
        pnlReports.Visible = True
        pnlReports.BringToFront()

        'Hide previous sub screen
        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False

    End Sub

    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        'Purpose: Back to main page

        'Reset the add/edit mode
        mMode = ""

        'Display sub screen
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()

        'Hide previous sub screen
        pnlNotes.Visible = False
        pnlReports.Visible = False

    End Sub
    Private Sub btnMainMenu4_Click(sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top : frmToDoList.Left = Me.Left : frmToDoList.Width = Me.Width : frmToDoList.Height = Me.Height
        Me.Dispose()

    End Sub
    ''' <summary>
    ''' The UPDATE has no WHERE clause, so it writes to every Cater row. btnSave keeps the table at
    ''' one row at most. With no row, nothing is stored and the user is told so.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        'Purpose: Save notes

        'Declare Local Variables
        Dim X As OleDbCommand                       'OleDbCommand, used to execute SQL
        Dim sSQLNOTES As String

        Dim cnn As Object
        Dim cmd As OleDbCommand = New OleDbCommand()


        'Define connection string
        cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        'Create SQL String
        sSQLNOTES = "UPDATE Cater SET CatNotes = ?"
        X = New OleDbCommand(sSQLNOTES, cnn)
        cnn.Open()
        cmd = New OleDbCommand(sSQLNOTES, cnn)
        cmd.Parameters.AddWithValue("?", txtNotes.Text)
        Dim iRows As Integer
        Try
            iRows = cmd.ExecuteNonQuery()
        Finally
            cnn.Close()
        End Try

        If iRows = 0 Then
            MessageBox.Show("Please save the catering details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", _
             MessageBoxButtons.OK, MessageBoxIcon.None)
    End Sub

    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click
        'Purpose: Display notes sub screen

        'Display sub screen
        pnlNotes.Visible = True
        pnlNotes.BringToFront()

        'Hide previous sub screen
        pnlToDoItem.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False

    End Sub

    ''' <summary>
    ''' Saves first so the notes report prints what is stored, not just what is typed.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        'Save and then print
        btnSaveNotes.PerformClick()

        'Purpose: Print notes

        'Set the report to load 
        gsReportFile = "notcatering.rpt"
        ' The report choice is passed through gsReportFile and gsFormula, so both are set before
        ' the preview form is created.
        gsFormula = ""

        Dim X As New frmPreview
        X.Show()

    End Sub

    ''' <summary>
    ''' Lists the attachments stored for CatID 5. The grid is hidden when there are none, and the
    ''' entry fields are cleared.
    ''' </summary>
    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click
        'Purpose: Display attached documents


        Dim sConn As String                'Connection string for the database
        Dim sSQL As String                 'SQL String
        Dim MyAdapter As OleDbDataAdapter 'Data adapter – retrieves data from database
        Dim MyTable As DataTable          'Datatable – holds data in memory
        Dim lCatID As Long = 5


        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        'Create the SQL query
        sSQL = "Select * from ToDoFiles WHERE CatID = " & lCatID
        'Retrieve the data
        MyAdapter = New OleDbDataAdapter(sSQL, sConn)
        MyTable = New DataTable()
        MyAdapter.Fill(MyTable)
        If MyTable.Rows.Count <> 0 Then
            'Fill the grid
            grdDocs.Visible = True
            grdDocs.DataSource = MyTable
            ' Columns are addressed by position from SELECT *. The first two are hidden, and 2 and
            ' 3 must be the file path and description, as grdDocs_CellClick also assumes.
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"


            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        'Display sub screen
        pnlAttach.Visible = True
        pnlAttach.BringToFront()

        'Hide previous sub screen
        pnlToDoItem.Visible = False
        pnlNotes.Visible = False
        pnlReports.Visible = False

        txtFilePath.Text = ""
        txtDocDes.Text = ""


    End Sub

    Private Sub btnMainMenu5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu5.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top : frmToDoList.Left = Me.Left : frmToDoList.Width = Me.Width : frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnBack4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        'Purpose: Back to main page


        'Reset the add/edit mode
        mMode = ""

        'Display sub screen
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()

        'Hide previous sub screen
        pnlNotes.Visible = False
        pnlReports.Visible = False
        pnlAttach.Visible = False

    End Sub

    ''' <summary>
    ''' The path is taken only when a file is chosen. On cancel, the box is left as it is.
    ''' </summary>
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        Dim cnn As Object
        Dim cmd As OleDbCommand = New OleDbCommand()
        Dim X As OleDbCommand   'OleDbCommand, used to execute SQL
        Dim sSQL As String
        Dim lCatID As Long = 5


        'Return error if no file has been selected
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        'Return error if no file exists
        If File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        'Return error if no description entered
        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Delete if already exists
        cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        'Create SQL String
        On Error Resume Next
        ' From the On Error Resume Next above onward, a failing statement is skipped and the
        ' method carries on. A failed delete or insert is reported instead of the success message.
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & 5 & _
         " AND FilePath = ?"
        cmd = New OleDbCommand(sSQL, cnn)
        cnn.Open()
        X = New OleDbCommand(sSQL, cnn)
        X.Parameters.AddWithValue("?", txtFilePath.Text)
        X.ExecuteNonQuery()
        cnn.Close()

        'Add to database
        cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        'Create SQL String
        sSQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) VALUES (" & lCatID & ", ?, ?)"
        cmd = New OleDbCommand(sSQL, cnn)
        cnn.Open()
        X = New OleDbCommand(sSQL, cnn)
        X.Parameters.AddWithValue("?", txtFilePath.Text)
        X.Parameters.AddWithValue("?", txtDocDes.Text)
        X.ExecuteNonQuery()
        cnn.Close()

        If Err.Number <> 0 Then
            MessageBox.Show("The file could not be saved." & vbCrLf & Err.Description, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", _
       MessageBoxButtons.OK, MessageBoxIcon.None)

        'Refresh grid view
        grdDocs.Columns.Clear()

        Dim sConn As String                'Connection string for the database
        Dim sSQL2 As String                 'SQL String
        Dim MyAdapter As OleDbDataAdapter 'Data adapter – retrieves data from database
        Dim MyTable As DataTable          'Datatable – holds data in memory
        lCatID = 5


        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        'Create the SQL query
        sSQL2 = "Select * from ToDoFiles WHERE CatID = " & lCatID
        'Retrieve the data
        MyAdapter = New OleDbDataAdapter(sSQL2, sConn)
        MyTable = New DataTable()
        MyAdapter.Fill(MyTable)
        If MyTable.Rows.Count <> 0 Then
            'Fill the grid

            grdDocs.Visible = True
            grdDocs.DataSource = MyTable
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"


            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Removes only the database row matching this exact path text. The file on disk is not
    ''' touched.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click

        Dim X As OleDbCommand   'OleDbCommand, used to execute SQL
        Dim sSQL As String
        Dim cnn As Object
        Dim cmd As OleDbCommand = New OleDbCommand()

        'Return error if no file has been selected
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        'Delete file from database
        cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        'Create SQL String
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & 5 & _
         " AND FilePath = ?"
        X = New OleDbCommand(sSQL, cnn)
        cnn.Open()
        cmd = New OleDbCommand(sSQL, cnn)
        cmd.Parameters.AddWithValue("?", txtFilePath.Text)
        Try
            cmd.ExecuteNonQuery()
        Finally
            cnn.Close()
        End Try

        grdDocs.Columns.Clear()
        'Refresh grid view


        Dim sConn As String                'Connection string for the database
        Dim sSQL2 As String                 'SQL String
        Dim MyAdapter As OleDbDataAdapter 'Data adapter – retrieves data from database
        Dim MyTable As DataTable          'Datatable – holds data in memory


        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        'Create the SQL query
        sSQL2 = "Select * from ToDoFiles WHERE CatID = " & 5
        'Retrieve the data
        MyAdapter = New OleDbDataAdapter(sSQL2, sConn)
        MyTable = New DataTable()
        MyAdapter.Fill(MyTable)
        If MyTable.Rows.Count <> 0 Then
            'Fill the grid

            grdDocs.Visible = True
            grdDocs.DataSource = MyTable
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
    ''' Copies the clicked row's path and description into the entry boxes, and View and Delete act
    ''' on those values.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        'Purpose: On row select, populate file path and file description

        txtFilePath.Text = grdDocs.CurrentRow.Cells.Item(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells.Item(3).Value

    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        'Purpose: View selected document

        'Return error if no file has been selected
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        'Return error if no file exists
        If File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If


        ' Opens the file with its associated program through the shell.
        Process.Start(txtFilePath.Text)

    End Sub


    ''' <summary>
    ''' The help topic follows the first visible panel in this order. The sub-screen handlers hide
    ''' the other panels, so the order decides the topic when more than one is visible.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click

        'Set namespace
        HelpProvider1.HelpNamespace = gsHelpFile

        If pnlToDoItem.Visible Then 'on side page
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listinfo.htm")
        ElseIf pnlAttach.Visible Then 'on attachment page
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listfiles.htm")
        ElseIf pnlNotes.Visible Then 'on notes page
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listnotes.htm")
        ElseIf pnlReports.Visible Then 'on reports page
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listreps.htm")
        End If
    End Sub

    ''' <summary>
    ''' rad1 to rad3 share one container, so only one is checked. rad1 is checked by default.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        'Purpose: Run preview page with report

        'Catering Information
        If rad1.Checked Then
            'Set the report to load
            gsReportFile = "catering.rpt"
            gsFormula = ""

            Dim X As New frmPreview
            X.Show()
        End If

        '1 - Catering Information, supplier info and notes
        If rad2.Checked Then
            'Set the report to load
            gsReportFile = "supcatering.rpt"
            gsFormula = ""

            Dim X As New frmPreview
            X.Show()
        End If

        '2 - Catering Costs Information and notes
        If rad3.Checked Then
            'Set the report to load
            gsReportFile = "coscatering.rpt"
            gsFormula = ""

            Dim X As New frmPreview
            X.Show()

        End If

    End Sub
    ''' <summary>
    ''' Checking the box reveals the date. Unchecking it means the date is saved as empty.
    ''' </summary>
    Private Sub chkCons_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkCons.CheckedChanged
        'Purpose: Show date of consultation when needed.
        If chkCons.Checked Then
            datCons.Visible = True
        Else
            datCons.Visible = False
        End If
    End Sub

    Private Sub chkProv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkProv.CheckedChanged
        'Purpose: Show date provisionally booked when needed.
        If chkProv.Checked Then
            datProv.Visible = True
        Else
            datProv.Visible = False
        End If
    End Sub

    Private Sub chkConf_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkConf.CheckedChanged
        'Purpose: Show date confirmed when needed.
        If chkConf.Checked Then
            datConf.Visible = True
        Else
            datConf.Visible = False
        End If
    End Sub

    Private Sub chkDelDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDelDat.CheckedChanged
        'Purpose: Show date of delivery when needed.
        If chkDelDat.Checked Then
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If
    End Sub
    ''' <summary>
    ''' Saves the booking by emptying Cater and inserting one new row, so the table never holds more
    ''' than one catering row. The delete and the insert run in one transaction on one connection.
    ''' If the insert fails, the delete is rolled back and the saved row stays.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'Purpose: Save catering details
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Declare Local Variables
        Dim X As OleDbCommand                       'OleDbCommand, used to execute SQL
        Dim sSQL As String

        Dim cnn As Object
        Dim cmd As OleDbCommand = New OleDbCommand()
        Dim sDate As String
        Dim sConsultationDate As String
        Dim sBookProvDate As String
        Dim sBookConfDate As String
        Dim dDDate As Date
        Dim sDDate As String
        Dim sVenue As String

        cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        'Check if Venue is checked
        If chkVenue.Checked = True Then
            sVenue = "Y"
        Else
            sVenue = "N"
        End If
        'Check if Consulatition Date is shown, if so get data from text entry field
        If chkCons.Checked = True Then
            ' ToShortDateString uses the current culture and drops the time. At most the first 10
            ' characters are kept. DisplayData reads the text back with CDate in the same culture.
            sDate = datCons.Value.ToShortDateString()
            sConsultationDate = Strings.Left(sDate, 10)
        Else
            ' An unchecked date is stored as an empty string, not null. DisplayData treats "" as
            ' no date.
            sConsultationDate = ""
        End If
        'Check if Provisional Book Date is shown, if so get data from text entry field
        If chkProv.Checked = True Then
            sDate = datProv.Value.ToShortDateString()
            sBookProvDate = Strings.Left(sDate, 10)
        Else
            sBookProvDate = ""
        End If
        'Check if Book Confirmed Date is shown, if so get data from text entry field
        If chkConf.Checked = True Then
            sDate = datConf.Value.ToShortDateString()
            sBookConfDate = Strings.Left(sDate, 10)
        Else
            sBookConfDate = ""
        End If
        'Check if Delivery Date is shown, if so get data from text entry field
        If chkDelDat.Checked = True Then
            dDDate = datDelDat.Value
            ' The Date is turned into short date text in the same way as above.
            sDDate = Strings.Left(dDDate.ToShortDateString(), 10)
        Else
            sDDate = ""
        End If

        'Empty table
        sSQL = "DELETE * FROM Cater"
        X = New OleDbCommand(sSQL, cnn)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        cnn.Open()
        Dim oTrans As OleDbTransaction = cnn.BeginTransaction()
        cmd = New OleDbCommand(sSQL, cnn, oTrans)
        Try
            cmd.ExecuteNonQuery()

            'Add data, including memo fields for notes
            sSQL = "INSERT INTO Cater (SupID, Venue, WRMenu, WRDrink, WBMenu, WBDrink, RecMenu, RecDrink, CatNotes, ConDat, ProvBkDat, BkCon, DelDat, DelCol, DelWho, DelInfo) "
            sSQL = sSQL & "VALUES (?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?, ?)"

            X = New OleDbCommand(sSQL, cnn)
            cmd = New OleDbCommand(sSQL, cnn, oTrans)
            cmd.Parameters.AddWithValue("?", cboSupplier.SelectedValue)
            cmd.Parameters.AddWithValue("?", sVenue)
            cmd.Parameters.AddWithValue("?", txtWRMenu.Text)
            cmd.Parameters.AddWithValue("?", txtWRDrink.Text)
            cmd.Parameters.AddWithValue("?", txtWBMenu.Text)
            cmd.Parameters.AddWithValue("?", txtWBDrink.Text)
            cmd.Parameters.AddWithValue("?", txtRecMenu.Text)
            cmd.Parameters.AddWithValue("?", txtRecDrink.Text)
            cmd.Parameters.AddWithValue("?", txtNotes.Text)
            cmd.Parameters.AddWithValue("?", sConsultationDate)
            cmd.Parameters.AddWithValue("?", sBookProvDate)
            cmd.Parameters.AddWithValue("?", sBookConfDate)
            cmd.Parameters.AddWithValue("?", sDDate)
            cmd.Parameters.AddWithValue("?", cboDelCol.Text)
            cmd.Parameters.AddWithValue("?", txtDelWho.Text)
            cmd.Parameters.AddWithValue("?", txtDelInfo.Text)
            cmd.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            cnn.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        'Update countdown calendar
        UpdateCountDownCalendar(sConsultationDate, "AUTO", "Cater.ConDat", "", 0)
        UpdateCountDownCalendar(sBookProvDate, "AUTO", "Cater.ProvBkDat", "", 0)
        UpdateCountDownCalendar(sBookConfDate, "AUTO", "Cater.BkCon", "", 0)
        UpdateCountDownCalendar(sDDate, "AUTO", "Cater.DelDat", "", 0)

        ' Returns to the read-only view and reloads what was just written.
        mMode = ""
        'Show to do item panel
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False


        'Display data
        DisplayData()

    End Sub


    ''' <summary>
    ''' The form is hidden, not disposed, so the same instance can be shown again through
    ''' gFrmReturnTo.
    ''' </summary>
    Private Sub btnSuppliers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        'Purpose: Display suppliers form

        'Store the variables to be used on the suppliers form
        glSupID = cboSupplier.SelectedValue
        gbReturnToMenu = False
        gFrmReturnTo = Me

        'Show suppliers form
        frmSuppliers.Show()
        frmSuppliers.Top = Me.Top : frmSuppliers.Left = Me.Left : frmSuppliers.Width = Me.Width : frmSuppliers.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub btnCosts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCosts.Click
        'Purpose: Display costs form

        'Store the variables to be used on the costs form
        glCatID = mlCatID
        gbReturnToMenu = False
        gFrmReturnTo = Me

        'Show costs form
        frmCosts.Show()
        frmCosts.Top = Me.Top : frmCosts.Left = Me.Left : frmCosts.Width = Me.Width : frmCosts.Height = Me.Height
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Reloads the supplier list each time it opens, so suppliers added on the suppliers form
    ''' appear without reopening this screen.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        Dim sConn As String                'Connection string for the database
        Dim sSQL As String                 'SQL String
        Dim MyAdapter As OleDbDataAdapter 'Data adapter – retrieves data from database
        Dim MyTable As DataTable          'Datatable – holds data in memory

        'Define the connection string to the database
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        'Create the SQL query
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"

        'Retrieve the data
        MyAdapter = New OleDbDataAdapter(sSQL, sConn)
        MyTable = New DataTable()

        MyAdapter.Fill(MyTable)

        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = MyTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub
    ''' <summary>
    ''' Enters edit mode. Every button on the panel, including navigation, is disabled here, and
    ''' then only Save and Cancel are re-enabled. The user must therefore save or cancel before
    ''' leaving the screen.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim objPnl As Control

        For Each objPnl In pnlToDoItem.Controls
            If TypeOf objPnl Is TextBox Then objPnl.Enabled = True
            If TypeOf objPnl Is ComboBox Then objPnl.Enabled = True
            If TypeOf objPnl Is CheckBox Then objPnl.Enabled = True
            If TypeOf objPnl Is DateTimePicker Then objPnl.Enabled = True
            If TypeOf objPnl Is Button Then objPnl.Enabled = False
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
    ''' Discards edits by reloading from the database, which also returns the panel to read-only
    ''' view.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        'Purpose: Cancel update of catering

        'Display data for current client
        DisplayData()
    End Sub

    ''' <summary>
    ''' Removes the catering booking and clears its countdown calendar entries. It uses the same
    ''' four keys that btnSave writes.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'Purpose: Delete catering for current client

        'Declare Local Variables
        Dim X As OleDbCommand                       'OleDbCommand, used to execute SQL
        Dim sSQL As String
        Dim cnn As Object
        Dim cmd As OleDbCommand = New OleDbCommand()

        'Confirm deletion with user
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & _
            "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        'Delete Entry from Catering Table
        cnn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        sSQL = "DELETE * FROM Cater"
        X = New OleDbCommand(sSQL, cnn)
        cnn.Open()
        cmd = New OleDbCommand(sSQL, cnn)
        Try
            cmd.ExecuteNonQuery()
        Finally
            cnn.Close()
        End Try

        'Update countdown calendar
        UpdateCountDownCalendar("", "AUTO", "Cater.ConDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Cater.ProvBkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Cater.BkCon", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Cater.DelDat", "", 0)

        'Display data
        DisplayData()

    End Sub

End Class
