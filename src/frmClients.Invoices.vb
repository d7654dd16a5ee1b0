' Provides the invoice, expense and timesheet screens of the client form, plus navigation to the
' attachment panel and the main menu. Each grid is bound to rows for one client. Saving deletes
' that client's rows from the table and inserts every non-blank grid row again, all inside one
' transaction. The saves and the timesheet load filter on miDBID, so it must be set from the
' selected row of DataGridView1 first. The CellFormatting handlers tidy the displayed values and
' refresh the totals labels, and msInvExp, set when a grid gets focus, tells the shared delete
' button which grid to act on.
Partial Public Class frmClients
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rewrites the current client's Invoices rows from grdInv: column 1 is the date, 2 the value,
    ''' 3 the notes text, 4 the due date and 5 the paid date. Any database or conversion exception
    ''' reaches the caller after the rollback.
    ''' </summary>
    Sub SaveInvData()
        Dim SQLcmdDelData As OleDb.OleDbCommand
        Dim SQLcmdUpdateData As OleDb.OleDbCommand
        Dim DBConnLocal As Object
        Dim DBConncmdDelDBID As Object
        Dim DBUpdateData As OleDb.OleDbCommand
        Dim DBConncmdDelDB As OleDb.OleDbCommand

        DBConncmdDelDB = New OleDb.OleDbCommand

        'first delete all of user's records from user's database
        DBConnLocal = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        'PUT RECORD NO AT BOTTOM OF FORM IN POSITION 0
        Dim RecNo As Decimal

        RecNo = 0

        Dim SQLString As String
        ' Saving replaces rather than merges. Every Invoices row for this client is deleted here,
        ' then each remaining grid row is inserted again below, so a line removed from the grid
        ' leaves the table on save. The delete and the inserts run in one transaction: if an
        ' insert throws, it is rolled back and the rows already deleted are restored.
        Dim SQLDelDBIDString As String = "DELETE * FROM(Invoices) WHERE DBID = " & miDBID
        SQLcmdDelData = New OleDb.OleDbCommand(SQLDelDBIDString, DBConnLocal)
        DBConnLocal.Open()
        ' Every command run while DelTrans is open must be built on DBConnLocal with DelTrans
        ' passed in, because OleDb refuses to execute a command on a connection with a pending
        ' transaction unless the command is enlisted in it.
        Dim DelTrans As OleDb.OleDbTransaction = DBConnLocal.BeginTransaction()
        Try
        DBConncmdDelDB = New OleDb.OleDbCommand(SQLDelDBIDString, DBConnLocal, DelTrans)
        DBConncmdDelDB.ExecuteNonQuery()

        RecNo = 0

        DBUpdateData = New OleDb.OleDbCommand

        DBConncmdDelDBID = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' Sorting by column 0 fixes the order in which rows are read. RecNo advances once per pass
        ' of the For Each, so Rows(RecNo) is the same row as the loop variable.
        grdInv.Sort(grdInv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Dim row As DataGridViewRow

        For Each row In grdInv.Rows
            'now go through grid record by record and save data that's in the grid
            Dim InvVal As Double
            Dim Invexpval As Object
            Dim SupNam As String
            Dim Notes As String
            Dim InvExpDat As String
            Dim InvExpDatFormatted As Date
            Dim InvDueDat As String
            Dim InvPaidDat As String

            'go through grid row by row starting at the top
            Invexpval = Convert.ToString(grdInv.Rows(Convert.ToInt32(RecNo)).Cells(2).Value)
            SupNam = Convert.ToString(grdInv.Rows(Convert.ToInt32(RecNo)).Cells(3).Value)

            InvExpDat = CStr(grdInv.Rows(Convert.ToInt32(RecNo)).Cells(1).Value)
            ' A null due date is stored as a placeholder date string rather than left empty.
            ' grdInv_CellFormatting blanks that same string on display, so the two literals must
            ' stay in step.
            If Convert.IsDBNull(grdInv.Rows(Convert.ToInt32(RecNo)).Cells(4).Value) = True Then
                InvDueDat = "01/01/1980"
            Else
                InvDueDat = grdInv.Rows(Convert.ToInt32(RecNo)).Cells(4).Value
            End If

            If Convert.IsDBNull(grdInv.Rows(Convert.ToInt32(RecNo)).Cells(5).Value) = True Then
                InvPaidDat = "01/01/1980"
            Else
                InvPaidDat = grdInv.Rows(Convert.ToInt32(RecNo)).Cells(5).Value
            End If

            Notes = Convert.ToString(grdInv.Rows(Convert.ToInt32(RecNo)).Cells(3).Value)
            If Notes = Nothing Then Notes = ""


            ' DBNull counts as zero. The new-row placeholder holds Nothing rather than DBNull,
            ' which also assigns as 0, and CStr gives it an empty date, so it falls into the skip
            ' case below.
            If Convert.IsDBNull(grdInv.Rows(Convert.ToInt32(RecNo)).Cells(2).Value) Then
                InvVal = 0
            Else
                InvVal = grdInv.Rows(Convert.ToInt32(RecNo)).Cells(2).Value
            End If

            ' Only a row with both a zero value and no date is skipped. A value of 0 with a date
            ' is saved as a zero invoice. A value such as 25 with no date reaches
            ' Convert.ToDateTime with an empty string, which throws and rolls the whole save back.
            If InvVal = 0 And InvExpDat = "" Then
                'dont save anything...must have 2 of the three.....no error message could just be a row with no data in it as customer could have added a row and change his mind...
            Else
                ' The parsed Date is not used afterwards; the insert sends the text in InvExpDat.
                InvExpDatFormatted = Convert.ToDateTime(InvExpDat)

                ' OleDb binds ? placeholders by position, not by name, so the AddWithValue calls
                ' below must follow the column order in this statement. The @ names are only
                ' labels.
                SQLString = "INSERT INTO Invoices (DBID, InvExpDat, InvExpVal, InvExpNot, InvDueDat, InvPaidDat) VALUES (?, ?, ?, ?, ?, ?);"

                SQLcmdUpdateData = New OleDb.OleDbCommand(SQLString, DBConncmdDelDBID)
                DBConncmdDelDBID.Open()
                DBUpdateData = New OleDb.OleDbCommand(SQLString, DBConnLocal, DelTrans)
                DBUpdateData.Parameters.AddWithValue("@DBID", miDBID)
                DBUpdateData.Parameters.AddWithValue("@InvExpDat", InvExpDat)
                DBUpdateData.Parameters.AddWithValue("@InvExpVal", InvVal)
                DBUpdateData.Parameters.AddWithValue("@InvExpNot", Notes)
                DBUpdateData.Parameters.AddWithValue("@InvDueDat", InvDueDat)
                DBUpdateData.Parameters.AddWithValue("@InvPaidDat", InvPaidDat)
                DBUpdateData.ExecuteNonQuery()
                DBConncmdDelDBID.Close()

            End If

            RecNo = RecNo + 1
        Next row
        ' Reached only after every grid row has been handled. The Catch rethrows the original
        ' exception after the rollback, and Finally closes DBConnLocal on both paths.
        DelTrans.Commit()
        Catch
        DelTrans.Rollback()
        Throw
        Finally
        DBConnLocal.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Runs the same delete-and-reinsert save as SaveInvData, but from grdExp into Expenses, with
    ''' four columns and no due or paid dates: column 1 is the date, 2 the value and 3 the notes
    ''' text.
    ''' </summary>
    Sub SaveExpData()


        Dim SQLcmdDelData As OleDb.OleDbCommand
        Dim SQLcmdUpdateData As OleDb.OleDbCommand
        Dim DBConnLocal As Object
        Dim DBConncmdDelDBID As Object
        Dim DBUpdateData As OleDb.OleDbCommand
        Dim DBConncmdDelDB As OleDb.OleDbCommand

        DBConncmdDelDB = New OleDb.OleDbCommand

        'first delete all of user's records from user's database
        DBConnLocal = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        'PUT RECORD NO AT BOTTOM OF FORM IN POSITION 0
        Dim RecNo As Decimal

        RecNo = 0

        Dim SQLString As String
        Dim SQLDelDBIDString As String = "DELETE * FROM(Expenses) WHERE DBID = " & miDBID
        SQLcmdDelData = New OleDb.OleDbCommand(SQLDelDBIDString, DBConnLocal)
        DBConnLocal.Open()
        ' As in SaveInvData, the delete and every insert are enlisted in DelTrans. A failure part
        ' way through therefore leaves the client's Expenses rows as they were before the save.
        Dim DelTrans As OleDb.OleDbTransaction = DBConnLocal.BeginTransaction()
        Try
        DBConncmdDelDB = New OleDb.OleDbCommand(SQLDelDBIDString, DBConnLocal, DelTrans)
        DBConncmdDelDB.ExecuteNonQuery()

        RecNo = 0

        DBUpdateData = New OleDb.OleDbCommand

        DBConncmdDelDBID = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        grdExp.Sort(grdExp.Columns(0), System.ComponentModel.ListSortDirection.Ascending)


        Dim row As DataGridViewRow

        For Each row In grdExp.Rows
            'now go through grid record by record and save data that's in the grid
            Dim InvVal As Double
            Dim Invexpval As Object
            Dim SupNam As String
            Dim Notes As String
            Dim InvExpDat As String
            Dim InvExpDatFormatted As Date
            'go through grid row by row starting at the top
            Invexpval = Convert.ToString(grdExp.Rows(Convert.ToInt32(RecNo)).Cells(2).Value)
            SupNam = Convert.ToString(grdExp.Rows(Convert.ToInt32(RecNo)).Cells(3).Value)
            InvExpDat = CStr(grdExp.Rows(Convert.ToInt32(RecNo)).Cells(1).Value)

            Notes = Convert.ToString(grdExp.Rows(Convert.ToInt32(RecNo)).Cells(3).Value)
            If Notes = Nothing Then Notes = ""


            If Convert.IsDBNull(grdExp.Rows(Convert.ToInt32(RecNo)).Cells(2).Value) Then
                InvVal = 0
            Else
                InvVal = grdExp.Rows(Convert.ToInt32(RecNo)).Cells(2).Value
            End If

            ' Uses the same blank-row rule. A row with 12.50 and a date is inserted, a row with 0
            ' and no date is skipped, and a row with 12.50 and no date throws at
            ' Convert.ToDateTime.
            If InvVal = 0 And InvExpDat = "" Then
                'dont save anything...must have 2 of the three.....no error message could just be a row with no data in it as customer could have added a row and change his mind...
            Else
                InvExpDatFormatted = Convert.ToDateTime(InvExpDat)

                SQLString = "INSERT INTO Expenses (DBID, InvExpDat, InvExpVal, InvExpNot) VALUES (?, ?, ?, ?);"
                SQLcmdUpdateData = New OleDb.OleDbCommand(SQLString, DBConncmdDelDBID)
                DBConncmdDelDBID.Open()
                DBUpdateData = New OleDb.OleDbCommand(SQLString, DBConnLocal, DelTrans)
                DBUpdateData.Parameters.AddWithValue("@DBID", miDBID)
                DBUpdateData.Parameters.AddWithValue("@InvExpDat", InvExpDat)
                DBUpdateData.Parameters.AddWithValue("@InvExpVal", InvVal)
                DBUpdateData.Parameters.AddWithValue("@InvExpNot", Notes)
                DBUpdateData.ExecuteNonQuery()
                DBConncmdDelDBID.Close()

            End If
            RecNo = RecNo + 1
        Next row
        ' Commits only after all rows are done. The Catch undoes the delete as well and rethrows.
        DelTrans.Commit()
        Catch
        DelTrans.Rollback()
        Throw
        Finally
        DBConnLocal.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Runs for each cell as it is painted and changes only the displayed text, not the bound
    ''' value. In the value column, a non-numeric value or zero shows as 0.00. Any other value shows
    ''' with two decimals, for example 1234.5 as 1,234.50 with the current culture's separators, and
    ''' each such cell calls TotalColumn so the labels follow the grid.
    ''' </summary>
    Private Sub grdInv_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdInv.CellFormatting
        If e.ColumnIndex = 0 Or e.ColumnIndex = 1 Then Exit Sub

        If e.ColumnIndex = 2 Then ' Invexpval col
            If Not IsNumeric(e.Value) Then
                e.Value = "0.00"
            End If
            ' After the line above, e.Value may be the string 0.00. The comparison with 0 is
            ' late-bound and reads that string as numeric zero, so it also ends here.
            If e.Value IsNot Nothing AndAlso e.Value = 0 Then
                e.Value = "0.00"
            Else
                e.Value = FormatNumber(e.Value, 2)
                If grdInv.Rows.Count > 0 Then
                    TotalColumn()
                End If
            End If
        End If

        ' DBNull in any column from 2 on becomes empty text before the date check, so CStr below
        ' never receives DBNull.
        If Convert.IsDBNull(e.Value) Then
            e.Value = ""
        End If

        ' The due and paid columns hide the placeholder date that SaveInvData writes for a missing
        ' date. Comparing only the first 10 characters ignores any time part the value carries
        ' once it is turned into text.
        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Then ' due and paid date cols
            If Strings.Left(CStr(e.Value), 10) = "01/01/1980" Then
                e.Value = ""
            Else
                e.Value = e.Value
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sums column 2 of each grid, skipping cells that are not numeric. It writes the invoice
    ''' total, the expense total and invoices minus expenses into the three labels. For example,
    ''' invoices of 100.50 and 49.50 with one expense of 200 give 150.00, 200.00 and -50.00.
    ''' </summary>
    Public Sub TotalColumn()
        Dim Tot1 As Decimal
        Dim Tot2 As Decimal
        Dim Tot3 As Decimal
        Dim Row As DataGridViewRow
        Dim CurntVal As Decimal
        'go through each row of Invoice grid and add the calue in column index 2
        Tot1 = 0
        Tot2 = 0
        Tot3 = 0
        ' Tot3 serves as a row index that advances with the For Each, so Rows(Tot3) is the loop's
        ' current row. It is reset to 0 before the second grid is read.
        For Each Row In grdInv.Rows
            If IsNumeric(grdInv.Rows(Convert.ToInt32(Tot3)).Cells(2).Value) = True Then
                CurntVal = Convert.ToDecimal(grdInv.Rows(Convert.ToInt32(Tot3)).Cells(2).Value)

                Tot1 = Tot1 + CurntVal
            End If
            Tot3 = Tot3 + 1
        Next Row
        Tot3 = 0
        'go through each row of Expenses grid and add the calue in column index 2(expense)
        For Each Row In grdExp.Rows
            If IsNumeric(grdExp.Rows(Convert.ToInt32(Tot3)).Cells(2).Value) = True Then
                CurntVal = Convert.ToDecimal(grdExp.Rows(Convert.ToInt32(Tot3)).Cells(2).Value)

                Tot2 = Tot2 + CurntVal
            End If
            Tot3 = Tot3 + 1
        Next Row
        ' FormatNumber rounds to two places only for display; the Decimal totals keep their full
        ' precision.
        lblTotInv.Text = "Total Invoices Value: " & (FormatNumber(CType(Tot1, Decimal), 2))
        lblTotExp.Text = "Total Expenses Value: " & (FormatNumber(CType(Tot2, Decimal), 2))
        lblProLos.Text = "Profit/Loss: " & (FormatNumber(CType(Tot1 - Tot2, Decimal), 2))

    End Sub

    ''' <summary>
    ''' Formats the expenses grid for display only. DBNull becomes empty text first, so an empty
    ''' value cell then shows as 0.00. Other numbers show with two decimals and, as in grdInv, each
    ''' one refreshes the totals.
    ''' </summary>
    Private Sub grdExp_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdExp.CellFormatting
        'objects values can not be compared, convert to object to null first
        If Convert.IsDBNull(e.Value) Then
            e.Value = ""
        End If

        If e.ColumnIndex = 2 Then ' Invexpval col
            If Not IsNumeric(e.Value) Then
                e.Value = "0.00"
            End If
            If e.Value IsNot Nothing AndAlso e.Value = 0 Then
                e.Value = "0.00"
            Else
                e.Value = FormatNumber(e.Value, 2)
                If grdExp.Rows.Count > 0 Then
                    TotalColumn()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Records that the expenses grid was used last; btnDeleteLine_Click reads msInvExp to choose
    ''' its grid.
    ''' </summary>
    Private Sub grdExp_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdExp.GotFocus
        msInvExp = "Exp"
    End Sub
    Private Sub grdInv_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles grdInv.GotFocus
        msInvExp = "Inv"
    End Sub
    ''' <summary>
    ''' Returns from the invoice and expense panel to the client list without saving.
    ''' </summary>
    Private Sub btnBack1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack1.Click

        pnlClients.Visible = True
        pnlClients.BringToFront()
        pnlExpInv.Visible = False

    End Sub
    ''' <summary>
    ''' Deletes the current row of whichever grid last had focus. Nothing happens before either grid
    ''' has been focused, and the new-row placeholder is skipped. The DataRowView delete only marks
    ''' the row in the bound table.
    ''' </summary>
    Private Sub btnDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLine.Click
        If msInvExp = "" Then Exit Sub
        If msInvExp = "Inv" Then
            If grdInv.CurrentRow IsNot Nothing AndAlso Not grdInv.CurrentRow.IsNewRow Then
                CType(grdInv.CurrentRow.DataBoundItem, DataRowView).Delete() 'the bound row itself: Mono's Rows.Remove leaves it in the table
            End If
        End If

        If msInvExp = "Exp" Then
            If grdExp.CurrentRow IsNot Nothing AndAlso Not grdExp.CurrentRow.IsNewRow Then
                CType(grdExp.CurrentRow.DataBoundItem, DataRowView).Delete() 'the bound row itself: Mono's Rows.Remove leaves it in the table
            End If
        End If
    End Sub

    ''' <summary>
    ''' Each option change reloads the client list through DisplayData. CheckedChanged fires both
    ''' for the option being cleared and for the one being set, so one click reloads twice.
    ''' </summary>
    Private Sub optAll_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAll.CheckedChanged
        DisplayData()
    End Sub

    Private Sub optActive_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optActive.CheckedChanged
        DisplayData()
    End Sub

    Private Sub optProspects_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optProspects.CheckedChanged
        DisplayData()
    End Sub


    ''' <summary>
    ''' Opens the timesheet panel for the client selected in DataGridView1 in view mode: the grid is
    ''' loaded but disabled, and only Update, Back and Print are shown.
    ''' </summary>
    Private Sub btnTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimesheet.Click

        ' Guards against an empty client list, where the CurrentRow reads below would fail.
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Clients.  Please add a Client first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        lblSupNam.Text = DataGridView1.CurrentRow.Cells(0).Value

        Dim DBIDLong As Long
        ' Cells(8) supplies the DBID that every load and save keys on through miDBID.
        ' Convert.ToInt32 accepts any DBID that fits in miDBID.
        DBIDLong = Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)
        miDBID = CType(DBIDLong, Integer)

        pnlTimesheet.Visible = True
        pnlTimesheet.BringToFront()
        pnlClients.Visible = False
        pnlSupMnt.Visible = False
        pnlAttach.Visible = False
        pnlClientReports.Visible = False

        ' Must come after miDBID is set above, because GetTimesheetData filters on it.
        Call GetTimesheetData()
        grdTimesheet.Enabled = False

        btnUpdateTimesheet.Visible = True
        btnBack3.Visible = True
        btnPrintTimesheet.Visible = True
        btnDeleteLineTimesheet.Visible = False
        btnSaveTimesheet.Visible = False
        btnBack3.Text = "Back"

    End Sub

    ''' <summary>
    ''' Loads the Timesheet rows for miDBID into a new DataTable and binds it to grdTimesheet.
    ''' Clearing the columns first lets the grid generate them again from the new table. The header,
    ''' width and format settings below index columns by position, so they assume the table's column
    ''' order.
    ''' </summary>
    Sub GetTimesheetData()
        grdTimesheet.Columns.Clear()
        Dim DataAdapterLocal As OleDb.OleDbDataAdapter
        Dim DBConnLocal As String
        Dim SQLSelectString As String

        DBConnLocal = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        SQLSelectString = "SELECT * FROM Timesheet WHERE DBID = " & miDBID & ";"
        DataAdapterLocal = New OleDb.OleDbDataAdapter(SQLSelectString, DBConnLocal)

        Dim DataTableLocal As DataTable
        DataTableLocal = New DataTable()
        ' Fill opens and closes the connection itself, because the adapter was given only a
        ' connection string.
        DataAdapterLocal.Fill(DataTableLocal)
        grdTimesheet.Visible = True
        grdTimesheet.DataSource = DataTableLocal
        grdTimesheet.Columns(0).Visible = False
        grdTimesheet.Columns(1).HeaderText = "Date"
        grdTimesheet.Columns(2).HeaderText = "No of hours"
        grdTimesheet.Columns(3).HeaderText = "Notes"
        grdTimesheet.Columns(4).HeaderText = "Name"
        grdTimesheet.Font = New Font("Arial", 10)


        ' N0 shows whole hours only, so 7.5 appears as 8. The bound value, which SaveTimesheetData
        ' reads, keeps the fraction.
        grdTimesheet.Columns(2).DefaultCellStyle.Format = "N0"
        grdTimesheet.Columns(2).DefaultCellStyle.Alignment = DataGridViewContentAlignment.MiddleRight

        grdTimesheet.Columns(3).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        grdTimesheet.Columns(1).Width = 100
        grdTimesheet.Columns(2).Width = 100
        grdTimesheet.Columns(3).Width = 600
        grdTimesheet.Columns(4).Width = 100
        grdTimesheet.ReadOnly = False
        ' Rows are shown in date order; SaveTimesheetData re-sorts by the hidden column 0 before
        ' saving.
        grdTimesheet.Sort(grdTimesheet.Columns(1), System.ComponentModel.ListSortDirection.Ascending)
    End Sub
    ''' <summary>
    ''' Runs the same delete-and-reinsert save as SaveInvData, for grdTimesheet into the Timesheet
    ''' table: column 1 is the date, 2 the hours, 3 the notes and 4 the name. Null notes and names
    ''' become empty strings, and null hours become 0.
    ''' </summary>
    Sub SaveTimesheetData()

        Dim SQLcmdDelData As OleDb.OleDbCommand
        Dim SQLcmdUpdateData As OleDb.OleDbCommand
        Dim DBConnLocal As Object
        Dim DBConncmdDelDBID As Object
        Dim DBUpdateData As OleDb.OleDbCommand
        Dim DBConncmdDelDB As OleDb.OleDbCommand

        DBConncmdDelDB = New OleDb.OleDbCommand

        'first delete all of user's records from user's database
        DBConnLocal = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        'PUT RECORD NO AT BOTTOM OF FORM IN POSITION 0
        Dim RecNo As Decimal

        RecNo = 0

        Dim SQLString As String
        Dim SQLDelDBIDString As String = "DELETE * FROM(Timesheet) WHERE DBID = " & miDBID
        SQLcmdDelData = New OleDb.OleDbCommand(SQLDelDBIDString, DBConnLocal)
        DBConnLocal.Open()
        Dim DelTrans As OleDb.OleDbTransaction = DBConnLocal.BeginTransaction()
        Try
        DBConncmdDelDB = New OleDb.OleDbCommand(SQLDelDBIDString, DBConnLocal, DelTrans)
        DBConncmdDelDB.ExecuteNonQuery()

        RecNo = 0

        DBUpdateData = New OleDb.OleDbCommand

        DBConncmdDelDBID = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        grdTimesheet.Sort(grdTimesheet.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        Dim row As DataGridViewRow

        For Each row In grdTimesheet.Rows
            'now go through grid record by record and save data that's in the grid
            Dim NosHours As Double

            Dim TimNot As String
            Dim TimNam As String
            Dim TimDat As String
            Dim TimDatFormatted As Date


            TimDat = CStr(grdTimesheet.Rows(Convert.ToInt32(RecNo)).Cells(1).Value)

            TimNot = Convert.ToString(grdTimesheet.Rows(Convert.ToInt32(RecNo)).Cells(3).Value)
            If TimNot = Nothing Then TimNot = ""


            If Convert.IsDBNull(grdTimesheet.Rows(Convert.ToInt32(RecNo)).Cells(2).Value) Then
                NosHours = 0
            Else
                NosHours = grdTimesheet.Rows(Convert.ToInt32(RecNo)).Cells(2).Value
            End If


            TimNam = Convert.ToString(grdTimesheet.Rows(Convert.ToInt32(RecNo)).Cells(4).Value)
            If TimNam = Nothing Then TimNam = ""

            ' A row with zero hours and no date is skipped. Zero hours with a date is kept as a
            ' day logged with 0 hours. Hours with no date make Convert.ToDateTime throw, which
            ' rolls back the whole save.
            If NosHours = 0.0 And TimDat = "" Then
                'dont save anything...
            Else

                TimDatFormatted = Convert.ToDateTime(TimDat)
                ' The AddWithValue calls below must follow this column order, because the ?
                ' placeholders bind by position.
                SQLString = "INSERT INTO Timesheet (DBID, TimDat, NosHours, TimNot, TimNam) VALUES (?, ?, ?, ?, ?);"
                SQLcmdUpdateData = New OleDb.OleDbCommand(SQLString, DBConncmdDelDBID)
                DBConncmdDelDBID.Open()
                DBUpdateData = New OleDb.OleDbCommand(SQLString, DBConnLocal, DelTrans)
                DBUpdateData.Parameters.AddWithValue("@DBID", miDBID)
                DBUpdateData.Parameters.AddWithValue("@TimDat", TimDat)
                DBUpdateData.Parameters.AddWithValue("@NosHours", NosHours)
                DBUpdateData.Parameters.AddWithValue("@TimNot", TimNot)
                DBUpdateData.Parameters.AddWithValue("@TimNam", TimNam)
                DBUpdateData.ExecuteNonQuery()
                DBConncmdDelDBID.Close()

            End If
            RecNo = RecNo + 1
        Next row
        ' Commits only after all rows are done. The Catch also restores the deleted rows and
        ' rethrows to the caller.
        DelTrans.Commit()
        Catch
        DelTrans.Rollback()
        Throw
        Finally
        DBConnLocal.Close()
        End Try

    End Sub
    ''' <summary>
    ''' Reloads the timesheet from the database and returns to view mode. Unsaved edits are lost
    ''' because the grid is rebound to a freshly filled table.
    ''' </summary>
    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call GetTimesheetData()
        grdTimesheet.Enabled = False

        btnUpdateTimesheet.Visible = True
        btnBack3.Visible = True
        btnPrintTimesheet.Visible = True
        btnDeleteLineTimesheet.Visible = False
        btnSaveTimesheet.Visible = False
    End Sub

    ''' <summary>
    ''' Switches the timesheet to edit mode: the grid is enabled, Save and Delete line appear,
    ''' Update and Print are hidden, and Back is relabelled Cancel.
    ''' </summary>
    Private Sub btnUpdateTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdateTimesheet.Click
        grdTimesheet.Enabled = True
        btnUpdateTimesheet.Visible = False
        btnPrintTimesheet.Visible = False
        btnDeleteLineTimesheet.Visible = True
        btnSaveTimesheet.Visible = True
        btnBack3.Text = "Cancel"
    End Sub

    ''' <summary>
    ''' Marks the current timesheet row deleted in the bound table unless it is the new-row
    ''' placeholder. The database changes only when SaveTimesheetData runs.
    ''' </summary>
    Private Sub btnDeleteLineTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLineTimesheet.Click
        If grdTimesheet.CurrentRow IsNot Nothing AndAlso Not grdTimesheet.CurrentRow.IsNewRow Then
            CType(grdTimesheet.CurrentRow.DataBoundItem, DataRowView).Delete() 'the bound row itself: Mono's Rows.Remove leaves it in the table
        End If
    End Sub
    ''' <summary>
    ''' Shows the main menu over the same screen area, then disposes this form. The bounds are
    ''' copied before Dispose, while Me still holds them.
    ''' </summary>
    Private Sub btnMainMenu7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu7.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnAttFil2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAttFil2.Click
        Dim DBIDLong As Long

        ' A DBID of 0 in Cells(8) counts as no selection. AndAlso stops the cell read when
        ' CurrentRow is Nothing.
        If DataGridView1.CurrentRow IsNot Nothing AndAlso DataGridView1.CurrentRow.Cells(8).Value <> 0 Then
            DBIDLong = Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)
        Else
            MessageBox.Show("Please select the Client first", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        DBIDLong = Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)
        lblSupNam2.Text = DataGridView1.CurrentRow.Cells(0).Value
        grdDocs.Columns.Clear()
        Dim DBConnLocal As String
        DBConnLocal = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        Dim SQLSelectString As String
        ' The attachment query uses the local DBIDLong, not miDBID, so opening this panel leaves
        ' miDBID unchanged.
        SQLSelectString = "Select * from ClientFiles WHERE DBID = " & DBIDLong

        Dim DataAdapterLocal As OleDb.OleDbDataAdapter
        DataAdapterLocal = New OleDb.OleDbDataAdapter(SQLSelectString, DBConnLocal)

        Dim DataTableLocal As DataTable
        DataTableLocal = New DataTable()
        DataAdapterLocal.Fill(DataTableLocal)

        ' With no attached files the grid is hidden and is not rebound to the empty table.
        If DataTableLocal.Rows.Count = 0 Then

            grdDocs.Visible = False
        Else
            grdDocs.Visible = True
            grdDocs.DataSource = DataTableLocal
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).HeaderText = "File name"
            grdDocs.Columns(2).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        End If

        ' Only the attachment panel is left visible, and the file path and description boxes are
        ' cleared for a new attachment.
        pnlAttach.Visible = True
        pnlAttach.BringToFront()
        pnlClients.Visible = False
        pnlSupMnt.Visible = False
        pnlExport.Visible = False
        pnlTimesheet.Visible = False
        pnlClientReports.Visible = False
        pnlExpInv.Visible = False
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Drops edits on the invoice and expense panel. It sets miDBID again from the selected client
    ''' and reloads both grids through GetInvExpGridData, then restores the read-only view: Update,
    ''' print and Back are shown, Save and Delete line are hidden, and both grids become read-only.
    ''' </summary>
    Private Sub btnCancelUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancelUpdate.Click
        Dim DBIDLong As Long
        DBIDLong = Convert.ToInt32(DataGridView1.CurrentRow.Cells(8).Value)
        miDBID = CType(DBIDLong, Integer)
        lblCliNam.Text = DataGridView1.CurrentRow.Cells(0).Value
        GetInvExpGridData()

        pnlExpInv.Visible = True
        pnlExpInv.BringToFront()
        pnlClients.Visible = False
        btnUpdate.Visible = True
        btnSaveInvExp.Visible = False
        btnDeleteLine.Visible = False
        btnPrtInv.Visible = True
        btnPrtExp.Visible = True
        btnBack.Visible = True
        grdInv.ReadOnly = True
        grdExp.ReadOnly = True
        btnBack1.Visible = True
        btnCancelUpdate.Visible = False


    End Sub

End Class
