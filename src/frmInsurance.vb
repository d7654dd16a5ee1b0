Option Explicit On

Imports System.Data.OleDb
Imports System.IO

''' <summary>
''' This form edits the single insurance record and its notes, attaches files under its category,
''' and opens reports, suppliers and costs. The four panels share one area, and each button brings
''' one to the front.
''' </summary>
Public Class frmInsurance

    Public mMode As String
    Public mlCatID As Long 'CatID for this item

    ''' <summary>
    ''' This runs on every activation, including the return from the suppliers and costs forms,
    ''' which hide this one.
    ''' </summary>
    Private Sub frmInsurance_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Client"
    End Sub

    Private Sub frmInsurance_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Dim sSQL, sConn As String
        Dim adoDataAdapt As OleDbDataAdapter
        Dim adoDataTable As DataTable
        Dim c As Control

        mlCatID = 21

        Label1.Text = "Wedding Insurance"
        lblSupNam.Text = "Wedding Insurance"
        lblSupNam2.Text = "Wedding Insurance"
        Label3.Text = "Wedding Insurance Reports"

        lblBrideGroom.Text = gsYourName & vbNewLine & "Wedding of " & gsBride & " and " & gsGroom

        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbNewLine & "on " & _
            gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If

        'Populate the combobox with list of suppliers
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"

        adoDataAdapt = New OleDbDataAdapter(sSQL, sConn)
        adoDataTable = New DataTable

        adoDataAdapt.Fill(adoDataTable)
        cboSupplier.DataSource = adoDataTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        cboSupplier.SelectedValue = -1


        DisplayData()

        BackColor = Color.FromArgb(255, 240, 245)

        ' Me.Controls only holds direct children, here Panel1 and the four panels. Labels and
        ' buttons inside the panels keep their designer colours. 255, 240, 245 is the same colour
        ' as LavenderBlush.
        For Each c In Me.Controls
            If TypeOf c Is Label Then
                c.BackColor = Color.FromArgb(255, 240, 245)
            End If

            If TypeOf c Is Panel Then
                c.BackColor = Color.FromArgb(255, 240, 245)
            End If

            If TypeOf c Is Button Then
                c.BackColor = Color.FromArgb(194, 194, 194)

            End If

        Next

        ' The fields start read-only until Update is clicked. DisplayData, called above, applies
        ' the same rule.
        For Each c In pnlToDoItem.Controls

            If TypeOf c Is TextBox Then
                c.Enabled = False
            End If

            If TypeOf c Is ComboBox Then
                c.Enabled = False
            End If

            If TypeOf c Is CheckBox Then
                c.Enabled = False
            End If

            If TypeOf c Is DateTimePicker Then
                c.Enabled = False
            End If

        Next

    End Sub

    Private Sub frmInsurance_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' The confirmation only appears while pnlToDoItem is visible. End then stops the whole
        ' application, so closing this window exits the program.
        If pnlToDoItem.Visible = True Then

            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbNewLine & "Any unsaved work will be lost.", "Confetti and Cake Professional", _
                                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
                Exit Sub
            End If

        End If

        End

    End Sub

    Private Sub DisplayData()

        Dim sSQL, sConn As String
        Dim adoDataAdapt As OleDbDataAdapter
        Dim adoDataTable As DataTable
        Dim c As Control

        'Set up the connection string
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        'Set up the SQL string
        sSQL = "SELECT Insurance.*, Suppliers.SupNam " & _
        "FROM Insurance INNER JOIN Suppliers ON Insurance.SupID = Suppliers.SupID;"

        'Set up the data adapter
        adoDataAdapt = New OleDbDataAdapter(sSQL, sConn)
        adoDataTable = New DataTable
        ' mMode is cleared here and by the Back and Save buttons.
        mMode = ""

        adoDataAdapt.Fill(adoDataTable)

        'Display the information on the screen
        If adoDataTable.Rows.Count <> 0 Then

            ' Only the first row is read. btnSave empties the table before inserting, so the table
            ' holds at most one insurance record.
            With adoDataTable.Rows(0)
                cboSupplier.SelectedValue = .Item("SupID")
                txtInsPol.Text = .Item("InsPol")
                txtInsCov.Text = .Item("InsCov")

                ' An empty string in OrdDat or InsValid means the date was not set. The check box
                ' and picker visibility are restored from that.
                If .Item("OrdDat") = "" Then
                    chkOrdDat.Checked = False
                    datOrdDat.Visible = False
                Else
                    chkOrdDat.Checked = True
                    datOrdDat.Visible = True
                    datOrdDat.Value = .Item("OrdDat")
                End If

                If .Item("InsValid") = "" Then
                    chkInsValid.Checked = False
                    datInsValid.Visible = False
                Else
                    chkInsValid.Checked = True
                    datInsValid.Visible = True
                    datInsValid.Value = .Item("InsValid")
                End If

                txtNotes.Text = .Item("InsuranceNotes")

            End With

        Else
            'No records in the database
            cboSupplier.Text = ""
            ' Setting SelectedIndex to -1 leaves no supplier chosen when the table is empty.
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtInsPol.Text = ""
            txtInsCov.Text = ""

            chkOrdDat.Checked = False
            datOrdDat.Visible = False

            chkInsValid.Checked = False
            datInsValid.Visible = False

            txtNotes.Text = ""

        End If

        ' This puts the panel into view mode: fields are read-only, buttons are enabled, Update
        ' and Delete are shown, and Save and Cancel are hidden. btnUpdate_Click is the reverse.
        For Each c In pnlToDoItem.Controls

            If TypeOf c Is TextBox Then
                c.Enabled = False
            End If

            If TypeOf c Is ComboBox Then
                c.Enabled = False
            End If

            If TypeOf c Is CheckBox Then
                c.Enabled = False
            End If

            If TypeOf c Is DateTimePicker Then
                c.Enabled = False
            End If

            If TypeOf c Is Button Then
                c.Enabled = True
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


    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click

        'Show the to do list, and close this form
        frmToDoList.Show()
        ' The position and size are copied so the to do list opens in the same place as this
        ' window.
        frmToDoList.Top = Top
        frmToDoList.Left = Left
        frmToDoList.Width = Width
        frmToDoList.Height = Height
        ' The form is disposed rather than hidden because the to do list takes over.
        Me.Dispose()

    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

    End Sub

    Private Sub frmInsurance_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown

        ' pnlToDoItem is brought in front. The designer leaves pnlNotes and pnlAttach visible, and
        ' pnlReports is also made visible here, so they sit behind it.
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = True

    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click

        'Show the to do list, and close this form
        frmToDoList.Show()
        frmToDoList.Top = Top
        frmToDoList.Left = Left
        frmToDoList.Width = Width
        frmToDoList.Height = Height
        Me.Dispose()

    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click

        pnlReports.Visible = True
        pnlReports.BringToFront()

        pnlToDoItem.Visible = False
        pnlAttach.Visible = False
        pnlNotes.Visible = False

    End Sub


    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click

        mMode = ""

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()

        pnlNotes.Visible = False
        pnlReports.Visible = False

    End Sub

    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click

        'Show the to do list, and close this form
        frmToDoList.Show()
        frmToDoList.Top = Top
        frmToDoList.Left = Left
        frmToDoList.Width = Width
        frmToDoList.Height = Height
        Me.Dispose()

    End Sub

    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click

        Dim adoCommand As New OleDbCommand
        Dim adoConnection As Object
        Dim connString, sSQL As String


        'Save details
        connString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        adoConnection = New OleDbConnection(connString)
        ' With no WHERE clause this sets the notes on every row, which is the single insurance
        ' row. When the table has no row yet, nothing is written.
        sSQL = "UPDATE Insurance SET InsuranceNotes = ?"

        adoCommand = New OleDbCommand(sSQL, adoConnection)
        adoConnection.Open()

        adoCommand = New OleDbCommand(sSQL, adoConnection)
        adoCommand.Parameters.AddWithValue("@InsuranceNotes", txtNotes.Text)
        If adoCommand.ExecuteNonQuery() = 0 Then
            adoConnection.Close()
            MessageBox.Show("Please save the insurance details before saving notes.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        adoConnection.Close()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

    End Sub

    Private Sub btnNot_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNot.Click

        pnlNotes.Visible = True
        pnlNotes.BringToFront()
        pnlAttach.Visible = False

        pnlToDoItem.Visible = False
        pnlReports.Visible = False

    End Sub

    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click

        ' The notes are saved first, including the success message, so the report reads the text
        ' currently in the box.
        btnSaveNotes.PerformClick()

        gsReportFile = "notins.rpt"
        gsFormula = ""

        Dim printRep As New frmPreview
        printRep.Show()

    End Sub

    Private Sub btnAttFil_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil.Click

        Dim sSQL, sConn As String
        Dim adoDataAdapt As OleDbDataAdapter
        Dim adoDataTable As DataTable

        'Populate the data grid with information about
        'the files that have already been stored
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        adoDataAdapt = New OleDbDataAdapter(sSQL, sConn)
        adoDataTable = New DataTable

        adoDataAdapt.Fill(adoDataTable)

        'Display the information on the screen
        If adoDataTable.Rows.Count <> 0 Then

            grdDocs.Visible = True
            grdDocs.DataSource = adoDataTable
            grdDocs.Columns(0).Visible = False 'CatID
            grdDocs.Columns(1).Visible = False 'DocNum 
            grdDocs.Columns(2).HeaderText = "File name" 'FilePath
            grdDocs.Columns(3).HeaderText = "Description" 'Document description
            grdDocs.Font = New Font("Arial", 10)
        Else
            'No records in the database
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

        'Show the to do list, and close this form
        frmToDoList.Show()
        frmToDoList.Top = Top
        frmToDoList.Left = Left
        frmToDoList.Width = Width
        frmToDoList.Height = Height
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

    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click

        ' When the dialog is cancelled, the text box is left as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If

    End Sub

    Private Sub btnSaveDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click

        Dim adoCommand As New OleDbCommand
        Dim adoConnection As Object
        Dim connString, sSQL As String

        'Check that there is a file path
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Check the selected file is a valid file
        If File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." & vbNewLine & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Check there is a file description
        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        connString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        adoConnection = New OleDbConnection(connString)
        Try

        'Check doesn't already exist by deleting any matching record
        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        adoCommand = New OleDbCommand(sSQL, adoConnection)
        adoConnection.Open()
        adoCommand = New OleDbCommand(sSQL, adoConnection)
        adoCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        adoCommand.ExecuteNonQuery()
        adoConnection.Close()

        'Save details
        sSQL = "INSERT INTO ToDoFiles (CatID, FilePath, DocDes) " & _
         "VALUES (" & mlCatID & ",?,?)"

        adoCommand = New OleDbCommand(sSQL, adoConnection)
        adoConnection.Open()

        adoCommand = New OleDbCommand(sSQL, adoConnection)
        adoCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
        adoCommand.Parameters.AddWithValue("@DocDes", txtDocDes.Text)
        adoCommand.ExecuteNonQuery()

        adoConnection.Close()
        Catch ex As Exception
            adoConnection.Close()
            MessageBox.Show("The file could not be saved." & vbNewLine & ex.Message, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        'Display the information on the screen again to include the doc added
        Dim sSQL3, sConn3 As String
        Dim adoDataAdapt3 As OleDbDataAdapter
        Dim adoDataTable3 As DataTable

        grdDocs.Columns.Clear() 'Required to delete the extra file path button column when a new file is added to the db

        'Populate the data grid with information about
        'the files that have already been stored
        sConn3 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sSQL3 = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        adoDataAdapt3 = New OleDbDataAdapter(sSQL3, sConn3)
        adoDataTable3 = New DataTable

        adoDataAdapt3.Fill(adoDataTable3)

        'Display the information on the screen
        If adoDataTable3.Rows.Count <> 0 Then

            grdDocs.Visible = True
            grdDocs.DataSource = adoDataTable3
            grdDocs.Columns(0).Visible = False 'CatID
            grdDocs.Columns(1).Visible = False 'DocNum 
            grdDocs.Columns(2).HeaderText = "File name" 'FilePath
            grdDocs.Columns(3).HeaderText = "Description" 'Document description
            grdDocs.Font = New Font("Arial", 10)
        Else
            'No records in the database
            grdDocs.Visible = False
        End If

    End Sub

    Private Sub btnDeleteDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click

        'Check there is a file path
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'User confirming they want to delete the file?
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
         = Windows.Forms.DialogResult.No Then

            Exit Sub
        End If

        'Delete the document from the database
        Dim sSQL, sConn As String
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim adoCommand As New OleDbCommand
        Dim adoConnection As Object
        adoConnection = New OleDbConnection(sConn)

        sSQL = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & " AND FilePath = ?"
        adoCommand = New OleDbCommand(sSQL, adoConnection)
        adoConnection.Open()
        adoCommand = New OleDbCommand(sSQL, adoConnection)
        Try
            adoCommand.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            adoCommand.ExecuteNonQuery()
        Finally
            adoConnection.Close()
        End Try

        'Display the information on the screen again to exclude the doc deleted       
        Dim sSQL2, sConn2 As String
        Dim adoDataAdapt2 As OleDbDataAdapter
        Dim adoDataTable2 As DataTable

        grdDocs.Columns.Clear() 'Required to delete the extra file path button column when a new file is added to the db

        'Populate the data grid with information about
        'the files that have already been stored
        sConn2 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sSQL2 = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        adoDataAdapt2 = New OleDbDataAdapter(sSQL2, sConn2)
        adoDataTable2 = New DataTable

        adoDataAdapt2.Fill(adoDataTable2)

        'Display the information on the screen
        If adoDataTable2.Rows.Count <> 0 Then

            grdDocs.Visible = True
            grdDocs.DataSource = adoDataTable2
            grdDocs.Columns(0).Visible = False 'CatID
            grdDocs.Columns(1).Visible = False 'DocNum 
            grdDocs.Columns(2).HeaderText = "File name" 'FilePath
            grdDocs.Columns(3).HeaderText = "Description" 'Document description
            grdDocs.Font = New Font("Arial", 10)
        Else
            'No records in the database
            grdDocs.Visible = False
        End If

        txtFilePath.Text = ""
        txtDocDes.Text = ""



    End Sub

    Private Sub grdDocs_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick

        'Document has been clicked - populate the fields
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value


    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        'Check there is a file path
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, _
            MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Check the selected file is a valid file
        If File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to view does not exist." & vbNewLine & "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Open the file
        System.Diagnostics.Process.Start(txtFilePath.Text)

    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click

        'Open the help file at the correct topic
        HelpProvider1.HelpNamespace = gsHelpFile
        ' pnlToDoItem is tested first, so its topic wins whenever it is visible, even though other
        ' panels may also be visible behind it.
        If pnlToDoItem.Visible Then
            'Use to see the basic information page 
            'of the associated form
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
                          HelpNavigator.Topic, _
                          "topic files\listinfo.htm")
        ElseIf pnlAttach.Visible Then
            'Use to see the lists attached files page 
            'of the associated form
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
                          HelpNavigator.Topic, _
                          "topic files\listfiles.htm")
        ElseIf pnlNotes.Visible Then
            'Use to see the to do list notes page 
            'of the associated form
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
                          HelpNavigator.Topic, _
                          "topic files\listnotes.htm")
        ElseIf pnlReports.Visible Then
            'Use to see the reports available page 
            'of the associated form
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
                          HelpNavigator.Topic, _
                          "topic files\listreps.htm")
        End If

    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        ' rad1 to rad3 share one panel, so only one is checked and at most one preview opens.
        If rad1.Checked = True Then
            gsReportFile = "ins.rpt"
            gsFormula = ""
            Dim printRep1 As New frmPreview
            printRep1.Show()
        End If

        If rad2.Checked = True Then
            gsReportFile = "supins.rpt"
            gsFormula = ""
            Dim printRep2 As New frmPreview
            printRep2.Show()
        End If

        If rad3.Checked = True Then
            gsReportFile = "cosins.rpt"
            gsFormula = ""
            Dim printRep3 As New frmPreview
            printRep3.Show()
        End If

    End Sub

    ''' <summary>
    ''' The picker is shown only while its box is checked, and btnSave_Click uses the same check to
    ''' decide whether to store a date.
    ''' </summary>
    Private Sub chkOrdDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkOrdDat.CheckedChanged

        If chkOrdDat.Checked = True Then
            datOrdDat.Visible = True
        Else
            datOrdDat.Visible = False
        End If

    End Sub

    Private Sub chkInsValid_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkInsValid.CheckedChanged

        If chkInsValid.Checked = True Then
            datInsValid.Visible = True
        Else
            datInsValid.Visible = False
        End If

    End Sub


    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim adoCommand As New OleDbCommand
        Dim adoConnection As Object
        Dim connString, sSQL, sOrdDat, sValidDat As String

        connString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        adoConnection = New OleDbConnection(connString)

        'Save the date choices for the insurance and remove the time from the date
        If chkOrdDat.Checked = True Then
            ' The picker's date is turned into short date text, without the time, and at most its
            ' first 10 characters are kept, so dd/MM/yyyy is stored. An unchecked box
            ' stores an empty string, which DisplayData reads back as "no date".
            sOrdDat = datOrdDat.Value.ToShortDateString()
            sOrdDat = Strings.Left(sOrdDat, 10)
        Else
            sOrdDat = ""
        End If

        If chkInsValid.Checked = True Then
            sValidDat = datInsValid.Value.ToShortDateString()
            sValidDat = Strings.Left(sValidDat, 10)
        Else
            sValidDat = ""
        End If

        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Need to delete the record and then re-add it, 
        'to make sure that no previous record has resulted in two entries
        sSQL = "DELETE * FROM Insurance"

        adoCommand = New OleDbCommand(sSQL, adoConnection)
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        adoConnection.Open()
        Dim oTrans As OleDbTransaction = adoConnection.BeginTransaction()

        adoCommand = New OleDbCommand(sSQL, adoConnection, oTrans)
        Try
            adoCommand.ExecuteNonQuery()

            'Save details
            sSQL = "INSERT INTO Insurance (SupID, InsComp, InsPol, InsCov, OrdDat, InsValid, InsuranceNotes) "

            ' OLE DB ignores parameter names and binds by position, so the Parameters.AddWithValue
            ' calls below must stay in the same order as the ? marks: InsPol, InsCov, OrdDat,
            ' InsValid, InsuranceNotes. The supplier ID and an empty InsComp are written straight into
            ' the SQL text.
            sSQL = sSQL & "VALUES (" & cboSupplier.SelectedValue & ",""" & _
                "" & _
                """,?,?,?,?,?)"


            adoCommand = New OleDbCommand(sSQL, adoConnection)

            adoCommand = New OleDbCommand(sSQL, adoConnection, oTrans)
            adoCommand.Parameters.AddWithValue("@InsPol", txtInsPol.Text)
            adoCommand.Parameters.AddWithValue("@InsCov", txtInsCov.Text)
            adoCommand.Parameters.AddWithValue("@OrdDat", sOrdDat)
            adoCommand.Parameters.AddWithValue("@InsValid", sValidDat)
            adoCommand.Parameters.AddWithValue("@InsuranceNotes", txtNotes.Text)
            adoCommand.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            adoConnection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        'Update count down calendar
        UpdateCountDownCalendar(sOrdDat, "AUTO", "Insurance.OrdDat", "", 0)
        UpdateCountDownCalendar(sValidDat, "AUTO", "Insurance.InsValid", "", 0)

        'Now adjust form
        mMode = ""

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()

        pnlReports.Visible = False

        DisplayData()

    End Sub

    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click

        'Save the supplier ID for this from in a Global Variable 
        'so the supplier form knows which record to display
        'Set the global variable for which form to return to if needed
        glSupID = cboSupplier.SelectedValue
        gbReturnToMenu = False
        gFrmReturnTo = Me

        frmSuppliers.Show()
        frmSuppliers.Top = Top
        frmSuppliers.Left = Left
        frmSuppliers.Width = Width
        frmSuppliers.Height = Height

        ' This form is hidden rather than closed so it can be shown again through gFrmReturnTo.
        ' Activated then runs again.
        Me.Visible = False

    End Sub

    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click

        'Save the category that cost is required for in a Global Variable 
        'so the cost form knows which record to display. 
        'Set the global variable for which form to return to if needed
        glCatID = mlCatID
        gbReturnToMenu = False
        gFrmReturnTo = Me

        frmCosts.Show()
        frmCosts.Top = Top
        frmCosts.Left = Left
        frmCosts.Width = Width
        frmCosts.Height = Height

        ' The form is hidden, not closed, for the same reason as btnSuppliers_Click.
        Me.Visible = False
    End Sub

    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown

        Dim sSQL, sConn As String
        Dim adoDataAdapt As OleDbDataAdapter
        Dim adoDataTable As DataTable

        'Populate the combobox with list of suppliers        
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' The list is reloaded each time it opens, so suppliers added on another screen appear
        ' without reopening this form.
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"

        adoDataAdapt = New OleDbDataAdapter(sSQL, sConn)
        adoDataTable = New DataTable

        adoDataAdapt.Fill(adoDataTable)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = adoDataTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click

        Dim c As Control

        For Each c In pnlToDoItem.Controls
            If TypeOf c Is TextBox Then
                c.Enabled = True
            End If
            If TypeOf c Is ComboBox Then
                c.Enabled = True
            End If
            If TypeOf c Is CheckBox Then
                c.Enabled = True
            End If
            If TypeOf c Is DateTimePicker Then
                c.Enabled = True
            End If
            ' Every button in the panel is disabled, including the navigation buttons, so the user
            ' has to Save or Cancel. Save and Cancel are switched back on after this loop, so that
            ' order matters.
            If TypeOf c Is Button Then
                c.Enabled = False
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

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Reloading from the database throws away any unsaved edits and returns the panel to view
        ' mode.
        DisplayData()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        'User confirming they want to delete this entry
        If MessageBox.Show("Are you sure you wish to delete this entry?" + vbNewLine + "This cannot be undone.", "Confetti and Cake Professional", _
                            MessageBoxButtons.YesNo, MessageBoxIcon.Question) _
                             = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        'Delete the record from the database
        Dim adoCommand As New OleDbCommand
        Dim adoConnection As Object
        Dim connString, sSQL As String
        connString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
        gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        adoConnection = New OleDbConnection(connString)

        ' Insurance holds a single record, so the whole table is cleared.
        sSQL = "DELETE * FROM Insurance"

        adoCommand = New OleDbCommand(sSQL, adoConnection)
        adoConnection.Open()

        adoCommand = New OleDbCommand(sSQL, adoConnection)
        Try
            adoCommand.ExecuteNonQuery()
        Finally
            adoConnection.Close()
        End Try

        'Update the countdown calendar
        UpdateCountDownCalendar("", "AUTO", "Insurance.OrdDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Insurance.InsValid", "", 0)

        DisplayData()

    End Sub

End Class
