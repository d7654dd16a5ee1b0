' Handles the stationery form's edit actions against the Jet database named by gsDBFile. Opening
' the supplier dropdown re-queries the Suppliers table each time and rebinds the combo box. Update
' puts the pnlToDoItem panel into edit mode and swaps the action buttons. Cancel and a confirmed
' delete both finish by calling DisplayData. The delete also refreshes four countdown calendar
' entries before that call.
Partial Public Class frmStationery
    Inherits System.Windows.Forms.Form

    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        'load the data into the dropdown
        Dim OleDbDataAdapter As System.Data.OleDb.OleDbDataAdapter
        Dim sSQL, sConnectionstring As String
        Dim dtRecordSet As New DataTable

        'create the connection string
        sConnectionstring = "Provider=Microsoft.Jet.OLEDB.4.0" & _
                            ";Data Source=" & gsDBFile & _
                            ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        ' Sorting by SupNam gives the list in name order, while SupID is kept for ValueMember.
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"

        OleDbDataAdapter = New System.Data.OleDb.OleDbDataAdapter(sSQL, sConnectionstring)
        ' Fill opens and closes the adapter's own connection, so no explicit Open or Close is
        ' needed here.
        OleDbDataAdapter.Fill(dtRecordSet)

        'Assign the databinding to the combobox
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = dtRecordSet
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If nothing was selected before, oSupID is Nothing and -1 is assigned instead.
        cboSupplier.SelectedValue = If(oSupID, -1)
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        'enable the textboxes and combos
        For Each ctl As Control In pnlToDoItem.Controls
            ' Inputs in the panel are enabled while any buttons inside it are disabled; the lines
            ' after the loop then set the action buttons' state explicitly.
            If TypeOf ctl Is TextBox Then ctl.Enabled = True
            If TypeOf ctl Is ComboBox Then ctl.Enabled = True
            If TypeOf ctl Is CheckBox Then ctl.Enabled = True
            If TypeOf ctl Is DateTimePicker Then ctl.Enabled = True
            If TypeOf ctl Is Button Then ctl.Enabled = False
        Next

        btnUpdate.Visible = False
        btnSave.Visible = True : btnSave.Enabled = True
        btnCancel.Visible = True : btnCancel.Enabled = True
        btnDelete.Visible = False : btnDelete.Enabled = False
    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Cancel makes no database change; it only calls DisplayData.
        DisplayData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        'delete this record
        Dim sDeleteSQL As String
        Dim oDeleteCMD As New OleDb.OleDbCommand
        Dim sConnectionstring As String
        Dim OleDbDeleteConnect As Object
        Dim OleDbDeleteAdapter As System.Data.OleDb.OleDbCommand

        ' Answering No exits before any connection is created or opened.
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & _
                           "This cannot be undone.", "Confetti and Cake Professional", _
                           MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        'create the connection string
        sConnectionstring = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        OleDbDeleteConnect = New System.Data.OleDb.OleDbConnection(sConnectionstring)

        'create the SQL statment to delete
        sDeleteSQL = "DELETE * FROM Stationery"

        'create a command object for the SQL, specifying the database connection
        OleDbDeleteAdapter = New System.Data.OleDb.OleDbCommand(sDeleteSQL, OleDbDeleteConnect)

        ' The Finally block closes the connection even if ExecuteNonQuery throws. The exception
        ' still propagates, so the calendar updates and the redisplay are skipped in that case.
        OleDbDeleteConnect.Open()
        oDeleteCMD = New System.Data.OleDb.OleDbCommand(sDeleteSQL, OleDbDeleteConnect)
        'delete the stationery entry
        Try
            oDeleteCMD.ExecuteNonQuery()
        Finally
            OleDbDeleteConnect.Close()
        End Try

        'update any additional data
        UpdateCountDownCalendar("", "AUTO", "Stationery.ConDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Stationery.ProvBkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Stationery.BkCon", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Stationery.DelDat", "", 0)

        'update the screen
        DisplayData()
    End Sub

End Class
