' Saves and reports the finance screen's data in the Jet database named by gsCtrlDBFile. The
' timesheet grid is rewritten for the current client inside one transaction. The notes box
' replaces the FinNotes record. The invoice and expense grids are copied into TempFinPrint before
' a report preview opens. Printing sets the shared gsReportFile and gsFormula and then shows
' frmPreview, so both globals must be set before the preview is created. The option buttons and
' date pickers only toggle the date-range controls and then reload the grids through DisplayData
' or GetTimesheetData.
Imports System.Data.OleDb

Partial Public Class frmFinances
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces this client's timesheet. Every Timesheet row with DBID = miDBID is deleted, then
    ''' each grid row is inserted again, all in one transaction: if a row fails, nothing is
    ''' changed.
    ''' </summary>
    Public Sub SaveTimesheetData()

        Dim oTimConnection As Object
        Dim oTimCommand As New OleDbCommand
        Dim lstrSQLCmd As String
        Dim loTimCommand As OleDbCommand
        Dim nRecIndex As Decimal
        Dim ISaveCmd As OleDbCommand


        ' The delete and every insert below run on this one connection, so they can all share the
        ' transaction started after it opens.
        oTimConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
                ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        nRecIndex = 0

        ' miDBID is concatenated into the SQL text, so only this client's rows are removed and
        ' other clients' timesheet rows are left alone.
        lstrSQLCmd = "DELETE * FROM(Timesheet) WHERE DBID = " & miDBID
        ISaveCmd = New OleDbCommand(lstrSQLCmd, oTimConnection)

        oTimConnection.Open()
        ' Commands on a connection with an open transaction must be given that transaction, which
        ' is why the delete and each insert are built with oTrans.
        Dim oTrans As OleDbTransaction = oTimConnection.BeginTransaction()
        Try
        oTimCommand = New OleDbCommand(lstrSQLCmd, oTimConnection, oTrans)
        oTimCommand.ExecuteNonQuery()

        nRecIndex = 0
        Dim loCommand As OleDbCommand
        Dim lstrTimDat As String
        Dim lNumHours As Double
        Dim lstrTimNot As String
        Dim lstrTimNam As String
        Dim oConnection As Object

        loCommand = New OleDbCommand
        oConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        ' The grid is sorted on column 0 first, and rows are then read by position through
        ' nRecIndex, so inserts happen in that sorted order.
        grdTimesheet.Sort(grdTimesheet.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        For Each nLstRow As DataGridViewRow In grdTimesheet.Rows

            ' Cell 1 holds the date text, cell 2 the hours, cell 3 the note and cell 4 the name.
            lstrTimDat = grdTimesheet.Rows(CInt(nRecIndex)).Cells(1).Value
            lstrTimNot = Convert.ToString(grdTimesheet.Rows(CInt(nRecIndex)).Cells(3).Value)
            ' In Visual Basic a string compared with Nothing also matches an empty string, so this
            ' check leaves the note as a non-null string either way.
            If lstrTimNot = Nothing Then
                lstrTimNot = ""
            End If

            ' An empty hours cell becomes 0, so a row with neither hours nor a date is skipped by
            ' the test below.
            If (Convert.IsDBNull(grdTimesheet.Rows(CInt(nRecIndex)).Cells(2).Value)) Then
                lNumHours = 0
            Else
                lNumHours = grdTimesheet.Rows(CInt(nRecIndex)).Cells(2).Value
            End If

            lstrTimNam = Convert.ToString(grdTimesheet.Rows(CInt(nRecIndex)).Cells(4).Value)
            If lstrTimNam = Nothing Then
                lstrTimNam = ""
            End If

            Dim TimDat As Date


            ' A row is written if it has hours or date text. For example, a blank new row (0
            ' hours, no date) is skipped. A row with 2.5 hours and no date reaches ToDateTime,
            ' which throws, and nothing is committed.
            If lNumHours <> 0 Or lstrTimDat <> "" Then
                TimDat = Convert.ToDateTime(lstrTimDat)

                ' DBID and hours are placed in the SQL text, while date, note and name go to the
                ' three ? markers. OLE DB binds markers by position, not by name, so the
                ' AddWithValue calls must stay in this order.
                lstrSQLCmd = "INSERT INTO Timesheet (DBID, TimDat, NosHours, TimNot, TimNam) VALUES (" & _
                           miDBID & ",?," & lNumHours & ",?,?);"


                oTimCommand = New OleDbCommand(lstrSQLCmd, oConnection)
                oConnection.Open()

                ' Binding the insert to oTimConnection and oTrans makes it part of the same
                ' transaction as the delete above.
                loTimCommand = New OleDbCommand(lstrSQLCmd, oTimConnection, oTrans)
                loTimCommand.Parameters.AddWithValue("@TimDat", If(lstrTimDat, ""))
                loTimCommand.Parameters.AddWithValue("@TimNot", lstrTimNot)
                loTimCommand.Parameters.AddWithValue("@TimNam", lstrTimNam)
                loTimCommand.ExecuteNonQuery()

                oConnection.Close()

            End If

            ' The index advances for every grid row, including skipped ones, so it stays in step
            ' with the For Each loop.
            nRecIndex = nRecIndex + 1
        Next
        ' Commit is reached only after every row has been handled. An exception jumps to Finally,
        ' where the connection is closed without committing.
        oTrans.Commit()
        Finally
        oTimConnection.Close()
        End Try
    End Sub

#Region "Financial Notes"
    ''' <summary>
    ''' Saves the notes exactly as btnSaveNotes does, then opens a preview of the notes report. The
    ''' delete and the insert use separate connections with no transaction, so if the insert fails
    ''' the table is left empty.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        Dim oDatacommand As OleDbCommand
        Dim ODeleteCmd As OleDbCommand
        Dim oConnection As Object
        Dim lstrSQLCmd As String
        Dim loDeleteCmd As New OleDbCommand

        ' delete all records from FinNotes

        oConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
                    ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        ' FinNotes is treated as holding a single record, so every existing row is removed before
        ' the new text is written.
        lstrSQLCmd = "DELETE * FROM FinNotes"
        ODeleteCmd = New OleDbCommand(lstrSQLCmd, oConnection)

        oConnection.Open()

        loDeleteCmd = New OleDbCommand(lstrSQLCmd, oConnection)
        loDeleteCmd.ExecuteNonQuery()

        oConnection.Close()

        ' now perform insert of new text

        oDatacommand = New OleDbCommand
        ' A fresh connection is made for the insert, after the delete's connection was closed.
        oConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        lstrSQLCmd = "INSERT INTO FinNotes (FinNot) VALUES(?);"

        oDatacommand = New OleDbCommand(lstrSQLCmd, oConnection)
        oConnection.Open()

        loDeleteCmd = New OleDbCommand(lstrSQLCmd, oConnection)
        ' The notes text is passed as a parameter, so quotes or other SQL characters in it need no
        ' escaping.
        loDeleteCmd.Parameters.AddWithValue("@FinNot", txtNotes.Text)
        loDeleteCmd.ExecuteNonQuery()

        oConnection.Close()
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)

        ' frmPreview reads these globals when it is shown. The formula limits the report to notes
        ' that are not empty.
        gsReportFile = "finnotes.rpt"
        gsFormula = "{FinNotes.FinNot} <> ''"
        Dim f As New frmPreview
        f.Show()

    End Sub

    ''' <summary>
    ''' Replaces the stored notes with the notes box text: all FinNotes rows are deleted, then one
    ''' row holding txtNotes.Text is inserted.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click
        ' save current notes

        Dim oDatacommand As OleDbCommand
        Dim ODeleteCmd As OleDbCommand
        Dim oConnection As Object
        Dim lstrSQLCmd As String
        Dim loDeleteCmd As New OleDbCommand

        ' delete all records from FinNotes

        oConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
                   ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        lstrSQLCmd = "DELETE * FROM FinNotes"
        ODeleteCmd = New OleDbCommand(lstrSQLCmd, oConnection)

        oConnection.Open()

        loDeleteCmd = New OleDbCommand(lstrSQLCmd, oConnection)
        loDeleteCmd.ExecuteNonQuery()

        oConnection.Close()

        ' now perform insert of new text

        oDatacommand = New OleDbCommand
        oConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        lstrSQLCmd = "INSERT INTO FinNotes (FinNot) VALUES(?);"

        oDatacommand = New OleDbCommand(lstrSQLCmd, oConnection)
        oConnection.Open()

        loDeleteCmd = New OleDbCommand(lstrSQLCmd, oConnection)
        loDeleteCmd.Parameters.AddWithValue("@FinNot", txtNotes.Text)
        loDeleteCmd.ExecuteNonQuery()

        oConnection.Close()
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK)

    End Sub

    ''' <summary>
    ''' Leaves the notes panel, clears mMode, returns to the clients panel and reloads its grids
    ''' through DisplayData.
    ''' </summary>
    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        mMode = ""


        pnlClients.Visible = True
        pnlClients.BringToFront()

        pnlFinancialNotes.Visible = False


        DisplayData()

    End Sub
