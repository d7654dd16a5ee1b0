' A maintenance screen for campaign records kept in the password-protected Jet database named by
' gsCtrlDBFile. It switches among three panels: the list panel pnlSuppliers with a read-only grid
' that DisplayData fills, the edit panel pnlSupMnt, and the report panel pnlSupplierReports. The
' field mMode connects them. Add, Edit or a double-click sets it to "ADD" or "EDIT", and Save or
' Print on the edit panel reads it to choose AddCampaign or UpdateCampaign, then clears it and
' reloads the grid. The report buttons set the global report name and selection formula and then
' open frmPreview.
Imports System.Data.OleDb

Public Class frmCamMnt
    ''' <summary>
    ''' Holds "ADD", "EDIT" or "" and is compared exactly. With "" the Save button writes nothing
    ''' and btnPrintSup prints without saving. DisplayData also sets it back to "", so any reload
    ''' ends a pending add or edit.
    ''' </summary>
    Public mMode As String

    ''' <summary>
    ''' Activated fires every time the form regains focus, not only once, so the report type and the
    ''' name label are reset whenever the user comes back from another window.
    ''' </summary>
    Private Sub frmCamMnt_Activated(sender As Object, e As System.EventArgs) Handles Me.Activated
        '9.4.09
        gsReportType = "Company"
        lblBrideGroom.Text = gsYourName
    End Sub

    ''' <summary>
    ''' End stops the whole application, so closing this window with its close box quits the program
    ''' instead of returning to a menu.
    ''' </summary>
    Private Sub frmCamMnt_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub

    Private Sub frmCamMnt_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim oneCtl As Control
        ' Runs before the recolouring, so the grid is already bound when the controls are painted.
        DisplayData()
        BackColor = Color.FromArgb(255, 240, 245)
        ' Me.Controls holds only the form's direct children, so labels and buttons inside the
        ' panels keep the colours set in the designer.
        For Each oneCtl In Me.Controls
            If TypeOf (oneCtl) Is System.Windows.Forms.Label Then
                oneCtl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf (oneCtl) Is System.Windows.Forms.Panel Then
                oneCtl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf (oneCtl) Is System.Windows.Forms.Button Then
                oneCtl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next oneCtl
    End Sub

    ''' <summary>
    ''' Reloads the grid from Campaigns with a new adapter and table on each call. The column
    ''' indexes 0 to 4 used below follow the order of the SELECT list, so adding or reordering
    ''' fields there means changing every index here and in CellFormatting.
    ''' </summary>
    Private Sub DisplayData()
        Dim sSQL As String
        Dim dbConnection As String
        Dim adpTableList As OleDbDataAdapter
        Dim tblTableList As DataTable

        ' Clearing first lets the binding below generate a fresh set of columns before they are
        ' indexed.
        DataGridView1.Columns.Clear()

        dbConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsCtrlDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "SELECT CamCod, CamDes, CamDat, MoneySpent, CamNotes " & _
               "FROM Campaigns ORDER BY CamCod;"

        adpTableList = New OleDbDataAdapter(sSQL, dbConnection)

        tblTableList = New DataTable

        mMode = ""

        ' Fill opens and closes the connection itself, so no explicit Open or Close is needed.
        adpTableList.Fill(tblTableList)

        ' With no rows the new table is not bound and the width, header and read-only setup is
        ' skipped, because Columns(0) to (4) exist only after binding.
        If tblTableList.Rows.Count <> 0 Then
            DataGridView1.DataSource = tblTableList

            DataGridView1.Columns(0).Width = 200
            DataGridView1.Columns(1).Width = 340
            DataGridView1.Columns(2).Width = 170
            DataGridView1.Columns(3).Width = 186
            DataGridView1.Columns(4).Width = 5 ' .NET takes a width below MinimumWidth (5) as 5; Mono throws

            DataGridView1.Columns(0).HeaderText = "Campaign Code*"
            DataGridView1.Columns(1).HeaderText = "Description"
            DataGridView1.Columns(2).HeaderText = "Date Created"
            DataGridView1.Columns(3).HeaderText = "Money Spent"
            DataGridView1.Columns(4).HeaderText = "Notes"

            ' The grid is view-only; all changes go through the edit panel and its Save button.
            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(4).ReadOnly = True

            ' Notes stays in the bound table but is hidden, and the lookups load it into
            ' txtCamNotes from a separate query.
            DataGridView1.Columns(4).Visible = False

        End If

        DataGridView1.Font = New System.Drawing.Font("Arial", 10)

    End Sub

    ''' <summary>
    ''' Shows the main menu at this form's position and size, then disposes this form. btnMainMenu
    ''' and btnMainMenu3 do the same thing.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        'showing the form
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Leaves the report panel for the list and reloads the grid.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupplierReports.Visible = False
        DisplayData()
    End Sub

    ''' <summary>
    ''' Both the list and the report panels are left visible with the list in front, so the help
    ''' handler, which tests pnlSuppliers first, picks the list topic.
    ''' </summary>
    Private Sub frmCamMnt_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupplierReports.Visible = True
    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        'showing the form
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Reports need at least one campaign. The edit panel is hidden as well, so only the report
    ''' panel remains.
    ''' </summary>
    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Campaigns.  Please add a Campaign first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        pnlSupplierReports.Visible = True
        pnlSupplierReports.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
    End Sub

    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim SearchItem2 As String
        Dim rsSupplier2 As DataRow
        Dim dbConnection2 As String
        Dim sSQL2 As String
        Dim adpSent2 As OleDbDataAdapter
        Dim tblSent2 As DataTable

        SearchItem2 = ""
        ' Only cells in the code column of a data row open the editor. The header row has RowIndex
        ' -1 and is excluded.
        If e.ColumnIndex = 0 AndAlso e.RowIndex >= 0 Then
            If DataGridView1.RowCount < 1 Then
                MessageBox.Show("There are no Campaigns.  Please add a Campaign first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If

            ' The code is taken from CurrentRow, not from e.RowIndex.
            SearchItem2 = DataGridView1.CurrentRow.Cells.Item(0).Value
            ' FIND Campaign file
            dbConnection2 = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                "Data Source=" & gsCtrlDBFile & _
                ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
            ' OleDb placeholders are positional: the name "?" passed to AddWithValue is ignored
            ' and only the order of the parameters counts.
            sSQL2 = "Select * from Campaigns WHERE CamCod = ?"

            adpSent2 = New OleDbDataAdapter(sSQL2, dbConnection2)
            adpSent2.SelectCommand.Parameters.AddWithValue("?", SearchItem2)
            tblSent2 = New DataTable
            adpSent2.Fill(tblSent2)
            ' Needs the code to still exist in Campaigns. With no match, Rows(0) raises an
            ' exception.
            rsSupplier2 = tblSent2.Rows(0)

            Me.txtCamCod.Text = rsSupplier2.Item("CamCod")
            Me.txtCamDes.Text = rsSupplier2.Item("CamDes")
            ' Keeps the first ten characters of the stored value's text, so a date followed by a
            ' time is cut down to its ten-character date part.
            Me.txtCamDat.Text = Microsoft.VisualBasic.Left(rsSupplier2.Item("CamDat"), 10)
            Me.txtMoneySpent.Text = rsSupplier2.Item("MoneySpent")
            Me.txtCamNotes.Text = rsSupplier2.Item("CamNotes")
            ' Makes the later Save or Print call UpdateCampaign, which uses the grid's current row
            ' to find the record.
            mMode = "EDIT"

            pnlSupMnt.Visible = True
            pnlSupMnt.BringToFront()
            pnlSuppliers.Visible = False
            pnlSupplierReports.Visible = False

        Else
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Starts a blank record: today's date shortened to ten characters, all other fields empty, and
    ''' mMode "ADD" so that Save inserts it.
    ''' </summary>
    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mMode = "ADD"
        Me.txtCamCod.Text = ""
        Me.txtCamDes.Text = ""
        Me.txtCamDat.Text = Microsoft.VisualBasic.Left(Today(), 10)
        Me.txtMoneySpent.Text = ""
        Me.txtCamNotes.Text = ""
        pnlSupMnt.Visible = True
        pnlSupMnt.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False
    End Sub

    ''' <summary>
    ''' Cancels editing. Nothing is written, so text typed into the boxes is discarded when the grid
    ''' reloads.
    ''' </summary>
    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        'this sub is for the supplier maintenance form
        mMode = ""
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierReports.Visible = False
        DisplayData()
    End Sub

    ''' <summary>
    ''' Does the same as the double-click, but works from whichever cell of the current row is
    ''' selected and first refuses an empty code.
    ''' </summary>
    Private Sub btnEdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdi.Click

        Dim rsSupplier2 As DataRow
        Dim dbConnection As String
        Dim sSQL As String

        Dim adpCli As OleDbDataAdapter
        Dim tblCli As DataTable
        Dim SearchItem As String
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Campaigns.  Please add a Campaign first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If DataGridView1.CurrentRow.Cells.Item(0).Value <> "" Then
            SearchItem = DataGridView1.CurrentRow.Cells.Item(0).Value
        Else
            MessageBox.Show("Please select the Campaign you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        SearchItem = DataGridView1.CurrentRow.Cells.Item(0).Value
        ' FIND Campaign file
        dbConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsCtrlDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        sSQL = "Select * from Campaigns WHERE CamCod = ?"

        adpCli = New OleDbDataAdapter(sSQL, dbConnection)
        adpCli.SelectCommand.Parameters.AddWithValue("?", SearchItem)
        tblCli = New DataTable
        adpCli.Fill(tblCli)
        rsSupplier2 = tblCli.Rows(0)

        Me.txtCamCod.Text = rsSupplier2.Item("CamCod")
        Me.txtCamDes.Text = rsSupplier2.Item("CamDes")
        Me.txtCamDat.Text = Microsoft.VisualBasic.Left(rsSupplier2.Item("CamDat"), 10)
        Me.txtMoneySpent.Text = rsSupplier2.Item("MoneySpent")
        Me.txtCamNotes.Text = rsSupplier2.Item("CamNotes")
        mMode = "EDIT"

        pnlSupMnt.Visible = True
        pnlSupMnt.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False

    End Sub

    ''' <summary>
    ''' Both branches differ only in the routine they call. When mMode is "" nothing is saved, no
    ''' message is shown and the edit panel stays open. If the add or update throws, the exception
    ''' leaves before the success message and the panel switch.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        'this sub is for the supplier maintenance form

        If mMode = "ADD" Then
            'Call the  procedure for adding a new campaign record to the Campaigns database file.
            AddCampaign() 'add to cam database
            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            mMode = ""
            pnlSuppliers.Visible = True
            pnlSuppliers.BringToFront()
            pnlSupMnt.Visible = False
            pnlSupplierReports.Visible = False
            DisplayData()
        ElseIf mMode = "EDIT" Then
            'Call the  procedure for updating the campaign record in the Campaigns database file.
            UpdateCampaign()    ' update campaign file
            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
            mMode = ""
            pnlSuppliers.Visible = True
            pnlSuppliers.BringToFront()
            pnlSupMnt.Visible = False
            pnlSupplierReports.Visible = False
            DisplayData()
        End If
        mMode = ""
    End Sub

    ''' <summary>
    ''' Inserts the edit panel's values as a new Campaigns row, using five positional parameters in
    ''' the same order as the column list.
    ''' </summary>
    Sub AddCampaign()
        Dim connection As Object
        Dim strSQL As String
        Dim adpSupplier As OleDbDataAdapter
        Dim tblSupplier As DataTable
        Dim rsSupplier As DataRow
        Dim dbConnection As String
        Dim sSQL As String

        ' A blank amount is stored as "0" and also shown in the box, so the money column never
        ' gets an empty string from this form.
        If txtMoneySpent.Text = "" Then
            txtMoneySpent.Text = "0"
        End If
        'insert into cam file
        Dim cmdSupplierMaint As New System.Data.OleDb.OleDbCommand

        ' Declared as Object, so Open and Close are late-bound calls on the OleDbConnection.
        connection = New OleDbConnection( _
                "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                "Data Source=" & gsCtrlDBFile & _
                ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        strSQL = "INSERT INTO Campaigns (CamCod, CamDes, CamDat, MoneySpent, " & _
           "CamNotes) VALUES (?,?,?,?,?)"

        cmdSupplierMaint = New OleDb.OleDbCommand(strSQL, connection)
        connection.Open()
        ' Finally closes the connection even when ExecuteNonQuery throws, and the exception then
        ' passes to the caller.
        Try

        cmdSupplierMaint = New OleDb.OleDbCommand(strSQL, connection)
        cmdSupplierMaint.Parameters.AddWithValue("?", txtCamCod.Text)
        cmdSupplierMaint.Parameters.AddWithValue("?", txtCamDes.Text)
        cmdSupplierMaint.Parameters.AddWithValue("?", txtCamDat.Text)
        cmdSupplierMaint.Parameters.AddWithValue("?", txtMoneySpent.Text)
        cmdSupplierMaint.Parameters.AddWithValue("?", txtCamNotes.Text)
        cmdSupplierMaint.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try

        dbConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsCtrlDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "Select * from Campaigns Order By CamCod DESC;"

        adpSupplier = New OleDbDataAdapter(sSQL, dbConnection)
        tblSupplier = New DataTable
        adpSupplier.Fill(tblSupplier)
        rsSupplier = tblSupplier.Rows(0)


    End Sub

    ''' <summary>
    ''' Writes all five fields back. Because CamCod is in the SET list, a campaign code can be
    ''' renamed here.
    ''' </summary>
    Sub UpdateCampaign()
        ' update cam file
        Dim cmdCamCont As New System.Data.OleDb.OleDbCommand
        Dim connection As Object
        Dim strSQL As String

        connection = New OleDbConnection( _
          "Provider=Microsoft.Jet.OLEDB.4.0;" & _
          "Data Source=" & gsCtrlDBFile & _
          ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' Six placeholders: the five SET values in order, then the WHERE key. For example, if the
        ' current row is ABC and the box now holds ABD, this runs SET CamCod='ABD' ... WHERE
        ' CamCod='ABC'.
        strSQL = "Update Campaigns SET CamCod = ?, CamDes = ?, CamDat = ?, MoneySpent = ?, " & _
                 "CamNotes = ? WHERE CamCod = ?;"

        Dim cmdCamOpen As New System.Data.OleDb.OleDbCommand(strSQL, connection)
        connection.Open()
        Try

        cmdCamCont = New System.Data.OleDb.OleDbCommand(strSQL, connection)
        cmdCamCont.Parameters.AddWithValue("?", txtCamCod.Text)
        cmdCamCont.Parameters.AddWithValue("?", txtCamDes.Text)
        cmdCamCont.Parameters.AddWithValue("?", txtCamDat.Text)
        cmdCamCont.Parameters.AddWithValue("?", txtMoneySpent.Text)
        cmdCamCont.Parameters.AddWithValue("?", txtCamNotes.Text)
        ' The WHERE key comes from the grid, not the text box, so it is still the original code.
        ' This works only because the grid is not reloaded until after the update.
        cmdCamCont.Parameters.AddWithValue("?", DataGridView1.CurrentRow.Cells.Item(0).Value)
        cmdCamCont.ExecuteNonQuery()
        Finally
            connection.Close()
        End Try
    End Sub

    Private Sub btnMainMenu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu3.Click
        'showing the form
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Deletes the selected campaign only if no ClientDBs row refers to its code and the user
    ''' confirms.
    ''' </summary>
    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        Dim adpCli As OleDbDataAdapter
        Dim tblCli As DataTable
        Dim cmdSupplierCont As System.Data.OleDb.OleDbCommand
        Dim connection As Object
        Dim strSQL As String
        Dim SearchItem As String

        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Campaigns.  Please add a Campaign first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If DataGridView1.CurrentRow.Cells.Item(0).Value <> "" Then
            SearchItem = DataGridView1.CurrentRow.Cells.Item(0).Value
        Else
            MessageBox.Show("Please select the Campaign you wish to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        SearchItem = DataGridView1.CurrentRow.Cells.Item(0).Value

        ' FIND ClientDBs file
        Dim dbConnection As String
        dbConnection = "Provider=Microsoft.Jet.OLEDB.4.0;" & _
            "Data Source=" & gsCtrlDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        Dim sSQL As String
        sSQL = "SELECT CamCod FROM ClientDBs WHERE CamCod = ?"

        adpCli = New OleDbDataAdapter(sSQL, dbConnection)
        adpCli.SelectCommand.Parameters.AddWithValue("?", SearchItem)
        tblCli = New DataTable
        adpCli.Fill(tblCli)

        ' The reference check runs before the confirmation, so the user is never asked to confirm
        ' a delete that would be refused.
        If tblCli.Rows.Count <> 0 Then
            MessageBox.Show("Campaign cannot be deleted.  It is in use by a Client", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you wish to delete the Campaign?", "Confetti and Cake Professional", _
                MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        ' DELETE CAMPAIGN FROM DATABASE
        Dim cmdSupplierMaint As New System.Data.OleDb.OleDbCommand

        connection = New OleDbConnection( _
                "Provider=Microsoft.Jet.OLEDB.4.0;" & _
                "Data Source=" & gsCtrlDBFile & _
                ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' DELETE * FROM is the Jet form of the statement.
        strSQL = "DELETE * FROM Campaigns WHERE CamCod = ?"
        cmdSupplierCont = New OleDb.OleDbCommand(strSQL, connection)
        connection.Open()

        cmdSupplierMaint = New OleDb.OleDbCommand(strSQL, connection)
        cmdSupplierMaint.Parameters.AddWithValue("?", SearchItem)
        cmdSupplierMaint.ExecuteNonQuery()
        connection.Close()
        'delete from cam file

        DisplayData()

    End Sub

    ''' <summary>
    ''' The help topic follows the first visible panel, tested in the order list, edit, reports.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile

        'Forward to specific topic depending on which frame is visible
        If pnlSuppliers.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\cam.htm")
        ElseIf pnlSupMnt.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\addcam.htm")
        ElseIf pnlSupplierReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\camreps.htm")
        End If
    End Sub

    ''' <summary>
    ''' Each checked option stores its own report file and formula in the globals and opens its own
    ''' preview.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        '4.19.14 campaign reports
        If radCam.Checked = True Then
            gsReportFile = "camdetails.rpt"
            ' A selection formula that keeps every campaign with a non-empty code. The profit
            ' report further down passes an empty formula instead.
            gsFormula = "{Campaigns.CamCod} <> ''"
            Dim frm As New frmPreview
            frm.Show()
        End If

        If radCli.Checked = True Then
            gsReportFile = "camcli.rpt"
            gsFormula = "{Campaigns.CamCod} <> ''"
            Dim frm As New frmPreview
            frm.Show()

        End If

        If radCamPL.Checked = True Then
            gsReportFile = "camcampl.rpt"
            gsFormula = ""
            Dim frm As New frmPreview
            frm.Show()
        End If

    End Sub

    ''' <summary>
    ''' Goes back to the form in gFrmReturnTo when gbReturnToMenu is False, otherwise to the main
    ''' menu, reusing this window's bounds either way.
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
    ''' Saves according to mMode without the success message, then previews the details report for
    ''' the code in the box.
    ''' </summary>
    Private Sub btnPrintSup_Click(sender As System.Object, e As System.EventArgs) Handles btnPrintSup.Click
        'print just the campaign information on the screen print form
        Dim SupCode As String
        If mMode = "ADD" Then
            'Call the  procedure for adding a new campaign record to the Campaigns database file.
            AddCampaign() 'add to cam database
        ElseIf mMode = "EDIT" Then
            'Call the  procedure for updating the campaign record in the Campaigns database file.
            UpdateCampaign()    ' update campaign file
        End If
        SupCode = txtCamCod.Text
        gsReportFile = "camdetails.rpt"
        ' Wraps the code in double quotes, so code ABC gives {Campaigns.CamCod} = "ABC".
        gsFormula = "{Campaigns.CamCod} = " & Chr(34) & SupCode & Chr(34)
        Dim frm As New frmPreview
        frm.Show()
        mMode = ""
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupMnt.Visible = False
        pnlSupplierReports.Visible = False
        ' Reloading here returns to the list with mMode cleared, as Save does.
        DisplayData()

    End Sub

    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, _
                   ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs _
                   ) Handles DataGridView1.CellFormatting
        ' Formats only the Money Spent column, index 3 in the SELECT list.
        If e.ColumnIndex = 3 Then

            ' Anything not numeric, including an empty cell, is shown as "0.00".
            If Not IsNumeric(e.Value) Then
                e.Value = "0.00"
            End If
            ' The string "0.00" from the previous step compares equal to 0 by number, so it stays
            ' "0.00", and a numeric zero becomes "0.00" too.
            If e.Value IsNot Nothing AndAlso e.Value = 0 Then
                e.Value = "0.00"
            Else
                ' Any other number gets two decimals with grouping, so 1234.5 is shown as 1,234.50
                ' under a culture that uses comma separators.
                e.Value = FormatNumber(e.Value, 2)
            End If

        End If
    End Sub
End Class
