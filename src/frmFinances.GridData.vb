' Manages the Finances form's attached-document list, saves and totals the invoice and expense
' grids, loads the timesheet grid, and handles help and the Back buttons. All database work goes
' through OleDb to the Jet file named by gsCtrlDBFile. The attachment handlers share txtFilePath
' and txtDocDes: a grid click fills them, then Save, Delete or View reads them, and Save and
' Delete reload grdDocs from FinancialFiles. SaveInvData and SaveExpData each replace every row
' for miDBID inside one transaction, while TotalColumn only reads the grids and fills the three
' total labels.
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmFinances
    Inherits System.Windows.Forms.Form
    'ver 2.2.7


    Private Sub btnBack4_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack4.Click
        ' Clearing mMode and switching the visible panels happens before DisplayData is called, so
        ' the client panel is the one showing when it refreshes.
        mMode = ""
        pnlClients.Visible = True
        pnlClients.BringToFront()
        pnlTimesheet.Visible = False
        pnlAttach.Visible = False
        DisplayData()

    End Sub
    Private Sub btnSelectFile_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSelectFile.Click
        ' The path is taken only when a file is chosen. If the dialog is cancelled, the box is
        ' left as it is.
        If OpenFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtFilePath.Text = OpenFileDialog1.FileName
        End If
    End Sub

    ''' <summary>
    ''' Checks run in a fixed order: a path is present, the file exists, then a description is
    ''' present. Saving then deletes and re-inserts by FilePath, so re-attaching the same path with
    ''' a new description leaves one row holding the new description.
    ''' </summary>
    Private Sub btnSaveDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveDoc.Click
        'ver 2.0.6
        'save attachment data
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to attach.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        If File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to attach does not exist." + vbNewLine + "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        If txtDocDes.Text = "" Then
            MessageBox.Show("Please enter a description of the file you are attaching.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        '---------------------------------------------------------------------------------------
        'ver 2.0.6 update table with data
        Dim cmdAttach As New OleDb.OleDbCommand
        Dim cmdAttachInsert As OleDbCommand
        Dim myConnectionAttach As Object
        Dim strSQLAttach As String

        'delete any similar record
        myConnectionAttach = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Removing every row with this path first is what makes the following insert a replacement
        ' rather than a duplicate.
        strSQLAttach = "DELETE * FROM FinancialFiles WHERE FilePath = ?"
        cmdAttachInsert = New OleDbCommand(strSQLAttach, myConnectionAttach)
        myConnectionAttach.Open()
        cmdAttach = New OleDbCommand(strSQLAttach, myConnectionAttach)
        ' Jet's OleDb provider binds "?" markers by position, so the "@" names are only labels and
        ' the AddWithValue order must follow the marker order.
        cmdAttach.Parameters.AddWithValue("@FilePath", Me.txtFilePath.Text)
        cmdAttach.ExecuteNonQuery()
        myConnectionAttach.Close()

        'add new record
        strSQLAttach = "INSERT INTO FinancialFiles (FilePath, DocDes) VALUES (?, ?)"
        cmdAttachInsert = New OleDbCommand(strSQLAttach, myConnectionAttach)
        ' The connection is reopened because the delete step closed it. Each statement runs in its
        ' own open/close, so a failing insert leaves the earlier delete already applied.
        myConnectionAttach.Open()
        cmdAttach = New OleDbCommand(strSQLAttach, myConnectionAttach)
        cmdAttach.Parameters.AddWithValue("@FilePath", Me.txtFilePath.Text)
        cmdAttach.Parameters.AddWithValue("@DocDes", Me.txtDocDes.Text)
        cmdAttach.ExecuteNonQuery()
        myConnectionAttach.Close()


        ' This is reached only if both statements ran without an exception; a thrown error skips
        ' the message and the grid reload.
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        '-----------------------------------------------------------------------------------

        Dim dta As System.Data.OleDb.OleDbDataAdapter
        Dim dtb As System.Data.DataTable
        Dim SQLstr As String
        Dim conStr As String


        ' Old columns are removed before rebinding, so the header text and hidden state below are
        ' applied to a fresh column set.
        grdDocs.Columns.Clear()

        conStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        SQLstr = "Select * from FinancialFiles ORDER BY FilePath"
        dta = New System.Data.OleDb.OleDbDataAdapter(SQLstr, conStr)
        dtb = New System.Data.DataTable
        dta.Fill(dtb)

        ' An empty table hides the grid instead of showing bare headers. Otherwise, the first
        ' column returned by "Select *" is hidden and columns 1 and 2 are labelled, and
        ' grdDocs_CellClick reads those same positions.
        If dtb.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dtb

            grdDocs.Columns(0).Visible = False

            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

    End Sub

    ''' <summary>
    ''' Removes every FinancialFiles row whose FilePath equals the text box, after a confirmation
    ''' prompt. Only the database row is removed, not the file on disk. The grid is then reloaded
    ''' and both text boxes are emptied.
    ''' </summary>
    Private Sub btnDeleteDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click
        'ver 2.2.1 added delete functionality
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        'delete attachment data
        Dim myMsg As String = "Are you sure you wish to delete the selected file?"

        ' Answering No leaves before any connection is opened, so nothing is changed.
        If MessageBox.Show(myMsg, "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then Exit Sub

        '---------------------------------------------------------------------------------
        'delete record
        'delete any similar record
        Dim cmdAttachInsert As OleDbCommand
        Dim myConnectionAttach As Object
        Dim strSQLAttach As String
        Dim cmdAttach As New OleDb.OleDbCommand

        myConnectionAttach = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        strSQLAttach = "DELETE * FROM FinancialFiles WHERE FilePath = ?"
        cmdAttachInsert = New OleDbCommand(strSQLAttach, myConnectionAttach)
        myConnectionAttach.Open()
        cmdAttach = New OleDbCommand(strSQLAttach, myConnectionAttach)
        cmdAttach.Parameters.AddWithValue("@FilePath", Me.txtFilePath.Text)
        cmdAttach.ExecuteNonQuery()
        myConnectionAttach.Close()

        '------------------------------------------------------------------------------
        'refresh grid

        Dim dtaA As System.Data.OleDb.OleDbDataAdapter
        Dim dtbA As System.Data.DataTable
        Dim SQLstrA As String
        Dim conStrA As String

        ' Same reload as in btnSaveDoc_Click: the grid is hidden when no rows remain, for example
        ' after deleting the last attachment.
        grdDocs.Columns.Clear()

        conStrA = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        SQLstrA = "Select * from FinancialFiles ORDER BY FilePath"
        dtaA = New System.Data.OleDb.OleDbDataAdapter(SQLstrA, conStrA)
        dtbA = New System.Data.DataTable
        dtaA.Fill(dtbA)

        If dtbA.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = dtbA

            grdDocs.Columns(0).Visible = False

            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"

            grdDocs.Font = New Font("Arial", 10)
        Else
            grdDocs.Visible = False
        End If

        '-------------------------------------------------------------------------------
        txtFilePath.Text = ""
        txtDocDes.Text = ""
    End Sub

    ''' <summary>
    ''' Copies cells 1 and 2 of the current row into the two text boxes. These boxes are the only
    ''' input the Save, Delete and View buttons read.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(1).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(2).Value
    End Sub

    Private Sub btnViewDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If
        ' The existence check runs before Process.Start, so a path whose file has since been moved
        ' gives a warning instead of a launch error.
        If File.Exists(txtFilePath.Text) = False Then
            MessageBox.Show("The selected file to view does not exist." + vbNewLine + "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            Exit Sub
        End If

        ' Process.Start with a file path opens the file with the program Windows associates with
        ' its type.
        Process.Start(Me.txtFilePath.Text)
    End Sub

    ''' <summary>
    ''' Picks the help topic from the first visible panel in the order tested. If none of the five
    ''' panels is visible, no help is shown.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        'ver 2.1.2
        HelpProvider1.HelpNamespace = gsHelpFile
        If pnlClients.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\finances.htm")
        ElseIf pnlAttach.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\finfiles.htm")
        ElseIf pnlTimesheet.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\fintimesheet.htm")
        ElseIf pnlCompanyExpense.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\fincomexp.htm")
        ElseIf pnlFinancialNotes.Visible Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\finnotes.htm")
        End If


    End Sub

    ''' <summary>
    ''' gbReturnToMenu picks the target: gFrmReturnTo when False, frmMainMenu when True. Either way,
    ''' the target gets this form's position and size before this form is disposed, so the switch
    ''' appears in place.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBack.Click
        'ver 2.2.13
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
    ''' Replaces all Invoices rows for miDBID with the rows of grdInv. The delete and every insert
    ''' run under oTrans, so if any row throws, Commit is skipped and Finally closes the connection
    ''' with nothing committed.
    ''' </summary>
    Public Sub SaveInvData()
        'ver 2.2.16 save invoices data
        Dim cmdAttachInsert As OleDbCommand
        Dim myConnectionAttach As Object
        Dim strSQLAttach As String
        Dim cmdAttach As New OleDb.OleDbCommand

        'delete existing data
        myConnectionAttach = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim lInd As Decimal
        lInd = 0

        ' miDBID is appended as text, so the delete and the inserts both use the same client key.
        strSQLAttach = "DELETE * FROM(Invoices) WHERE DBID = " & miDBID
        cmdAttachInsert = New OleDbCommand(strSQLAttach, myConnectionAttach)
        myConnectionAttach.Open()
        ' The transaction starts right after Open and before the delete, so the delete can only
        ' become permanent together with the inserts that follow.
        Dim oTrans As OleDbTransaction = myConnectionAttach.BeginTransaction()
        Try
        cmdAttach = New OleDbCommand(strSQLAttach, myConnectionAttach, oTrans)
        cmdAttach.ExecuteNonQuery()

        Dim cmdADS As OleDbCommand
        Dim cmdADSInsert As OleDbCommand
        Dim myConnectionADS As Object
        Dim strSQLADS As String
        Dim mDat As String
        Dim mVal As Double
        Dim mValTxt As Object
        Dim mTxt As String

        lInd = 0
        cmdADS = New System.Data.OleDb.OleDbCommand
        myConnectionADS = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        ' The grid is sorted on column 0 before the loop, so rows are inserted in that order. lInd
        ' counts alongside the For Each, so Rows(lInd) is always the row being visited.
        grdInv.Sort(grdInv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        For Each pRow As DataGridViewRow In grdInv.Rows
            mValTxt = CType(Convert.ToString(Me.grdInv.Rows(Convert.ToInt32(lInd)).Cells(2).Value), String)
            mTxt = CType(Convert.ToString(Me.grdInv.Rows(Convert.ToInt32(lInd)).Cells(3).Value), String)
            ' The date cell is read as text, and that text, not mDateVal, is what is sent to
            ' InvExpDat.
            mDat = CType(Me.grdInv.Rows(lInd).Cells(1).Value, String)
            Dim mDateVal As DateTime
            Dim myNote As String
            myNote = CType(Convert.ToString(Me.grdInv.Rows(Convert.ToInt32(lInd)).Cells(3).Value), String)
            ' In VB, Nothing and "" compare equal, so a missing note is turned into an empty
            ' string before it is bound.
            If myNote = vbNullString Then myNote = ""
            'check that have at least value or date
            If Convert.IsDBNull(grdInv.Rows(Convert.ToInt32(lInd)).Cells(2).Value) Then
                mVal = 0
            Else
                mVal = CType(Me.grdInv.Rows(lInd).Cells(2).Value, Double)
            End If

            ' A row is skipped only when the value is 0 and the date is empty. A row with a date
            ' and value 0 is still saved, for example a zero-value entry on a given day.
            If mVal = 0 And mDat = "" Then
                'do nothing
            Else
                ' The converted date isn't passed on. Its effect here is that date text which
                ' can't be read throws, which stops the save before Commit.
                mDateVal = Convert.ToDateTime(mDat)
                strSQLADS = "INSERT INTO Invoices (DBID, InvExpDat, InvExpVal, InvExpNot) VALUES (?, ?, ?, ?);"
                cmdADSInsert = New OleDbCommand(strSQLADS, myConnectionADS)
                myConnectionADS.Open()
                ' The command runs on myConnectionAttach with oTrans, the connection that holds
                ' the open transaction. The four parameters follow the column list DBID,
                ' InvExpDat, InvExpVal, InvExpNot.
                cmdADS = New OleDbCommand(strSQLADS, myConnectionAttach, oTrans)
                cmdADS.Parameters.AddWithValue("@DBID", miDBID)
                cmdADS.Parameters.AddWithValue("@InvExpDat", mDat)
                cmdADS.Parameters.AddWithValue("@InvExpVal", mVal)
                cmdADS.Parameters.AddWithValue("@InvExpNot", myNote)
                cmdADS.ExecuteNonQuery()
                myConnectionADS.Close()
            End If

            lInd = lInd + 1
        Next
        ' Commit runs only after the loop has handled every row, making the delete and the inserts
        ' permanent together.
        oTrans.Commit()
        Finally
        ' The connection is closed whether or not Commit was reached.
        myConnectionAttach.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Works like SaveInvData, but reads grdExp and writes the Expenses table, with the same
    ''' delete, sort, skip and single-transaction rules.
    ''' </summary>
    Public Sub SaveExpData()
        'ver 2.2.16 save expenses data
        Dim cmdAttachInsert As OleDbCommand
        Dim myConnectionAttach As Object
        Dim strSQLAttach As String
        Dim cmdAttach As New OleDb.OleDbCommand

        'delete existing data
        myConnectionAttach = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim lInd As Decimal
        lInd = 0

        strSQLAttach = "DELETE * FROM(Expenses) WHERE DBID = " & miDBID
        cmdAttachInsert = New OleDbCommand(strSQLAttach, myConnectionAttach)
        myConnectionAttach.Open()
        Dim oTrans As OleDbTransaction = myConnectionAttach.BeginTransaction()
        Try
        cmdAttach = New OleDbCommand(strSQLAttach, myConnectionAttach, oTrans)
        cmdAttach.ExecuteNonQuery()

        Dim cmdADS As OleDbCommand
        Dim cmdADSInsert As OleDbCommand
        Dim myConnectionADS As Object
        Dim strSQLADS As String
        Dim mDat As String
        Dim mVal As Double
        Dim mValTxt As Object
        Dim mTxt As String

        lInd = 0
        cmdADS = New System.Data.OleDb.OleDbCommand
        myConnectionADS = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        ' Sorting on column 0 fixes the row order that lInd walks through, the same as in
        ' SaveInvData.
        grdExp.Sort(grdExp.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        For Each pRow As DataGridViewRow In grdExp.Rows
            mValTxt = CType(Convert.ToString(Me.grdExp.Rows(Convert.ToInt32(lInd)).Cells(2).Value), String)
            mTxt = CType(Convert.ToString(Me.grdExp.Rows(Convert.ToInt32(lInd)).Cells(3).Value), String)
            mDat = CType(Me.grdExp.Rows(lInd).Cells(1).Value, String)
            Dim mDateVal As DateTime
            Dim myNote As String
            myNote = CType(Convert.ToString(Me.grdExp.Rows(Convert.ToInt32(lInd)).Cells(3).Value), String)
            If myNote = vbNullString Then myNote = ""
            'check that have at least value or date
            If Convert.IsDBNull(grdExp.Rows(Convert.ToInt32(lInd)).Cells(2).Value) Then
                mVal = 0
            Else
                mVal = CType(Me.grdExp.Rows(lInd).Cells(2).Value, Double)
            End If

            ' The blank-row rule is the same: value 0 and an empty date means the row is not
            ' written.
            If mVal = 0 And mDat = "" Then
                'do nothing
            Else
                mDateVal = Convert.ToDateTime(mDat)
                strSQLADS = "INSERT INTO Expenses (DBID, InvExpDat, InvExpVal, InvExpNot) VALUES (?, ?, ?, ?);"
                cmdADSInsert = New OleDbCommand(strSQLADS, myConnectionADS)
                myConnectionADS.Open()
                cmdADS = New OleDbCommand(strSQLADS, myConnectionAttach, oTrans)
                cmdADS.Parameters.AddWithValue("@DBID", miDBID)
                cmdADS.Parameters.AddWithValue("@InvExpDat", mDat)
                cmdADS.Parameters.AddWithValue("@InvExpVal", mVal)
                cmdADS.Parameters.AddWithValue("@InvExpNot", myNote)
                cmdADS.ExecuteNonQuery()
                myConnectionADS.Close()
            End If

            lInd = lInd + 1
        Next
        oTrans.Commit()
        Finally
        myConnectionAttach.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Sums column 2 of grdInv and of grdExp and shows both sums and their difference. mTot serves
    ''' as the row index during each loop. Cells failing IsNumeric, such as a blank new-row cell,
    ''' add nothing. Example: invoices of 100 and 250.5 plus one blank row total 350.50; with
    ''' expenses of 80, Profit/Loss shows 270.50.
    ''' </summary>
    Public Sub TotalColumn()
        'ver 2.2.16 total invoices and expenses
        Dim mTot As Decimal
        Dim mTotInv As Decimal
        Dim mTotExp As Decimal
        mTotInv = 0
        mTotExp = 0
        mTot = 0
        'invoices
        Dim myDRow As DataGridViewRow
        Dim myDVal As Decimal
        For Each myDRow In grdInv.Rows
            If IsNumeric((Me.grdInv.Rows.Item(Convert.ToInt32(mTot)).Cells(2).Value)) Then
                myDVal = Convert.ToDecimal(Me.grdInv.Rows.Item(Convert.ToInt32(mTot)).Cells(2).Value)

                mTotInv = mTotInv + myDVal
            End If
            mTot = mTot + 1
        Next

        'expenses
        Dim myD2Row As DataGridViewRow
        Dim myD2Val As Decimal
        ' The row index is reset so that the expense loop starts at grdExp's first row.
        mTot = 0
        For Each myD2Row In grdExp.Rows
            If IsNumeric((Me.grdExp.Rows.Item(Convert.ToInt32(mTot)).Cells(2).Value)) Then
                myD2Val = Convert.ToDecimal(Me.grdExp.Rows.Item(Convert.ToInt32(mTot)).Cells(2).Value)
                mTotExp = mTotExp + myD2Val
            End If
            mTot = mTot + 1
        Next

        ' FormatNumber with 2 gives two decimal places, using the current culture's grouping and
        ' separators.
        Me.lblTotInv.Text = "Total Invoices Value: " & FormatNumber(mTotInv, 2)
        Me.lblTotExp.Text = "Total Expenses Value: " & FormatNumber(mTotExp, 2)
        ' The value is negative when the expenses exceed the invoices.
        Me.lblProLos.Text = "Profit/Loss: " & FormatNumber(mTotInv - mTotExp, 2)
    End Sub

    ''' <summary>
    ''' Rebinds grdTimesheet to a join of ClientDBs and Timesheet, either unfiltered or limited to
    ''' the chosen date range. While gbFormLoading is True, it returns at once and the grid is left
    ''' as it is.
    ''' </summary>
    Public Sub GetTimesheetData()
        'ver 2.2.3 get timesheet data
        If gbFormLoading = True Then Exit Sub

        grdTimesheet.Columns.Clear()

        Dim dta As System.Data.OleDb.OleDbDataAdapter
        Dim dtb As System.Data.DataTable
        Dim SQLstr As String
        Dim conStr As String

        conStr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' The radio buttons choose the query. When neither one is checked, the last branch runs
        ' the unfiltered query and checks optTimAllTim, so the screen matches what is loaded.
        If Me.optTimAllTim.Checked = True Then
            SQLstr = "SELECT ClientDBs.DBDesc, Timesheet.TimDat, Timesheet.NosHours, Timesheet.TimNot, Timesheet.TimNam FROM ClientDBs INNER JOIN Timesheet ON ClientDBs.DBID = Timesheet.DBID;"
        ElseIf Me.optTimDatBet.Checked = True Then
            Dim myDat1 As String
            Dim myDat2 As String
            myDat1 = Strings.Left(Me.datTimFrom.Value.ToString, 10)
            If Mid(myDat1, 9, 1) = " " Then myDat1 = Strings.Left(myDat1, 8)
            myDat2 = Strings.Left(Me.datTimTo.Value.ToString, 10)
            If Mid(myDat2, 9, 1) = " " Then myDat2 = Strings.Left(myDat2, 8)

            ' Jet date literals sit between # signs and are read month first. The escaped "\/"
            ' makes Format write a literal slash instead of the culture's date separator, so day 5
            ' of month 3 is always written 03/05 whatever the regional settings. Between includes
            ' both end dates.
            SQLstr = "SELECT ClientDBs.DBDesc, Timesheet.TimDat, Timesheet.NosHours, Timesheet.TimNot, Timesheet.TimNam FROM ClientDBs INNER JOIN Timesheet ON ClientDBs.DBID = Timesheet.DBID" _
            & " " & "WHERE (((Timesheet.[TimDat]) Between #" & Format(Me.datTimFrom.Value, "MM\/dd\/yyyy") & "# AND #" & Format(Me.datTimTo.Value, "MM\/dd\/yyyy") & "#));"
        Else
            SQLstr = "SELECT ClientDBs.DBDesc, Timesheet.TimDat, Timesheet.NosHours, Timesheet.TimNot, Timesheet.TimNam FROM ClientDBs INNER JOIN Timesheet ON ClientDBs.DBID = Timesheet.DBID;"
            Me.optTimAllTim.Checked = True
        End If

        dta = New System.Data.OleDb.OleDbDataAdapter(SQLstr, conStr)
        dtb = New System.Data.DataTable
        dta.Fill(dtb)
        ' The headers, formats and widths below are set by position, so they depend on the SELECT
        ' listing DBDesc, TimDat, NosHours, TimNot, TimNam in that order.
        grdTimesheet.DataSource = dtb

        grdTimesheet.Columns(0).HeaderText = "Client Name"
        grdTimesheet.Columns(1).HeaderText = "Date"
        grdTimesheet.Columns(2).HeaderText = "No of hours"
        grdTimesheet.Columns(3).HeaderText = "Notes"
        grdTimesheet.Columns(4).HeaderText = "Name"

        grdTimesheet.Font = New Font("Arial", 10)

        ' "N0" shows hours with no decimals, so a stored 7.5 is displayed as 8 while the stored
        ' value stays 7.5.
        grdTimesheet.Columns(2).DefaultCellStyle.Format = "N0"
        grdTimesheet.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight
        grdTimesheet.Columns(3).DefaultCellStyle.WrapMode = DataGridViewTriState.True


        grdTimesheet.Columns(0).Width = 300
        grdTimesheet.Columns(1).Width = 100
        grdTimesheet.Columns(2).Width = 100
        grdTimesheet.Columns(3).Width = 300
        grdTimesheet.Columns(4).Width = 100

        ' Every column is made read-only, so setting the grid itself to editable afterwards still
        ' leaves no cell open for editing.
        grdTimesheet.Columns(0).ReadOnly = True
        grdTimesheet.Columns(1).ReadOnly = True
        grdTimesheet.Columns(2).ReadOnly = True
        grdTimesheet.Columns(3).ReadOnly = True
        grdTimesheet.Columns(4).ReadOnly = True

        grdTimesheet.ReadOnly = False

        ' After binding, the grid is sorted on the Date column ascending, so its display order
        ' doesn't depend on the order the query returns.
        grdTimesheet.Sort(grdTimesheet.Columns(1), System.ComponentModel.ListSortDirection.Ascending)

    End Sub

End Class
