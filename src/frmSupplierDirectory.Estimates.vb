' Maintains supplier estimates and filters the supplier listing on the supplier directory form.
' The add and edit buttons and a double-click on the estimate grid fill the maintenance panel and
' set mMode to "ADD" or "EDIT". The print button then inserts or updates according to that mode,
' puts the estimate's EstID in miEstID, and opens a preview after setting gsReportFile and
' gsFormula. Delete removes the grid's current estimate and calls FillEstimateGrid, as do the
' date-range controls. The supplier category options, the category drop-down and the go button
' call DisplayData, and another print button builds a supplier report filter from the same
' choices.
Imports System.Data.OleDb

Partial Public Class frmSupplierDirectory
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Saves the maintenance panel according to mMode, then previews the report for miEstID. In ADD
    ''' mode the ID comes from AddSupplierEstimate, and in EDIT mode it comes from the grid's
    ''' current row. With any other mode nothing is saved, and the report uses whatever miEstID
    ''' already holds.
    ''' </summary>
    Private Sub btnPrintCurEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintCurEst.Click
        'This sub prepares the current estimate for reporting

        If mMode = "ADD" Then 'Add the new estimate

            'Check for completeness of data
            If cboCategory2.SelectedValue = 0 Then
                ' A SelectedValue of 0 counts as no category, so the save stops before any
                ' database call.
                MessageBox.Show("A category must be specified", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboCategory2.Focus()
                Exit Sub
            End If
            ' The supplier check works the same way: 0 stops the save and returns focus to the
            ' supplier combo.
            If cboSupNam.SelectedValue = 0 Then
                MessageBox.Show("A supplier must be specified", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                cboSupNam.Focus()
                Exit Sub
            End If

            ' AddSupplierEstimate also sets miEstID, which the report formula below needs.
            Call AddSupplierEstimate()
            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")

        ElseIf mMode = "EDIT" Then
            Call UpdateSupplierEstimate()
            ' The first grid column holds EstID, and Convert.ToInt16 throws OverflowException for
            ' IDs above 32767.
            miEstID = Convert.ToInt16(grdSupEst.CurrentRow.Cells(0).Value)
            MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")
        End If

        ' Both globals are set before the preview form is created; for example, miEstID 12 gives
        ' the formula {Estimates.EstID} = 12.
        gsReportFile = "supest.rpt"
        gsFormula = "{Estimates.EstID} = " & CStr(miEstID)
        Dim fr As New frmPreview
        fr.Show()

    End Sub

    ''' <summary>
    ''' Inserts a new estimate from the panel, then reads back the highest EstID into miEstID so the
    ''' caller can report on the new row.
    ''' </summary>
    Sub AddSupplierEstimate()

        Dim cmd As New OleDbCommand
        Dim conn
        Dim sqlstr As String

        'Save the new Supplier's Estimate
        conn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;")

        ' SupID is joined into the SQL text, and the other four values are bound to ?
        ' placeholders. OLE DB binds these by position, not by name, so the AddWithValue calls
        ' must follow the column order CatNam, EstVal, EstDat, EstNotes.
        sqlstr = "INSERT INTO Estimates (SupID, CatNam, EstVal, EstDat, EstNotes) VALUES (" & _
        cboSupNam.SelectedValue & ",?,?,?,?)"
        Dim dbCmd = New OleDbCommand(sqlstr, conn)
        conn.Open()
        Try
        cmd = New OleDbCommand(sqlstr, conn)
        cmd.Parameters.AddWithValue("@CatNam", cboCategory2.Text)
        cmd.Parameters.AddWithValue("@EstVal", txtEstVal.Text)
        ' Strings.Left turns the date into a string and keeps its first 10 characters, which drops
        ' the time part when the short-date format is 10 characters long.
        cmd.Parameters.AddWithValue("@EstDat", Strings.Left(datEstDat.Value, 10))
        cmd.Parameters.AddWithValue("@EstNotes", txtEstNotes.Text)
        Call cmd.ExecuteNonQuery()
        Finally
        conn.Close()
        End Try

        Dim clmdb As String
        Dim clmda As OleDbDataAdapter
        Dim clmdt As DataTable
        Dim clmrow As DataRow
        clmdb = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;"
        ' Sorting by EstID descending and taking row 0 gives the new row's ID as long as EstID
        ' grows with each insert.
        sqlstr = "Select * from Estimates Order By EstID DESC;"
        clmda = New OleDbDataAdapter(sqlstr, clmdb)
        clmdt = New DataTable
        clmda.Fill(clmdt)
        clmrow = clmdt.Rows(0)
        miEstID = clmrow("EstID")

    End Sub

    ''' <summary>
    ''' Rewrites SupID, EstVal, EstDat, EstNotes and CatNam of the estimate whose EstID is in the
    ''' grid's current row.
    ''' </summary>
    Sub UpdateSupplierEstimate()
        'Update this Supplier's Estimate
        Dim cmd As New OleDbCommand
        Dim conn
        Dim sqlstr As String

        conn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;")
        ' The ? placeholders appear in the order EstVal, EstDat, EstNotes, CatNam, and the
        ' parameters below are added in that same order because OLE DB binds by position.
        sqlstr = "Update Estimates SET SupID = " & cboSupNam.SelectedValue & ", EstVal = ?" & _
        ", EstDat = ?, EstNotes = ?" & _
        ", CatNam = ? WHERE EstID = " & Convert.ToInt16(grdSupEst.CurrentRow.Cells(0).Value) & ";"
        Dim dbCmd = New OleDbCommand(sqlstr, conn)
        conn.Open()
        Try
        cmd = New OleDbCommand(sqlstr, conn)
        cmd.Parameters.AddWithValue("@EstVal", txtEstVal.Text)
        cmd.Parameters.AddWithValue("@EstDat", Strings.Left(datEstDat.Value, 10))
        cmd.Parameters.AddWithValue("@EstNotes", txtEstNotes.Text)
        cmd.Parameters.AddWithValue("@CatNam", cboCategory2.Text)
        Call cmd.ExecuteNonQuery()
        Finally
        conn.Close()
        End Try

    End Sub

    ''' <summary>
    ''' Reloads the supplier list from the Suppliers table, resets the panel to blank defaults and
    ''' switches to ADD mode. It then shows the maintenance panel and hides the other panels.
    ''' </summary>
    Private Sub btnAddEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddEst.Click

        Dim clmrs As DataTable
        Dim objda As OleDbDataAdapter
        Dim [cstr] As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;"
        Dim sqlstr As String = "SELECT SupID, SupNam FROM Suppliers;"
        objda = New OleDbDataAdapter(sqlstr, [cstr])
        clmrs = New DataTable
        objda.Fill(clmrs)
        ' With SupID as the value member, SelectedValue returns the supplier ID that the insert
        ' and update SQL join into their text.
        cboSupNam.DataSource = clmrs
        cboSupNam.DisplayMember = "SupNam"
        cboSupNam.ValueMember = "SupID"
        cboCategory.SelectedValue = -1

        'Display the edit table
        'Highlight date correctly in case of change by user
        mMode = "ADD"
        ' New estimates start with a value of 0.00 and today's date.
        txtEstVal.Text = "0.00"
        datEstDat.Enabled = True
        datEstDat.Checked = True
        datEstDat.Value = Today
        txtEstNotes.Text = ""
        cboCategory2.SelectedValue = -1
        cboCategory2.Enabled = True
        cboSupNam.SelectedValue = -1
        cboSupNam.Enabled = True
        pnlEstMnt.Visible = True
        pnlEstMnt.BringToFront()
        pnlSupEst.Visible = False
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False

    End Sub

    ''' <summary>
    ''' Loads the selected estimate into the panel and switches to EDIT mode, so the print button
    ''' updates the row instead of inserting one.
    ''' </summary>
    Private Sub btnEdiEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdiEst.Click

        'Check that there is a row
        If grdSupEst.RowCount < 1 Then
            MessageBox.Show("There are no Estimates.  " & _
            "Please add an Estimate first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim objrow As DataRow
        Dim ma As OleDbDataAdapter
        Dim clmrs As DataTable
        Dim sqlstr As String
        Dim [cstr] As String
        Dim miIndex As Long

        'Check that a row is selected
        If grdSupEst.CurrentRow.Cells(0).Value <> 0 Then
            miIndex = Convert.ToInt16(grdSupEst.CurrentRow.Cells(0).Value)
        Else
            MessageBox.Show("Please select the Estimate you wish to edit.", _
            "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        miIndex = Convert.ToInt16(grdSupEst.CurrentRow.Cells(0).Value)

        'Export the Estimate data into the form
        [cstr] = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;"
        sqlstr = "Select * from Estimates WHERE EstID = " & miIndex
        ma = New OleDbDataAdapter(sqlstr, [cstr])
        clmrs = New DataTable
        ma.Fill(clmrs)
        ' If no row has that EstID, the table is empty and Rows(0) throws.
        objrow = clmrs.Rows(0)

        'Display the selected record in the edit table
        txtEstVal.Text = objrow("EstVal")
        datEstDat.Value = objrow("EstDat")
        ' The supplier is picked by matching SupID against the combo's value member, so the combo
        ' must already hold the supplier list.
        cboSupNam.SelectedValue = objrow("SupID")
        cboCategory2.Text = objrow("CatNam")
        cboCategory2.Enabled = True
        txtEstNotes.Text = objrow("EstNotes")
        mMode = "EDIT"
        pnlEstMnt.Visible = True
        pnlEstMnt.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False

    End Sub

    ''' <summary>
    ''' Does the same as the edit button, using the grid's current row, which a double-click moves
    ''' to the clicked row.
    ''' </summary>
    Private Sub grdSupEst_CellDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdSupEst.CellDoubleClick

        'Check that there is a row
        If grdSupEst.RowCount < 1 Then
            MessageBox.Show("There are no Estimates.  " & _
            "Please add an Estimate first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim objrow As DataRow
        Dim ma As OleDbDataAdapter
        Dim clmrs As DataTable
        Dim sqlstr As String
        Dim [cstr] As String
        Dim miIndex As Long

        'Check that a row is selected
        If grdSupEst.CurrentRow.Cells(0).Value <> 0 Then
            miIndex = Convert.ToInt16(grdSupEst.CurrentRow.Cells(0).Value)
        Else
            MessageBox.Show("Please select the Estimate you wish to edit.", _
            "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        miIndex = Convert.ToInt16(grdSupEst.CurrentRow.Cells(0).Value)

        'Export the Estimate data into the form
        [cstr] = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;"
        sqlstr = "Select * from Estimates WHERE EstID = " & miIndex
        ma = New OleDbDataAdapter(sqlstr, [cstr])
        clmrs = New DataTable
        ma.Fill(clmrs)
        objrow = clmrs.Rows(0)

        'Display the selected record in the edit table
        txtEstVal.Text = objrow("EstVal")
        datEstDat.Value = objrow("EstDat")
        cboSupNam.SelectedValue = objrow("SupID")
        cboCategory2.Text = objrow("CatNam")
        cboCategory2.Enabled = True
        txtEstNotes.Text = objrow("EstNotes")
        mMode = "EDIT"
        pnlEstMnt.Visible = True
        pnlEstMnt.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupplierReports.Visible = False

    End Sub

    Private Sub grdSupEst_CellFormatting(ByVal sender As Object, _
    ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
        Handles grdSupEst.CellFormatting

        ' Column 3 holds the estimate value. A non-numeric value such as DBNull first becomes
        ' "0.00", which then equals 0 and stays "0.00". Any other number gets two decimals, so
        ' 1234.5 shows as 1,234.50 when regional settings group digits.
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
    ''' Deletes the grid's current estimate after confirmation, then refills the grid.
    ''' </summary>
    Private Sub btnDelEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelEst.Click

        'Check that there is a row
        If grdSupEst.RowCount < 1 Then
            MessageBox.Show("There are no Estimates.  " & _
            "Please add an Estimate first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        Dim cmd As OleDbCommand
        Dim sqlstr As String
        Dim [cstr]
        Dim miIndex As Long

        'Check that a row is selected
        If grdSupEst.CurrentRow.Cells(0).Value <> 0 Then
            miIndex = Convert.ToInt16(grdSupEst.CurrentRow.Cells(0).Value)
        Else
            MessageBox.Show("Please select the Estimate you wish to delete.", _
            "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        miIndex = Convert.ToInt16(grdSupEst.CurrentRow.Cells(0).Value)

        ' The dialog offers only Yes and No, so any answer other than No goes on to the delete.
        If MessageBox.Show("Are you sure you wish to delete this Estimate?", "Confetti and Cake Professional", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Dim objCmd As New OleDbCommand
        ' [cstr] holds the connection object itself, opened only for this one delete.
        [cstr] = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;")
        sqlstr = "DELETE * FROM Estimates WHERE EstID = " & miIndex
        cmd = New OleDbCommand(sqlstr, [cstr])

        [cstr].Open()
        objCmd = New OleDbCommand(sqlstr, [cstr])
        objCmd.ExecuteNonQuery()
        [cstr].Close()

        ' Refilling the grid removes the deleted estimate from view.
        FillEstimateGrid()

    End Sub

    ''' <summary>
    ''' This handler and the three below run the same body. It reads only optAllInv, so the range
    ''' pickers and their label end up the same whichever control fired. Each handler then refills
    ''' the grid.
    ''' </summary>
    Private Sub optAllInv_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAllInv.CheckedChanged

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
        FillEstimateGrid()

    End Sub

    Private Sub optDatInv_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles optDatInv.CheckedChanged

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
        FillEstimateGrid()

    End Sub

    ''' <summary>
    ''' Changing either end of the range refills the grid at once.
    ''' </summary>
    Private Sub datInvFromDat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datInvFromDat.ValueChanged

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
        FillEstimateGrid()

    End Sub

    Private Sub datInvToDat_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles datInvToDat.ValueChanged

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
        FillEstimateGrid()

    End Sub

    ''' <summary>
    ''' Choosing all suppliers clears and hides the category combo, unchecks the category option and
    ''' redisplays the list.
    ''' </summary>
    Private Sub optAllSup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optAllSup.CheckedChanged

        If optAllSup.Checked Then
            optCatSup.Checked = False
            cboCategory3.SelectedValue = -1
            cboCategory3.Enabled = False
            cboCategory3.Visible = False
        End If

        Call DisplayData()

    End Sub

    Private Sub optCatSup_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles optCatSup.CheckedChanged

        ' mMode is "SEL" only while DisplayData runs from here and is cleared afterwards. This
        ' drops any earlier ADD or EDIT mode, so btnPrintCurEst_Click saves nothing until add or
        ' edit is chosen again.
        mMode = "SEL"
        If optCatSup.Checked Then
            optAllSup.Checked = False
            cboCategory3.SelectedValue = -1
            cboCategory3.Enabled = True
            cboCategory3.Visible = True
        End If

        Call DisplayData()
        mMode = ""

    End Sub

    ''' <summary>
    ''' This runs each time the list closes, even if the selection did not change.
    ''' </summary>
    Private Sub cboCategory3_DropDownClosed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory3.DropDownClosed

        Call DisplayData()

    End Sub

    ''' <summary>
    ''' Builds the report filter from the listing options. All suppliers gives {Suppliers.SupID}
    ''' &lt;&gt; 0, and category 4 gives {Suppliers.CatID} = 4. Search text adds a Like clause with
    ''' * wildcards and doubled quotes, so O'Neil becomes Like '*O''Neil*'.
    ''' </summary>
    Private Sub btnPrintTheseSup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintTheseSup.Click

        'Print Set of Suppliers shown on Supplier Directory Listing
        gsReportFile = "comsup.rpt"
        If optAllSup.Checked Then
            gsFormula = "{Suppliers.SupID} <> 0"
        Else
            ' With the category option chosen but no category text, the report is not opened.
            If cboCategory3.Text = "" Then
                MessageBox.Show("Please select a category first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
                Exit Sub
            End If
            gsFormula = "{Suppliers.CatID} = " & cboCategory3.SelectedValue
        End If
        If txtSearch.Text <> "" Then
            gsFormula = gsFormula & " AND {Suppliers.SupNam} Like '*" & Replace(txtSearch.Text, "'", "''") & "*'"
        End If
        Dim fr As New frmPreview
        fr.Show()

    End Sub

    ''' <summary>
    ''' Refreshes the supplier listing with the current options.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click

        Call DisplayData()

    End Sub

    Private Sub grdClients_CellFormatting(ByVal sender As Object, _
        ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) _
        Handles grdClients.CellFormatting

        ' This applies to every column. Any cell whose text starts with 01/01/1980 is shown blank,
        ' and other values are left unchanged. AndAlso skips the Strings.Left call for DBNull
        ' values.
        If Not IsDBNull(e.Value) AndAlso Strings.Left(e.Value, 10) = "01/01/1980" Then
            e.Value = ""
        Else
            e.Value = e.Value
        End If

    End Sub

End Class
