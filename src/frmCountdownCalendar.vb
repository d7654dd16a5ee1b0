' Shows and edits the countdown calendar tasks stored in the CountdownCalendar table of the Jet
' database at gsDBFile, in a grid that FillGrid reloads whenever the range option, either date
' picker or the incomplete-only box changes. The grid stays read-only until btnUpdate switches to
' edit mode. btnSaver then calls sbSaveData, which deletes the shown records by CCID, inserts the
' grid's rows back as new records and reloads. Deleting a line removes its record at once, and the
' print buttons leave a report name and selection formula in gsReportFile and gsFormula before
' opening frmPreview. Closing the form ends the application after confirmation.
Imports System.Data.OleDb


Public Class frmCountdownCalendar
    Dim mdFirstDate As Date
    Dim mdLastDate As Date

    Dim miMonths As Integer

    ''' <summary>
    ''' Runs each time the form gets focus, so the heading follows the current global name, bride,
    ''' groom and wedding date; it also sets gsReportType to "Client".
    ''' </summary>
    Private Sub frmCountdownCalendar_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Client"
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom


        ' With no wedding date only lblWeddingDate is cleared; otherwise the date and glDaysLeft
        ' are appended as a third line of lblBrideGroom, e.g. "on <date> (120 days to go)".
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
    End Sub

    Private Sub frmCountdownCalendar_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' Answering No cancels the close and keeps the form; Yes falls through to End, which stops
        ' the whole application rather than just this form.
        If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If
        End
    End Sub

    Private Sub frmCountdownCalendar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.BackColor = Color.FromArgb(255, 240, 245)

        ' Only the form's direct controls are recoloured; controls nested inside panels are not
        ' visited.
        For Each ctlControl As Control In Me.Controls
            If TypeOf ctlControl Is Label Then ctlControl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf ctlControl Is Panel Then ctlControl.BackColor = Color.FromArgb(255, 240, 245)
            If TypeOf ctlControl Is Button Then ctlControl.BackColor = Color.FromArgb(194, 194, 194)
        Next ctlControl
        ' Checking this option raises optAllTim_CheckedChanged, which disables the date pickers
        ' and loads the grid.
        optAllTim.Checked = True 'fills the grid
    End Sub

    ''' <summary>
    ''' Builds one of four SELECTs from the range option and the incomplete-only box, fills a new
    ''' DataTable, binds it and formats columns by position. The positions assume the table's column
    ''' order: 0 CCID, 1 date, 2 auto/user, 3 source, 4 task, 5 include, 7 completion flag, 8 notes.
    ''' Every reload leaves the grid read-only, so edit mode has to be re-entered through btnUpdate.
    ''' </summary>
    Public Sub FillGrid()

        Dim strConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim dtCD As DataTable
        Dim sqlCD As String
        Dim strIncomp As String

        If chkIncomplete.Checked Then
            strIncomp = "Y"
        Else
            strIncomp = "N"
        End If


        If optSelMon.Checked = True Then
            'When user selects a date range in the two date fields
            Dim strFrom As String
            Dim strTo As String

            ' The picker value is cut to its date part from the culture's default text; e.g.
            ' "5/3/2024 0:00:00" gives "5/3/2024 0", whose ninth character is a space, so it is
            ' trimmed to "5/3/2024".
            Dim olddat As DateTime = datFromDat.Value
            strFrom = Strings.Left(olddat.ToString, 10)
            If Mid(strFrom, 9, 1) = " " Then strFrom = Strings.Left(strFrom, 8) 'Incase it is wrong


            olddat = datToDat.Value
            strTo = Strings.Left(olddat.ToString, 10)
            If Mid(strTo, 9, 1) = " " Then strTo = Strings.Left(strTo, 8) 'Incase it is wrong

            ' Only rows with CCInclude = 'Y' are ever shown; the incomplete-only variant also
            ' drops rows whose CCComFlg is 'Y'.
            If strIncomp = "Y" Then
                sqlCD = "SELECT * FROM(CountdownCalendar) WHERE (((CountdownCalendar.[CCDate]) Between format ('" & strFrom & "', 'dd/mm/yyyy') AND format ('" & strTo & "', 'dd/mm/yyyy')) AND ((CountdownCalendar.CCInclude)='Y')) " & _
                    " AND CCComFlg <> 'Y' ORDER BY CountdownCalendar.CCDate;"
            Else
                sqlCD = "SELECT * FROM(CountdownCalendar) WHERE (((CountdownCalendar.[CCDate]) Between format ('" & strFrom & "', 'dd/mm/yyyy') AND format ('" & strTo & "', 'dd/mm/yyyy')) AND ((CountdownCalendar.CCInclude)='Y')) ORDER BY CountdownCalendar.CCDate;"
            End If

        Else 'optall.checked
            ' The all-time queries keep the CCInclude and CCComFlg filters and replace the range
            ' with a lower bound on CCDate.
            If strIncomp = "Y" Then
                sqlCD = "SELECT * FROM(CountdownCalendar) WHERE CCDate > 30/12/1899 AND (CountdownCalendar.CCInclude)='Y' AND CCComFlg <> 'Y' ORDER BY CountdownCalendar.CCDate"
            Else
                sqlCD = "SELECT * FROM(CountdownCalendar) WHERE CCDate > 30/12/1899 AND (CountdownCalendar.CCInclude)='Y' ORDER BY CountdownCalendar.CCDate"
            End If
        End If

        ' The adapter is given only a connection string, so Fill opens and closes its own
        ' connection.
        Dim dad As New OleDbDataAdapter(sqlCD, strConn)

        dtCD = New DataTable
        dad.Fill(dtCD)


        DataGridView1.DataSource = dtCD

        DataGridView1.Font = New Font("Arial", 10)
        DataGridView1.Columns(0).Visible = False 'CCID
        DataGridView1.Columns(2).Visible = False 'CCAutoUser
        DataGridView1.Columns(3).Visible = False 'CCAutoSource
        DataGridView1.Columns(5).Visible = False 'Include
        DataGridView1.Columns(6).Visible = False


        DataGridView1.Columns(0).HeaderText = "id"
        DataGridView1.Columns(1).HeaderText = "Date"
        DataGridView1.Columns(2).HeaderText = "auto/user"
        DataGridView1.Columns(3).HeaderText = "source"
        DataGridView1.Columns(4).HeaderText = "Task"
        DataGridView1.Columns(7).HeaderText = "C"
        DataGridView1.Columns(8).HeaderText = "Notes"

        DataGridView1.Columns(1).Width = 100
        DataGridView1.Columns(4).Width = 400
        DataGridView1.Columns(7).Width = 40
        DataGridView1.Columns(8).Width = 350

        ' The completion column stays read-only even in edit mode; DataGridView1_CellDoubleClick
        ' is how its Y/N value is changed.
        DataGridView1.Columns(7).ReadOnly = True
        DataGridView1.Columns(8).DefaultCellStyle.WrapMode = DataGridViewTriState.True

        DataGridView1.ReadOnly = True

    End Sub

    ''' <summary>
    ''' Hands over to the main menu at this form's position and size, so the window appears not to
    ''' move, then disposes this form.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        pnlCountdownCalendar.Visible = True
        pnlCountdownCalendar.BringToFront()
        pnlReports.Visible = False
    End Sub

    ''' <summary>
    ''' Both panels start visible with the calendar panel in front, which makes picBoxHELP_Click
    ''' choose the calendar topic.
    ''' </summary>
    Private Sub frmCountdownCalendar_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        pnlCountdownCalendar.Visible = True
        pnlCountdownCalendar.BringToFront()
        pnlReports.Visible = True
    End Sub

    ''' <summary>
    ''' Same hand-over as btnMainMenu2_Click; this button is disabled while the grid is being
    ''' edited.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Writes the grid back in two passes: the first deletes the record behind each complete row by
    ''' CCID, the second inserts every complete row as a new record, then the grid is reloaded so
    ''' new CCIDs appear. A row is complete only when both its task and date cells are non-empty;
    ''' other rows are skipped in both passes, so their records stay as they were. Records filtered
    ''' out of the grid are never touched, since only CCIDs present in the grid are deleted.
    ''' </summary>
    Sub sbSaveData()
        Dim strSQL As String
        Dim cmd As New OleDbCommand
        Dim accConnection2 As Object = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Row index kept alongside For Each so each row is read through DataGridView1.Rows(i); it
        ' is reset to 0 before the second pass.
        Dim i As Decimal = 0

        For Each dr As DataGridViewRow In DataGridView1.Rows
            Dim strAutoYN As Object = Convert.ToString(DataGridView1.Rows(i).Cells(2).Value)
            Dim strSiteID As String = Convert.ToString(DataGridView1.Rows(i).Cells(1).Value)
            Dim varItems As Object = Convert.ToString(DataGridView1.Rows(i).Cells(4).Value)
            Dim lCCID As Long

            ' Blank cells become "" through Convert.ToString, so such rows are skipped; date text
            ' that cannot be parsed makes Convert.ToDateTime throw and stops the save.
            If (varItems <> "") And (strSiteID <> "") Then
                Dim varDate As Date = Convert.ToDateTime(strSiteID)

                ' Rows added in the grid have no numeric CCID and get 0, so nothing is deleted for
                ' them and they are only inserted in the second pass.
                If IsNumeric(DataGridView1.Rows(i).Cells(0).Value) Then
                    lCCID = DataGridView1.Rows(i).Cells(0).Value

                Else
                    lCCID = 0
                End If

                If lCCID <> 0 Then 'don't bother if it is blank
                    strSQL = "DELETE * FROM(CountdownCalendar) WHERE CCID = " & lCCID
                    Dim cmd2 As OleDbCommand
                    cmd2 = New OleDbCommand(strSQL, accConnection2)
                    ' The connection is opened and closed around each single delete.
                    accConnection2.Open()
                    cmd = New OleDbCommand(strSQL, accConnection2)
                    cmd.ExecuteNonQuery() ' executes against DB

                    'Close connection to the DB
                    accConnection2.Close()
                End If

            End If

            i += 1


        Next

        i = 0

        'Now save any new entries
        Dim cmdSav As New OleDbCommand
        Dim accConnection As Object = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' Sorting by CCID fixes the order in which rows are re-inserted; the loop then walks the
        ' rows in that sorted order.
        DataGridView1.Sort(DataGridView1.Columns(0), System.ComponentModel.ListSortDirection.Ascending)

        For Each dr As DataGridViewRow In DataGridView1.Rows



            Dim strAutoYN As Object = Convert.ToString(DataGridView1.Rows(i).Cells(2).Value)
            Dim strAutoSource As String = Convert.ToString(DataGridView1.Rows(i).Cells(3).Value)
            Dim strSiteID As String = Convert.ToString(DataGridView1.Rows(i).Cells(1).Value)
            Dim varItems As Object = Convert.ToString(DataGridView1.Rows(i).Cells(4).Value)


            Dim strCCComFlg As String

            ' A null completion flag is saved as "N" and null notes as "".
            If Convert.IsDBNull(DataGridView1.Rows(i).Cells(7).Value) Then
                strCCComFlg = "N"
            Else
                strCCComFlg = CType(DataGridView1.Rows(i).Cells(7).Value, String)
            End If

            Dim varCCNotes As String
            If Convert.IsDBNull(DataGridView1.Rows(i).Cells(8).Value) Then
                varCCNotes = ""
            Else
                varCCNotes = CType(DataGridView1.Rows(i).Cells(8).Value, String)
            End If

            ' A VB string compared with = to Nothing is equal when it is Nothing or "", so this
            ' turns notes that held Nothing into "".
            If varCCNotes = Nothing Then varCCNotes = ""

            If (varItems <> "") And (strSiteID <> "") Then
                Dim varDate As Date = Convert.ToDateTime(strSiteID)


                ' CCID is left out of the insert, and CCInclude is always written as 'Y', which
                ' keeps the row visible to FillGrid.
                strSQL = "INSERT INTO CountdownCalendar (CCDate, CCAutoUser, CCText, CCInclude, CCComFlg, CCNotes, CCAutoSource) " & _
                        "VALUES (?, ?, ?, 'Y', ?, ?, ?)"

                Dim cmd2 As OleDbCommand = New OleDbCommand(strSQL, accConnection)
                accConnection.Open()

                cmdSav = New OleDbCommand(strSQL, accConnection)
                ' OleDb binds parameters by position, not by name, so these must be added in the
                ' same order as the ? marks follow the column list.
                cmdSav.Parameters.Add("@CCDate", OleDbType.Date).Value = varDate
                cmdSav.Parameters.AddWithValue("@CCAutoUser", strAutoYN.ToString)
                cmdSav.Parameters.AddWithValue("@CCText", Convert.ToString(varItems))
                ' If(strCCComFlg, "") writes an empty string when the cell held Nothing rather
                ' than DBNull.
                cmdSav.Parameters.AddWithValue("@CCComFlg", If(strCCComFlg, ""))
                cmdSav.Parameters.AddWithValue("@CCNotes", varCCNotes)
                cmdSav.Parameters.AddWithValue("@CCAutoSource", strAutoSource)
                cmdSav.ExecuteNonQuery() ' executes against DB

                'Close connection to the DB
                accConnection.Close()
            End If

            i += 1
        Next


        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' Reloading rebinds the grid to the table's new records and makes it read-only again.
        FillGrid() 'refresh the grid


    End Sub

    ''' <summary>
    ''' Opens the help topic for whichever panel is visible, checking the calendar panel first; with
    ''' neither visible no help is shown.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        If pnlCountdownCalendar.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\cal.htm")
        ElseIf pnlReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\calprint.htm")
        End If

    End Sub


    Private Sub btnPrintMonth_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintMonth.Click

        ' Printing needs at least one row in the grid, though the report selects its records
        ' through gsFormula rather than from the grid.
        If DataGridView1.RowCount = 0 Then
            MessageBox.Show("There is no data to print.", "Confetti and Cake Wedding Planner", MessageBoxButtons.OK)
            Exit Sub
        End If

        ' For a range, the pickers' display text goes into the formula; otherwise a fixed lower
        ' date bound is used.
        If optSelMon.Checked = True Then
            gsFormula = "{CountdownCalendar.CCDate} >= cdate(""" & datFromDat.Text & """) and {CountdownCalendar.CCDate} <= cdate(""" & datToDat.Text & """)"
        Else
            gsFormula = "{CountdownCalendar.CCDate} > cdate(""01/01/2000"")"
        End If

        If chkIncomplete.Checked Then
            gsFormula = gsFormula & " AND {CountdownCalendar.CCComFlg} = 'N'"
        End If


        ' The report name and formula are left in shared variables before frmPreview is shown.
        gsReportFile = "calmonth.rpt"
        Dim frmPrev As New frmPreview
        frmPrev.Show()
    End Sub

    ''' <summary>
    ''' Prints the all-months report with a fixed lower date bound, ignoring the grid's range and
    ''' incomplete-only settings.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        gsReportFile = "calallmonth.rpt"
        gsFormula = "{CountdownCalendar.CCDate} >= cdate(""01/01/2000"")"

        Dim frmPrev As New frmPreview
        frmPrev.Show()

    End Sub

    ''' <summary>
    ''' Enters edit mode: the grid becomes editable except the completion column, Update is swapped
    ''' for Save, delete is offered, and main menu and month printing are blocked until
    ''' btnSaver_Click restores them. Nothing happens when the grid is empty.
    ''' </summary>
    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        If DataGridView1.RowCount = 0 Then
            Exit Sub
        End If

        btnSaver.Enabled = True
        btnSaver.Visible = True
        btnUpdate.Visible = False
        btnUpdate.Enabled = False
        DataGridView1.ReadOnly = False
        DataGridView1.Columns(7).ReadOnly = True
        btnMainMenu.Enabled = False
        btnPrintMonth.Enabled = False
        btnDeleteLine.Enabled = True
        btnDeleteLine.Visible = True
        btnPrintMonth.Visible = False
    End Sub

    ''' <summary>
    ''' Saves first, then puts the buttons back to browse mode; FillGrid inside sbSaveData has
    ''' already made the grid read-only.
    ''' </summary>
    Private Sub btnSaver_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaver.Click
        sbSaveData()
        btnSaver.Enabled = False
        btnSaver.Visible = False
        btnUpdate.Visible = True
        btnUpdate.Enabled = True
        DataGridView1.ReadOnly = True
        btnMainMenu.Enabled = True
        btnPrintMonth.Enabled = True
        btnDeleteLine.Enabled = False
        btnDeleteLine.Visible = False
        btnPrintMonth.Visible = True
    End Sub

    Private Sub btnDeleteLine_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteLine.Click

        ' A grid with one row or none is treated as having no entries to delete.
        If DataGridView1.RowCount <= 1 Then
            MessageBox.Show("There are no entries.  Please add an entry first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Lines whose auto/user cell reads "AUTO" are refused, so only user lines can be removed.
        Dim strAutoYN As Object = Convert.ToString(DataGridView1.CurrentRow.Cells(2).Value)
        If strAutoYN.ToString = "AUTO" Then
            MessageBox.Show("Automatic entries cannot be deleted.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If MessageBox.Show("Are you sure you wish to delete the current line?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        'Save rewrites only the lines left in the grid, so a saved line goes from the table here
        Dim accConnection As Object = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim cmdDel As New OleDbCommand("DELETE * FROM CountdownCalendar WHERE CCID = ?", accConnection)
        ' The CCID comes from the current row's hidden first cell and is passed as a parameter.
        cmdDel.Parameters.AddWithValue("?", DataGridView1.CurrentRow.Cells(0).Value)
        accConnection.Open()
        cmdDel.ExecuteNonQuery()
        accConnection.Close()
        CType(DataGridView1.CurrentRow.DataBoundItem, DataRowView).Delete() 'the bound row itself: Mono's Rows.Remove leaves it in the table
    End Sub

    ''' <summary>
    ''' Enables the date pickers only for a chosen range and reloads the grid; switching between the
    ''' two options raises both handlers, so the grid is filled twice.
    ''' </summary>
    Private Sub optSelMon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optSelMon.CheckedChanged
        If optSelMon.Checked = True Then
            datFromDat.Enabled = True
            datToDat.Enabled = True
        Else
            datFromDat.Enabled = False
            datToDat.Enabled = False
        End If

        FillGrid()

    End Sub

    ''' <summary>
    ''' Mirror of optSelMon_CheckedChanged for the all-time option.
    ''' </summary>
    Private Sub optAllTim_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAllTim.CheckedChanged
        If optAllTim.Checked = True Then
            datFromDat.Enabled = False
            datToDat.Enabled = False
        Else
            datFromDat.Enabled = True
            datToDat.Enabled = True
        End If

        FillGrid()
    End Sub

    ''' <summary>
    ''' Each change of either date reloads the grid at once.
    ''' </summary>
    Private Sub datFromDat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datFromDat.ValueChanged
        FillGrid()
    End Sub


    Private Sub datToDat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datToDat.ValueChanged
        FillGrid()
    End Sub

    ''' <summary>
    ''' In edit mode a double-click on column 7 toggles the completion flag between "Y" and "N"; an
    ''' empty flag becomes "N", and any other value is left alone.
    ''' </summary>
    Private Sub DataGridView1_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellDoubleClick
        Dim colIndex As Integer

        If DataGridView1.ReadOnly = True Then Exit Sub

        colIndex = e.ColumnIndex
        If colIndex = 7 Then
            If Convert.IsDBNull(DataGridView1.CurrentRow.Cells(7).Value) Then
                DataGridView1.CurrentRow.Cells(7).Value = "N"
            Else
                If DataGridView1.CurrentRow.Cells(7).Value = "Y" Then
                    DataGridView1.CurrentRow.Cells(7).Value = "N"
                ElseIf DataGridView1.CurrentRow.Cells(7).Value = "N" Then
                    DataGridView1.CurrentRow.Cells(7).Value = "Y"
                End If

            End If
        End If

    End Sub

    ''' <summary>
    ''' Toggling incomplete-only reloads the grid with or without completed tasks.
    ''' </summary>
    Private Sub chkIncomplete_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkIncomplete.CheckedChanged
        FillGrid()
    End Sub
End Class