#End Region

#Region "Screen Events"

    ''' <summary>
    ''' Choosing all expenses hides and disables the date-range pickers. Any other choice shows
    ''' them. Then the grids are reloaded.
    ''' </summary>
    Private Sub optAllExp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAllExp.CheckedChanged
        If optAllExp.Checked = True Then

            datExpFromDat.Visible = False
            datExpFromDat.Enabled = False

            datExpToDat.Visible = False
            datExpToDat.Enabled = False

            lblAndExp.Visible = False
        Else

            datExpFromDat.Visible = True
            datExpFromDat.Enabled = True

            datExpToDat.Visible = True
            datExpToDat.Enabled = True


            lblAndExp.Visible = True

        End If
        DisplayData()

    End Sub

    ''' <summary>
    ''' This handler tests optAllExp, not its own button, so it gives the same result as the handler
    ''' above. Switching between the two buttons raises CheckedChanged on both, so DisplayData runs
    ''' twice.
    ''' </summary>
    Private Sub optDatExp_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDatExp.CheckedChanged
        If optAllExp.Checked = True Then

            datExpFromDat.Visible = False
            datExpFromDat.Enabled = False

            datExpToDat.Visible = False
            datExpToDat.Enabled = False

            lblAndExp.Visible = False
        Else

            datExpFromDat.Visible = True
            datExpFromDat.Enabled = True

            datExpToDat.Visible = True
            datExpToDat.Enabled = True

            lblAndExp.Visible = True

        End If
        DisplayData()

    End Sub

    ''' <summary>
    ''' The invoice filter has three states. Unpaid or all hides the date range, and only the
    ''' date-between choice shows it. The other two invoice handlers apply the same test, so it does
    ''' not matter which one fires.
    ''' </summary>
    Private Sub optUnpInv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optUnpInv.CheckedChanged
        If optUnpInv.Checked = True Then
            datInvFromDat.Visible = False
            datInvFromDat.Enabled = False

            datInvToDat.Visible = False
            datInvToDat.Enabled = False

            lblAndInv.Visible = False

        Else
            If optAllInv.Checked = True Then

                datInvFromDat.Visible = False
                datInvFromDat.Enabled = False

                datInvToDat.Visible = False
                datInvToDat.Enabled = False

                lblAndInv.Visible = False
            Else
                datInvFromDat.Visible = True
                datInvFromDat.Enabled = True

                datInvToDat.Visible = True
                datInvToDat.Enabled = True

                lblAndInv.Visible = True
            End If

        End If
        DisplayData()

    End Sub

    ''' <summary>
    ''' Same three-state test as optUnpInv_CheckedChanged, followed by a reload.
    ''' </summary>
    Private Sub optAllInv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optAllInv.CheckedChanged
        If optUnpInv.Checked = True Then
            datInvFromDat.Visible = False
            datInvFromDat.Enabled = False

            datInvToDat.Visible = False
            datInvToDat.Enabled = False

            lblAndInv.Visible = False

        Else
            If optAllInv.Checked = True Then

                datInvFromDat.Visible = False
                datInvFromDat.Enabled = False

                datInvToDat.Visible = False
                datInvToDat.Enabled = False

                lblAndInv.Visible = False
            Else
                datInvFromDat.Visible = True
                datInvFromDat.Enabled = True

                datInvToDat.Visible = True
                datInvToDat.Enabled = True

                lblAndInv.Visible = True
            End If

        End If
        DisplayData()
    End Sub

    ''' <summary>
    ''' Same three-state test as optUnpInv_CheckedChanged, followed by a reload.
    ''' </summary>
    Private Sub optDatInv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDatInv.CheckedChanged
        If optUnpInv.Checked = True Then
            datInvFromDat.Visible = False
            datInvFromDat.Enabled = False

            datInvToDat.Visible = False
            datInvToDat.Enabled = False

            lblAndInv.Visible = False

        Else
            If optAllInv.Checked = True Then

                datInvFromDat.Visible = False
                datInvFromDat.Enabled = False

                datInvToDat.Visible = False
                datInvToDat.Enabled = False

                lblAndInv.Visible = False
            Else
                datInvFromDat.Visible = True
                datInvFromDat.Enabled = True

                datInvToDat.Visible = True
                datInvToDat.Enabled = True

                lblAndInv.Visible = True
            End If

        End If
        DisplayData()

    End Sub

    ''' <summary>
    ''' InvoicesIntoTempTable must run first, because it clears TempFinPrint and
    ''' ExpensesIntoTempTable only appends. Reversing the calls would delete the expense rows.
    ''' </summary>
    Private Sub btnPrtFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrtFin.Click

        InvoicesIntoTempTable()
        ExpensesIntoTempTable()

        gsReportFile = "finances.rpt"

        gsFormula = "{TempFinPrint.InvExpTyp} <> ''"

        Dim f As New frmPreview
        f.Show()

    End Sub

    ''' <summary>
    ''' Empties TempFinPrint, then copies each invoice grid row that has a non-zero id into it,
    ''' tagged with the type "Invoice" and DBID 0.
    ''' </summary>
    Private Sub InvoicesIntoTempTable()

        Dim oDatacommand As OleDbCommand
        Dim oConnection As Object
        Dim nRecIndex As Decimal
        Dim ODeleteCmd As OleDbCommand
        Dim lstrSQLCmd As String
        Dim loDeleteCmd As New OleDbCommand

        ' clear temp table

        oConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
                ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        nRecIndex = 0

        ' This clears every row, including any left from an earlier print.
        lstrSQLCmd = "DELETE * FROM (TempFinPrint);"
        ODeleteCmd = New OleDbCommand(lstrSQLCmd, oConnection)

        oConnection.Open()

        loDeleteCmd = New OleDbCommand(lstrSQLCmd, oConnection)
        loDeleteCmd.ExecuteNonQuery()

        oConnection.Close()


        nRecIndex = 0
        Dim loCommand As OleDbCommand
        Dim lstrInvBnm As String
        Dim lInvidn As Long
        Dim lstrInvDat As String
        Dim lInvAmt As Double
        Dim lstrInvNot As String
        Dim lstrInvPae As String
        Dim lstrInvDae As String
        Dim lstrInvTyp As String

        loCommand = New OleDbCommand
        oConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
        ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")


        ' Sorting on column 0 and then reading by position writes the rows in that sorted order.
        grdInv.Sort(grdInv.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        For Each nLstRow As DataGridViewRow In grdInv.Rows

            lstrInvTyp = "Invoice"

            ' An empty name becomes the same label that grdInv_CellFormatting shows for such rows.
            If (Convert.IsDBNull(grdInv.Rows(CInt(nRecIndex)).Cells(0).Value)) Then
                lstrInvBnm = "Company Expense"
            Else
                lstrInvBnm = grdInv.Rows(CInt(nRecIndex)).Cells(0).Value
            End If
            ' Cell 1 is the invoice id. Rows whose id is 0 are not written, according to the test
            ' further down.
            lInvidn = grdInv.Rows(CInt(nRecIndex)).Cells(1).Value
            lstrInvDat = grdInv.Rows(CInt(nRecIndex)).Cells(2).Value

            If (Convert.IsDBNull(grdInv.Rows(CInt(nRecIndex)).Cells(3).Value)) Then
                lInvAmt = 0
            Else
                lInvAmt = grdInv.Rows(CInt(nRecIndex)).Cells(3).Value
            End If
            lstrInvNot = Convert.ToString(grdInv.Rows(CInt(nRecIndex)).Cells(4).Value)
            If lstrInvNot = Nothing Then
                lstrInvNot = ""
            End If
            ' An invoice with no due or paid date gets 01/01/1980, as expenses do.
            lstrInvPae = Convert.ToString(grdInv.Rows(CInt(nRecIndex)).Cells(5).Value)
            If lstrInvPae = "" Then lstrInvPae = "01/01/1980"
            lstrInvDae = Convert.ToString(grdInv.Rows(CInt(nRecIndex)).Cells(6).Value)
            If lstrInvDae = "" Then lstrInvDae = "01/01/1980"

            Dim InvDat As Date
            InvDat = Convert.ToDateTime(lstrInvDat)

            If lInvidn <> 0 Then

                lstrSQLCmd = "INSERT INTO TempFinPrint (InvExpTyp, DBID, InvExpID, InvExpDat, InvExpVal, InvExpNot, InvDueDat, InvPaidDat, DBDesc) "
                ' The amount uses the invariant culture, so the decimal separator is always a dot.
                ' For example, 1234.5 becomes "1234.5" even where the current culture writes a
                ' comma. The five ? markers are bound in order: date, note, due date, paid date,
                ' description.
                lstrSQLCmd = lstrSQLCmd & "VALUES (""" & lstrInvTyp & """,0," & lInvidn & _
                             ",?," & lInvAmt.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",?,?,?,?);"

                oDatacommand = New OleDbCommand(lstrSQLCmd, oConnection)
                oConnection.Open()

                loDeleteCmd = New OleDbCommand(lstrSQLCmd, oConnection)
                loDeleteCmd.Parameters.AddWithValue("@InvExpDat", If(lstrInvDat, ""))
                loDeleteCmd.Parameters.AddWithValue("@InvExpNot", lstrInvNot)
                loDeleteCmd.Parameters.AddWithValue("@InvDueDat", If(lstrInvPae, ""))
                loDeleteCmd.Parameters.AddWithValue("@InvPaidDat", If(lstrInvDae, ""))
                loDeleteCmd.Parameters.AddWithValue("@DBDesc", If(lstrInvBnm, ""))
                loDeleteCmd.ExecuteNonQuery()

                oConnection.Close()

            End If

            nRecIndex = nRecIndex + 1
        Next

    End Sub

    ''' <summary>
    ''' Appends each expense grid row with a non-zero id to TempFinPrint, tagged "Expense", without
    ''' clearing the table first.
    ''' </summary>
    Private Sub ExpensesIntoTempTable()

        Dim oDatacommand As OleDbCommand
        Dim oConnection As Object

        Dim nRecIndex As Decimal
        nRecIndex = 0
        Dim loCommand As OleDbCommand
        Dim lstrInvBnm As String
        Dim lInvidn As Long
        Dim lstrInvDat As String
        Dim lInvAmt As Double
        Dim lstrInvNot As String
        Dim lstrInvPae As String
        Dim lstrInvDae As String
        Dim lstrInvTyp As String

        nRecIndex = 0
        loCommand = New OleDbCommand
        oConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
            ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        grdExp.Sort(grdExp.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        For Each nLstRow As DataGridViewRow In grdExp.Rows

            lstrInvTyp = "Expense"

            ' Convert.ToString turns an empty cell into an empty string, so the description is
            ' never null here.
            lstrInvBnm = Convert.ToString(grdExp.Rows(CInt(nRecIndex)).Cells(0).Value)


            lInvidn = grdExp.Rows(CInt(nRecIndex)).Cells(1).Value
            lstrInvDat = grdExp.Rows(CInt(nRecIndex)).Cells(2).Value


            If (Convert.IsDBNull(grdExp.Rows(CInt(nRecIndex)).Cells(3).Value)) Then
                lInvAmt = 0
            Else
                lInvAmt = grdExp.Rows(CInt(nRecIndex)).Cells(3).Value
            End If

            lstrInvNot = Convert.ToString(grdExp.Rows(CInt(nRecIndex)).Cells(4).Value)
            If lstrInvNot = Nothing Then
                lstrInvNot = ""
            End If

            ' Expenses carry no due or paid dates, so both get the default date, which
            ' grdInv_CellFormatting hides when it is displayed.
            lstrInvPae = "01/01/1980"
            lstrInvDae = "01/01/1980"

            Dim InvDat As Date
            InvDat = Convert.ToDateTime(lstrInvDat)
            Dim lSQLCmd As String
            If lInvidn <> 0 Then

                lSQLCmd = "INSERT INTO TempFinPrint (InvExpTyp, DBID, InvExpID, InvExpDat, InvExpVal, InvExpNot, InvDueDat, InvPaidDat, DBDesc) "
                ' The amount is negated, so an expense of 45.5 is stored as -45.5 while invoice
                ' amounts stay positive. Both dates are quoted literals in the SQL text, leaving
                ' three ? markers bound in order: date, note, description.
                lSQLCmd = lSQLCmd & "VALUES (""" & lstrInvTyp & """,0," & lInvidn & _
                             ",?," & (-lInvAmt).ToString(System.Globalization.CultureInfo.InvariantCulture) & ",?,""" & lstrInvPae & _
                             """,""" & lstrInvDae & """,?);"

                oDatacommand = New OleDbCommand(lSQLCmd, oConnection)
                oConnection.Open()

                loCommand = New OleDbCommand(lSQLCmd, oConnection)
                loCommand.Parameters.AddWithValue("@InvExpDat", If(lstrInvDat, ""))
                loCommand.Parameters.AddWithValue("@InvExpNot", lstrInvNot)
                loCommand.Parameters.AddWithValue("@DBDesc", lstrInvBnm)
                loCommand.ExecuteNonQuery()

                oConnection.Close()

            End If

            nRecIndex = nRecIndex + 1
        Next

    End Sub

    ''' <summary>
    ''' Loads the first FinNotes row into the notes box, then shows the notes panel and hides the
    ''' others. Fill opens and closes the connection itself.
    ''' </summary>
    Private Sub btnNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnNotes.Click
        ' display saved notes

        txtNotes.Text = ""
        Dim oAdapter As OleDbDataAdapter
        Dim oRow As DataRow
        Dim oConnection As String
        Dim oTable As DataTable
        Dim lsSQL As String

        oConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & _
         ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        lsSQL = "SELECT * FROM FinNotes;"
        oAdapter = New OleDbDataAdapter(lsSQL, oConnection)

        oTable = New DataTable
        mMode = ""
        oAdapter.Fill(oTable)
        ' With no stored notes the box stays empty. If there are several rows, only the first is
        ' used.
        If oTable.Rows.Count <> 0 Then
            oRow = oTable.Rows(0)
            txtNotes.Text = oRow("FinNot")
        Else
            txtNotes.Text = ""
        End If


        pnlFinancialNotes.Visible = True
        pnlFinancialNotes.BringToFront()

        pnlClients.Visible = False
        pnlAttach.Visible = False

        pnlTimesheet.Visible = False

    End Sub

    ''' <summary>
    ''' Reloads the timesheet grid before its panel is shown, so the panel opens with current data.
    ''' </summary>
    Private Sub btnTimesheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTimesheet.Click
        GetTimesheetData()

        pnlTimesheet.Visible = True
        pnlTimesheet.BringToFront()

        pnlClients.Visible = False
        pnlFinancialNotes.Visible = False
        pnlAttach.Visible = False

    End Sub

#End Region

#Region " Timesheet Screen Events "

    ''' <summary>
    ''' Choosing all times hides the timesheet date-range pickers, and any other choice shows them.
    ''' The grid is then reloaded.
    ''' </summary>
    Private Sub optTimAllTim_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTimAllTim.CheckedChanged
        If optTimAllTim.Checked = True Then

            datTimFrom.Visible = False
            datTimFrom.Enabled = False

            datTimTo.Visible = False
            datTimTo.Enabled = False

            lblAndTim.Visible = False
        Else

            datTimFrom.Visible = True
            datTimFrom.Enabled = True

            datTimTo.Visible = True
            datTimTo.Enabled = True


            lblAndTim.Visible = True

        End If
        GetTimesheetData()


    End Sub

    ''' <summary>
    ''' This tests optTimAllTim, not its own button, so it matches the handler above, and switching
    ''' buttons reloads the timesheet twice.
    ''' </summary>
    Private Sub optTimDatBet_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optTimDatBet.CheckedChanged
        If optTimAllTim.Checked = True Then

            datTimFrom.Visible = False
            datTimFrom.Enabled = False

            datTimTo.Visible = False
            datTimTo.Enabled = False

            lblAndTim.Visible = False
        Else

            datTimFrom.Visible = True
            datTimFrom.Enabled = True

            datTimTo.Visible = True
            datTimTo.Enabled = True

            lblAndTim.Visible = True

        End If
        GetTimesheetData()

    End Sub

    ''' <summary>
    ''' Each change to either timesheet date picker reloads the grid with the new range.
    ''' </summary>
    Private Sub datTimFrom_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles datTimFrom.ValueChanged
        GetTimesheetData()
    End Sub

    Private Sub datTimTo_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles datTimTo.ValueChanged
        GetTimesheetData()
    End Sub

    ''' <summary>
    ''' Each change to an invoice or expense date picker reloads the grids through DisplayData.
    ''' </summary>
    Private Sub datInvFromDat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles datInvFromDat.ValueChanged
        DisplayData()
    End Sub


    Private Sub datInvToDat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles datInvToDat.ValueChanged
        DisplayData()
    End Sub

    Private Sub datExpFromDat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles datExpFromDat.ValueChanged
        DisplayData()
    End Sub


    Private Sub datExpToDat_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles datExpToDat.ValueChanged
        DisplayData()
    End Sub

    ''' <summary>
    ''' Only the displayed text changes here; the cell values are left as they are.
    ''' </summary>
    Private Sub grdInv_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdInv.CellFormatting
        If e.ColumnIndex = 0 Then
            If Convert.IsDBNull(e.Value) Then
                e.Value = "Company Expense"
            End If
        End If

        ' A non-numeric amount is first set to "0.00". Visual Basic then compares that with 0 as
        ' equal, so it stays "0.00". Other amounts get two decimals with the current culture's
        ' grouping, for example 1234.5 as "1,234.50" in a US culture.
        If e.ColumnIndex = 3 Then   'Invoice Amount Column
            If Not IsNumeric(e.Value) Then
                e.Value = "0.00"

            End If
            If Not e.Value Is Nothing AndAlso e.Value = 0 Then
                e.Value = "0.00"
            Else
                e.Value = FormatNumber(e.Value, 2)
            End If
        End If

        ' Due and paid dates that are empty or start with the default date are shown blank.
        ' Comparing only the first ten characters still matches a value that carries a time part.
        If e.ColumnIndex = 5 Or e.ColumnIndex = 6 Then  ' Invoice Pae or Dae column
            If Convert.IsDBNull(e.Value) Then
                e.Value = ""
            Else
                If Strings.Left(e.Value, 10) = "01/01/1980" Then
                    e.Value = ""
                Else
                    e.Value = e.Value
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Same display rules as grdInv_CellFormatting for the name and amount columns. The expense
    ''' grid has no date columns to blank.
    ''' </summary>
    Private Sub grdExp_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdExp.CellFormatting
        If e.ColumnIndex = 0 Then
            If Convert.IsDBNull(e.Value) Then
                e.Value = "Company Expense"

            End If
        End If

        If e.ColumnIndex = 3 Then
            If Not IsNumeric(e.Value) Then
                e.Value = "0.00"
            End If
            If Not e.Value Is Nothing AndAlso e.Value = 0 Then
                e.Value = "0.00"
            Else
                e.Value = FormatNumber(e.Value, 2)
            End If
        End If
    End Sub

    ''' <summary>
    ''' The main menu takes this form's position and size so it appears in the same place, and then
    ''' this form is disposed.
    ''' </summary>
    Private Sub btnMainMenu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu3.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()

    End Sub


    ''' <summary>
    ''' Leaves the company expense panel, clears mMode, returns to the clients panel and reloads the
    ''' grids.
    ''' </summary>
    Private Sub btnBack5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack5.Click

        mMode = ""

        pnlClients.Visible = True
        pnlClients.BringToFront()

        pnlCompanyExpense.Visible = False

        DisplayData()

    End Sub

    ''' <summary>
    ''' Resets the entry fields, with an amount of "0.00", today's date and an empty note, then
    ''' shows the company expense panel and hides the others.
    ''' </summary>
    Private Sub btnAddCompanyExpense_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCompanyExpense.Click
        txtInvExpVal.Text = "0.00"

        datExpDat.Visible = True
        datExpDat.Value = Today
        datExpDat.Enabled = True

        txtInvExpNot.Text = ""
        pnlCompanyExpense.Visible = True
        pnlCompanyExpense.BringToFront()

        pnlClients.Visible = False
        pnlFinancialNotes.Visible = False
        pnlAttach.Visible = False
    End Sub

#End Region

End Class
