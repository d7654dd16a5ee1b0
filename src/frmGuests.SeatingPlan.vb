' Builds and keeps a seating plan in grdSeatingPlan, where each row is a guest with the guest key
' in column 0 and the table entry in column 6. TotalColumn counts those entries per table and
' writes the counts to a fixed set of labels. The cell-change handler clears bad entries and, for
' a non-numeric entry, recounts. The save handler checks each row and writes its entry to the
' Guests table with one parameterised update per row, then returns to the guest list. The print
' handlers choose a report through the shared globals gsReportFile and gsFormula before opening a
' preview form.
Imports System.Data.OleDb
Partial Public Class frmGuests
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counts guests per table from column 6 and shows the counts in lblTopTbl, lblTbl1 to lblTbl19
    ''' and lblUnseatedGuests. An empty displayed value counts as unseated, "Top Table" goes to slot
    ''' 0, and a table number goes to its own slot. A label turns red when its count is above
    ''' glSeats.
    ''' </summary>
    Public Sub TotalColumn()

        Dim i As Decimal
        ' Slot 0 is the top table and slots 1 to glTables are the numbered tables, so the array
        ' has glTables + 1 slots and the same index serves both loops. Only slots up to 19 have a
        ' matching test and a label.
        Dim tbl(glTables) As Long
        Dim cell As DataGridViewCell
        Dim TotalUnseated As Long
        Dim r As DataGridViewRow

        i = 0
        TotalUnseated = 0
        ' i walks the rows in step with the For Each, whose r is never read. Later, i is reused as
        ' the slot counter in the label loop.
        For Each r In grdSeatingPlan.Rows
            ' The unseated test uses FormattedValue, so a cell with no value counts as unseated as
            ' long as it displays as empty.
            If (grdSeatingPlan.Rows(i).Cells(6).FormattedValue = "") Then
                TotalUnseated = TotalUnseated + 1
            Else
                cell = grdSeatingPlan.Rows(i).Cells(6)
                ' Because of UCase, "top table", "Top Table" and "TOP TABLE" all count toward slot
                ' 0.
                If UCase(cell.Value) = "TOP TABLE" Then
                    tbl(0) = tbl(0) + 1
                End If
                If IsNumeric(grdSeatingPlan.Rows(i).Cells(6).Value) Then
                    ' A number above glTables counts as neither seated nor unseated. The Double
                    ' conversion is reached only after IsNumeric has passed, so a fraction or a
                    ' large number converts too.
                    If CDbl(grdSeatingPlan.Rows(i).Cells(6).Value) <= glTables Then
                        ' When the cell holds text, each test compares it with the exact text "1"
                        ' to "19". A numeric entry written another way, such as "03", passes the
                        ' range check above but lands in no slot. Example: with glTables = 10, the
                        ' entries "3", "3" and "12" give tbl(3) = 2, and the range check skips
                        ' "12".
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "1" Then
                            tbl(1) = tbl(1) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "2" Then
                            tbl(2) = tbl(2) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "3" Then
                            tbl(3) = tbl(3) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "4" Then
                            tbl(4) = tbl(4) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "5" Then
                            tbl(5) = tbl(5) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "6" Then
                            tbl(6) = tbl(6) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "7" Then
                            tbl(7) = tbl(7) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "8" Then
                            tbl(8) = tbl(8) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "9" Then
                            tbl(9) = tbl(9) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "10" Then
                            tbl(10) = tbl(10) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "11" Then
                            tbl(11) = tbl(11) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "12" Then
                            tbl(12) = tbl(12) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "13" Then
                            tbl(13) = tbl(13) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "14" Then
                            tbl(14) = tbl(14) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "15" Then
                            tbl(15) = tbl(15) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "16" Then
                            tbl(16) = tbl(16) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "17" Then
                            tbl(17) = tbl(17) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "18" Then
                            tbl(18) = tbl(18) + 1
                        End If
                        If grdSeatingPlan.Rows(i).Cells(6).Value = "19" Then
                            tbl(19) = tbl(19) + 1
                        End If
                    End If
                End If
            End If
            i = i + 1
        Next

        ' Every label is cleared first. Labels for tables above glTables therefore stay blank
        ' after the loop below, and lblUnseatedGuests stays blank when nobody is unseated.
        lblTopTbl.Text = "" : lblTbl1.Text = "" : lblTbl2.Text = ""
        lblTbl3.Text = "" : lblTbl4.Text = "" : lblTbl5.Text = ""
        lblTbl6.Text = "" : lblTbl7.Text = "" : lblTbl8.Text = ""
        lblTbl9.Text = "" : lblTbl10.Text = "" : lblTbl11.Text = ""
        lblTbl12.Text = "" : lblTbl13.Text = "" : lblTbl14.Text = ""
        lblTbl15.Text = "" : lblTbl16.Text = "" : lblTbl17.Text = ""
        lblTbl18.Text = "" : lblTbl19.Text = "" : lblUnseatedGuests.Text = ""

        If TotalUnseated <> 0 Then
            lblUnseatedGuests.Text = "Unseated guests: " & CStr(TotalUnseated)
        End If

        ' Only slots 0 to glTables are written. Each pass matches one index to its label and
        ' compares the count with glSeats, setting red when the table is over and black otherwise.
        ' Example: glSeats = 8 and tbl(3) = 9 gives "Guests at table 3: 9" in red. If glTables is
        ' above 19, the extra passes match no label.
        For i = 0 To glTables
            If i = 0 Then
                lblTopTbl.Text = "Top table guests: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTopTbl.ForeColor = Color.Red
                Else
                    lblTopTbl.ForeColor = Color.Black
                End If
            End If
            If i = 1 Then
                lblTbl1.Text = "Guests at table 1: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl1.ForeColor = Color.Red
                Else
                    lblTbl1.ForeColor = Color.Black
                End If
            End If
            If i = 2 Then
                lblTbl2.Text = "Guests at table 2: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl2.ForeColor = Color.Red
                Else
                    lblTbl2.ForeColor = Color.Black
                End If
            End If
            If i = 3 Then
                lblTbl3.Text = "Guests at table 3: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl3.ForeColor = Color.Red
                Else
                    lblTbl3.ForeColor = Color.Black
                End If
            End If
            If i = 4 Then
                lblTbl4.Text = "Guests at table 4: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl4.ForeColor = Color.Red
                Else
                    lblTbl4.ForeColor = Color.Black
                End If
            End If
            If i = 5 Then
                lblTbl5.Text = "Guests at table 5: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl5.ForeColor = Color.Red
                Else
                    lblTbl5.ForeColor = Color.Black
                End If
            End If
            If i = 6 Then
                lblTbl6.Text = "Guests at table 6: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl6.ForeColor = Color.Red
                Else
                    lblTbl6.ForeColor = Color.Black
                End If
            End If
            If i = 7 Then
                lblTbl7.Text = "Guests at table 7: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl7.ForeColor = Color.Red
                Else
                    lblTbl7.ForeColor = Color.Black
                End If
            End If
            If i = 8 Then
                lblTbl8.Text = "Guests at table 8: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl8.ForeColor = Color.Red
                Else
                    lblTbl8.ForeColor = Color.Black
                End If
            End If
            If i = 9 Then
                lblTbl9.Text = "Guests at table 9: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl9.ForeColor = Color.Red
                Else
                    lblTbl9.ForeColor = Color.Black
                End If
            End If
            If i = 10 Then
                lblTbl10.Text = "Guests at table 10: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl10.ForeColor = Color.Red
                Else
                    lblTbl10.ForeColor = Color.Black
                End If
            End If
            If i = 11 Then
                lblTbl11.Text = "Guests at table 11: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl11.ForeColor = Color.Red
                Else
                    lblTbl11.ForeColor = Color.Black
                End If
            End If
            If i = 12 Then
                lblTbl12.Text = "Guests at table 12: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl12.ForeColor = Color.Red
                Else
                    lblTbl12.ForeColor = Color.Black
                End If
            End If
            If i = 13 Then
                lblTbl13.Text = "Guests at table 13: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl13.ForeColor = Color.Red
                Else
                    lblTbl13.ForeColor = Color.Black
                End If
            End If
            If i = 14 Then
                lblTbl14.Text = "Guests at table 14: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl14.ForeColor = Color.Red
                Else
                    lblTbl14.ForeColor = Color.Black
                End If
            End If
            If i = 15 Then
                lblTbl15.Text = "Guests at table 15: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl15.ForeColor = Color.Red
                Else
                    lblTbl15.ForeColor = Color.Black
                End If
            End If
            If i = 16 Then
                lblTbl16.Text = "Guests at table 16: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl16.ForeColor = Color.Red
                Else
                    lblTbl16.ForeColor = Color.Black
                End If
            End If
            If i = 17 Then
                lblTbl17.Text = "Guests at table 17: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl17.ForeColor = Color.Red
                Else
                    lblTbl17.ForeColor = Color.Black
                End If
            End If
            If i = 18 Then
                lblTbl18.Text = "Guests at table 18: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl18.ForeColor = Color.Red
                Else
                    lblTbl18.ForeColor = Color.Black
                End If
            End If
            If i = 19 Then
                lblTbl19.Text = "Guests at table 19: " & CStr(tbl(i))
                If tbl(i) > glSeats Then
                    lblTbl19.ForeColor = Color.Red
                Else
                    lblTbl19.ForeColor = Color.Black
                End If
            End If
        Next

    End Sub

    ''' <summary>
    ''' Clears a table entry that is neither a number up to glTables nor exactly "Top Table". This
    ''' check is case-sensitive, unlike the count in TotalColumn. The cell read is the table number,
    ''' column 6 of grdSeatingPlan, at the edited row index.
    ''' </summary>
    Private Sub grdSeatingPlan_CellValueChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSeatingPlan.CellValueChanged

        ' A row index of -1 is the header row, which has no table cell to check.
        If e.RowIndex = -1 Then
            Exit Sub
        End If
        ' Column 6 is read whatever column changed, so an edit to any cell in the row rechecks
        ' that row's table entry.
        If IsNumeric(grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value) Then
            ' The late-bound comparison treats numeric text as a number, so "12" is cleared when
            ' glTables = 10. Zero and negative numbers pass here, and btnSaveSeatingPlan_Click
            ' refuses them later.
            If grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value > glTables Then
                ' Setting the cell raises CellValueChanged again. The empty value then takes the
                ' non-numeric branch, which recounts.
                grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value = ""
                Exit Sub
            End If
        Else
            If Convert.ToString(grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value) <> "Top Table" Then
                grdSeatingPlan.Rows(e.RowIndex).Cells(6).Value = ""
            End If
            ' The recount runs after any clearing, so a rejected entry is counted as unseated.
            TotalColumn()
        End If

    End Sub

    ''' <summary>
    ''' Writes each row's table entry to the Guests table, keyed by the guest number in column 0,
    ''' after checking that row. An empty entry is saved as an empty string, which TotalColumn reads
    ''' as unseated. "top table" in any letter case is saved as "Top Table". Checking and writing
    ''' alternate row by row, so an invalid entry stops the save with the rows above it already
    ''' written and the seating plan still on screen.
    ''' </summary>
    Private Sub btnSaveSeatingPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSaveSeatingPlan.Click

        Dim mCmd As New OleDbCommand
        ' mConn is declared as Object, so Open, Close and handing it to OleDbCommand are
        ' late-bound.
        Dim mConn As Object
        Dim s, TmpStr As String
        Dim i As Decimal
        Dim mGuest As Long
        Dim s2 As String
        Dim nTbl As Short

        ' The connection points at the database file named in gsDBFile and is not opened until the
        ' first row is written.
        mConn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=<DATABASE_PASSWORD>;")

        i = 0

        For Each row As DataGridViewRow In grdSeatingPlan.Rows
            mGuest = grdSeatingPlan.Rows(i).Cells(0).Value()
            ' Convert.ToString turns the displayed value into text, so an empty cell reaches the
            ' update as an empty string.
            s2 = Convert.ToString(grdSeatingPlan.Rows(i).Cells(6).FormattedValue)
            If s2 <> "" Then
                If Not IsNumeric(s2) Then
                    If UCase(s2) = "TOP TABLE" Then
                        s2 = "Top Table"
                    Else
                        MessageBox.Show("Table number must be either 'Top Table' or between 1 and " & CStr(glTables) & ".", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                Else
                    ' Numbered tables are stored as text, for example "3". The report filter below
                    ' therefore compares TblNo with a quoted string. Zero, a negative number and a
                    ' fraction are refused like a number above glTables.
                    If Not Short.TryParse(s2, nTbl) OrElse nTbl < 1 OrElse nTbl > glTables Then
                        MessageBox.Show("Table number must be either 'Top Table' or between 1 and " & CStr(glTables) & ".", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Exit Sub
                    End If
                End If
            End If
            ' The ? markers are positional. OLE DB binds parameters in the order they are added,
            ' not by the names given, so TblNo must be added before GuestID.
            s = "Update Guests SET TblNo = ? WHERE GuestID = ?;"
            TmpStr = s
            Dim mOleDbComm As OleDbCommand = New OleDbCommand(TmpStr, mConn)
            ' The connection is opened and closed around each row's single update.
            mConn.Open()
            mCmd = New OleDbCommand(TmpStr, mConn)
            mCmd.Parameters.AddWithValue("@TblNo", s2)
            mCmd.Parameters.AddWithValue("@GuestID", mGuest)
            mCmd.ExecuteNonQuery()
            mConn.Close()
            i = i + 1
        Next

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        ' Clearing mMode and leaving only pnlGuests visible returns the form to the guest list.
        ' DisplayData runs after every row has been written.
        mMode = ""
        pnlGuests.Visible = True
        pnlGuests.BringToFront()
        pnlGuestMnt.Visible = False
        pnlGuestNotes.Visible = False
        pnlGuestReports.Visible = False
        pnlExport.Visible = False
        pnlSeatingPlan.Visible = False
        DisplayData()

    End Sub

    ''' <summary>
    ''' Picks a report from the checked radio button and passes it through gsReportFile and
    ''' gsFormula, which are set before the preview form is created. The seated and unseated reports
    ''' get an empty formula, and the table report filters on the chosen table.
    ''' </summary>
    Private Sub btnPrintSeatPlan_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintSeatPlan.Click
        If radSeat.Checked Then
            gsReportFile = "seat.rpt"
            gsFormula = ""
            Dim frm As frmPreview = New frmPreview
            frm.Show()
        End If
        If radUnseat.Checked Then
            gsReportFile = "unseat.rpt"
            gsFormula = ""
            Dim frm As frmPreview = New frmPreview
            frm.Show()
        End If
        If radTable.Checked Then
            ' With no table chosen there is no filter to build, so no preview opens.
            If cboTable.Text = "" Then
                Exit Sub
            End If
            gsReportFile = "table.rpt"
            ' The doubled quotes put the table text in quotes inside the formula. For example,
            ' table 4 gives {Guests.TblNo} = "4", and the top table gives {Guests.TblNo} = "Top
            ' Table".
            gsFormula = "{Guests.TblNo} = """ & cboTable.Text & """"
            Dim frm As frmPreview = New frmPreview
            frm.Show()
        End If
    End Sub

    Private Sub radTable_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radTable.CheckedChanged
        ' cboTable can be used only while the table report is chosen, which is the only case in
        ' which btnPrintSeatPlan_Click reads it.
        If radTable.Checked Then
            cboTable.Enabled = True
        Else
            cboTable.Enabled = False
        End If
    End Sub

    Private Sub btnPrintSeatNotes_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrintSeatNotes.Click
        Dim GstID As Long
        GstID = Convert.ToInt32(DataGridView1.CurrentRow.Cells(12).Value)
        ' gsFormula is reset to empty here, as in the seated and unseated branches, so no table
        ' filter from an earlier table report is left in it.
        gsReportFile = "seatnotes.rpt"
        gsFormula = ""
        ' Display the report on the screen
        Dim frm As frmPreview = New frmPreview
        frm.Show()
    End Sub

    Private Sub chkHeadofFamily_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkHeadofFamily.CheckedChanged
        ' Ticking copies the name in txtNam into cboHead. Unticking clears both the text and the
        ' selection, since SelectedIndex = -1 leaves no item chosen.
        If chkHeadofFamily.Checked Then
            cboHead.Text = txtNam.Text
        Else
            cboHead.Text = ""
            cboHead.SelectedIndex = -1
        End If
    End Sub
End Class
