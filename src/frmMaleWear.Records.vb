' Lets the user edit, save and delete the male-wear record, and opens the Suppliers and Costs
' screens. Save checks that a supplier is chosen and turns each optional date into a string, blank
' when its checkbox is clear. It then empties the MaleWear table and inserts one row from the form
' in a single transaction. Each date is then passed to UpdateCountDownCalendar and the form is
' refreshed with DisplayData. Update unlocks the inputs on pnlToDoItem for editing, Cancel only
' refreshes, and Delete empties the table and blanks the same calendar keys. The Suppliers and
' Costs buttons pass state through shared globals and hide this form.
Imports System.Data.OleDb
Partial Public Class frmMaleWear
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        ' SupID is the first value inserted, so the handler stops here, before the database is
        ' touched, when no supplier is selected.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim sSQL As String
        ' Connection is declared As Object, so Open, BeginTransaction and Close are late-bound and
        ' resolved at run time, which needs Option Strict Off.
        Dim Connection As Object = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
            TalleTroDecs.gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim Command As New System.Data.OleDb.OleDbCommand
        Dim sConDate As String
        Dim sDelDate As String
        Dim sRetDate As String
        Dim sPurDate As String
        Dim sFitDate As String

        ' ToShortDateString gives the date alone in the current culture's short date format, and Left keeps
        ' the first 10 characters. A pattern like dd/MM/yyyy fills exactly 10; a shorter date
        ' format is kept whole.
        If chkPurDat.Checked Then
            sPurDate = datPurDat.Value.ToShortDateString()
            sPurDate = Microsoft.VisualBasic.Left(sPurDate, 10)
        Else
            sPurDate = ""
        End If
        If chkFitDat.Checked Then
            sFitDate = datFitDat.Value.ToShortDateString()
            sFitDate = Microsoft.VisualBasic.Left(sFitDate, 10)
        Else
            sFitDate = ""
        End If
        If chkHireBkCon.Checked Then
            sConDate = datHireBkCon.Value.ToShortDateString()
            sConDate = Microsoft.VisualBasic.Left(sConDate, 10)
        Else
            sConDate = ""
        End If
        If chkDelDat.Checked Then
            sDelDate = datDelDat.Value.ToShortDateString()
            sDelDate = Microsoft.VisualBasic.Left(sDelDate, 10)
        Else
            sDelDate = ""
        End If
        If chkRetDat.Checked Then
            sRetDate = datRetDat.Value.ToShortDateString()
            sRetDate = Microsoft.VisualBasic.Left(sRetDate, 10)
        Else
            sRetDate = ""
        End If

        ' Blank counts are written back into the textboxes, so the form shows 0 afterwards and the
        ' count columns get "0" rather than an empty string.
        If txtBMNum.Text = "" Then txtBMNum.Text = "0"
        If txtFotBNum.Text = "" Then txtFotBNum.Text = "0"
        If txtFotGNum.Text = "" Then txtFotGNum.Text = "0"
        If txtUsherNum.Text = "" Then txtUsherNum.Text = "0"
        If txtOtherNum.Text = "" Then txtOtherNum.Text = "0"

        'Keeps things simple - delete all entries for this category then add in again
        'as required. That's how it deals with deleted entries automatically!

        sSQL = "DELETE * FROM MaleWear"
        Command = New OleDbCommand(sSQL, Connection)

        ' The delete and the insert share one connection and one transaction.
        ' If the insert throws, the delete is rolled back.
        Connection.Open()
        Dim Transaction As OleDbTransaction = Nothing
        Try
        Transaction = Connection.BeginTransaction()

        Command = New System.Data.OleDb.OleDbCommand(sSQL, Connection)
        Command.Transaction = Transaction
        ' Every row is removed, so after a successful commit the table holds only the row inserted
        ' below.
        Command.ExecuteNonQuery()

        'Save detail data
        sSQL = "INSERT INTO MaleWear (SupID,GroomHB, GroomDes, BMHB, BMNum, BMDes, FotBHB, " & _
              "FotBNum, FotBDes, FotGHB, FotGNum, FotGDes, UsherHB, UsherNum, UsherDes, OtherHB, OtherNum, " & _
              "OtherDes, PurDat, HireBkCon, DelDat, RetDat, DelCol, DelWho, RetWho, DelInfo, " & _
              "MaleWearNotes, FitDat) "
        sSQL = sSQL & "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"
        Command = New OleDbCommand(sSQL, Connection)

        Command = New System.Data.OleDb.OleDbCommand(sSQL, Connection)
        Command.Transaction = Transaction
        ' OLE DB binds parameters by position and ignores the "?" names, so these 28 calls must
        ' follow the column list exactly; FitDat is added last because it is the last column, not
        ' in the order the date variables were built.
        Command.Parameters.AddWithValue("?", cboSupplier.SelectedValue)
        Command.Parameters.AddWithValue("?", cboGroomHB.Text)
        Command.Parameters.AddWithValue("?", txtGroomDes.Text)
        Command.Parameters.AddWithValue("?", cboBMHB.Text)
        ' Counts are passed as text, for example "0" or "3", and left to the provider to convert
        ' for the column.
        Command.Parameters.AddWithValue("?", txtBMNum.Text)
        Command.Parameters.AddWithValue("?", txtBMDes.Text)
        Command.Parameters.AddWithValue("?", cboFotBHB.Text)
        Command.Parameters.AddWithValue("?", txtFotBNum.Text)
        Command.Parameters.AddWithValue("?", txtFotBDes.Text)
        Command.Parameters.AddWithValue("?", cboFotGHB.Text)
        Command.Parameters.AddWithValue("?", txtFotGNum.Text)
        Command.Parameters.AddWithValue("?", txtFotGDes.Text)
        Command.Parameters.AddWithValue("?", cboUsherHB.Text)
        Command.Parameters.AddWithValue("?", txtUsherNum.Text)
        Command.Parameters.AddWithValue("?", txtUsherDes.Text)
        Command.Parameters.AddWithValue("?", cboOtherHB.Text)
        Command.Parameters.AddWithValue("?", txtOtherNum.Text)
        Command.Parameters.AddWithValue("?", txtOtherDes.Text)
        ' Date values go in as the short date strings built above; an unchecked date goes in as an
        ' empty string, not DBNull.
        Command.Parameters.AddWithValue("?", sPurDate)
        Command.Parameters.AddWithValue("?", sConDate)
        Command.Parameters.AddWithValue("?", sDelDate)
        Command.Parameters.AddWithValue("?", sRetDate)
        Command.Parameters.AddWithValue("?", cboDelCol.Text)
        Command.Parameters.AddWithValue("?", txtDelWho.Text)
        Command.Parameters.AddWithValue("?", txtRetWho.Text)
        Command.Parameters.AddWithValue("?", txtDelInfo.Text)
        Command.Parameters.AddWithValue("?", txtNotes.Text)
        Command.Parameters.AddWithValue("?", sFitDate)
        Command.ExecuteNonQuery()
        Transaction.Commit()
        Catch
            ' Rollback runs only if BeginTransaction succeeded. The bare Throw rethrows the
            ' original exception, so the success message and calendar updates below are skipped
            ' when the save fails.
            If Transaction IsNot Nothing Then Transaction.Rollback()
            Throw
        Finally
            Connection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' These calls come only after the commit. Each of the five date keys gets the saved
        ' string, or an empty string when its checkbox was clear, matching the blanks Delete
        ' sends.
        Call UpdateCountDownCalendar(sPurDate, "AUTO", "MaleWear.PurDat", "", 0)
        Call UpdateCountDownCalendar(sFitDate, "AUTO", "MaleWear.FitDat", "", 0)
        Call UpdateCountDownCalendar(sConDate, "AUTO", "MaleWear.HireBkCon", "", 0)
        Call UpdateCountDownCalendar(sDelDate, "AUTO", "MaleWear.DelDat", "", 0)
        Call UpdateCountDownCalendar(sRetDate, "AUTO", "MaleWear.RetDat", "", 0)

        ' Clearing mMode marks that the form is no longer in an edit step.
        mMode = ""

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False

        ' Reloads the form after saving, as Cancel and Delete also do.
        DisplayData()

    End Sub

    ''' <summary>
    ''' Showing or hiding the picker is display only; Save decides by the checkbox's Checked state,
    ''' so a hidden picker's value is never stored.
    ''' </summary>
    Private Sub chkHireBkCon_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkHireBkCon.CheckedChanged
        If chkHireBkCon.Checked Then
            datHireBkCon.Visible = True
        Else
            datHireBkCon.Visible = False
        End If
    End Sub

    Private Sub chkPurDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkPurDat.CheckedChanged
        If chkPurDat.Checked Then
            datPurDat.Visible = True
        Else
            datPurDat.Visible = False
        End If
    End Sub

    Private Sub chkFitDat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFitDat.CheckedChanged
        If chkFitDat.Checked Then
            datFitDat.Visible = True
        Else
            datFitDat.Visible = False
        End If
    End Sub

    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        '***** ADD TO EVERY SECTION ********************
        '*** This code means the Suppliers screen will be set for the current supplier IF one is set.
        'If opening for the first time there will be no current supplier so it will open on the
        'initial screen with all suppliers listed - the user must then select one to work with!
        'Open Suppliers and go to current supplier
        glSupID = cboSupplier.SelectedValue
        ' The globals tell the Suppliers form which supplier to open on and which form to return
        ' to. Its size and position are copied from this form so it appears in the same place.
        ' This form is hidden rather than closed, so its state is kept.
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmSuppliers.Show()
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width
        frmSuppliers.Height = Me.Height
        Me.Visible = False
    End Sub

    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click
        '***** ADD TO EVERY SECTION ********************
        'Costs Button
        glCatID = mlCatID
        ' The current category ID is handed to the Costs form through glCatID before it opens,
        ' using the same return-to handoff as the Suppliers button.
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmCosts.Show()
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width
        frmCosts.Height = Me.Height
        Me.Visible = False
    End Sub


    ''' <summary>
    ''' The supplier list is reloaded each time the dropdown opens, so suppliers added on the
    ''' Suppliers screen appear without reopening this form.
    ''' </summary>
    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        ' Suppliers dropdown box
        Dim da As OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim sConnect As String
        Dim sSQL As String

        sConnect = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                   gsDBFile & ";" & _
                   "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"

        da = New OleDb.OleDbDataAdapter(sSQL, sConnect)
        dt = New DataTable
        da.Fill(dt)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' When nothing was selected, -1 is used in place of Nothing, so no supplier ends up
        ' selected unless one has SupID -1.
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub


    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ctl As Control

        ' Only direct children of pnlToDoItem are visited, so controls inside nested containers
        ' keep their state. Buttons in the panel are disabled so the user cannot leave mid-edit;
        ' Save and Cancel are then re-enabled below.
        For Each ctl In pnlToDoItem.Controls
            If TypeOf ctl Is TextBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is ComboBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is CheckBox Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is DateTimePicker Then
                ctl.Enabled = True
            End If
            If TypeOf ctl Is Button Then
                ctl.Enabled = False
            End If
        Next
        ' Update is hidden and Save and Cancel are shown, so the only ways out of the edit are
        ' saving or cancelling; Delete stays hidden until DisplayData runs again.
        btnUpdate.Visible = False
        btnSave.Visible = True
        btnSave.Enabled = True

        btnCancel.Visible = True
        btnCancel.Enabled = True

        btnDelete.Visible = False
        btnDelete.Enabled = False

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Nothing is written here; edits are dropped only in the sense that DisplayData is called
        ' to refresh the form.
        DisplayData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        ' Returns when the user answers No, before any connection is opened.
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & _
                           "This cannot be undone.", _
                           "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = _
                                   Windows.Forms.DialogResult.No Then Exit Sub

        Dim sSQL As String
        Dim Connection As Object = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
               gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim Command As New System.Data.OleDb.OleDbCommand

        'Keeps things simple - delete all entries for this category then add in again
        'as required. That's how it deals with deleted entries automatically!
        sSQL = "DELETE * FROM MaleWear"

        Command = New OleDbCommand(sSQL, Connection)

        Connection.Open()

        Try
            Command = New System.Data.OleDb.OleDbCommand(sSQL, Connection)
            ' This is a single statement, so no transaction is used; Finally still closes the
            ' connection if the delete throws, and the calendar calls below are then skipped.
            Command.ExecuteNonQuery()
        Finally
            Connection.Close()
        End Try

        ' An empty date is sent for each of the five MaleWear calendar keys, the same keys Save
        ' updates, so they are cleared to match the emptied table.
        Call UpdateCountDownCalendar("", "AUTO", "MaleWear.PurDat", "", 0)
        Call UpdateCountDownCalendar("", "AUTO", "MaleWear.FitDat", "", 0)
        Call UpdateCountDownCalendar("", "AUTO", "MaleWear.HireBkCon", "", 0)
        Call UpdateCountDownCalendar("", "AUTO", "MaleWear.DelDat", "", 0)
        Call UpdateCountDownCalendar("", "AUTO", "MaleWear.RetDat", "", 0)

        DisplayData()
    End Sub


End Class
