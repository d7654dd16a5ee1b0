' Saves, edits and deletes the single Flowers record in a password-protected Jet database whose
' path comes from gsDBFile, and opens the supplier and cost forms. Save clears the whole Flowers
' table and inserts the values on screen in one transaction. Delete clears the table with no
' transaction. Both then pass the four tracked dates to UpdateCountDownCalendar and reload the
' screen through DisplayData. btnUpdate unlocks the panel for editing, and Cancel leaves edit mode
' by reloading. The supplier and cost buttons store this form in shared globals before showing the
' other form, so that form can return here.
Option Strict Off
Option Explicit On
Partial Public Class frmFlowers
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Collects the screen into one row. Order matters: dates first, then blank counts, then the
    ''' supplier check, then delete plus insert. After the save it updates the calendar and reloads.
    ''' </summary>
    Private Sub btnSave_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSave.Click
        Dim cmdInsert As New OleDb.OleDbCommand
        Dim conx = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        Dim sData As String

        Dim sConDat As String

        ' An unchecked box stores an empty string, and the same empty value is passed to
        ' UpdateCountDownCalendar below. The picker value is converted to short date text in the
        ' current culture and cut to its first ten characters.
        If chkConDat.Checked = True Then
            sConDat = datConDat.Value.ToShortDateString()
            sConDat = Strings.Left(sConDat, 10)
        Else
            sConDat = ""
        End If

        Dim sProvBkDat As String
        If chkProvBkDat.Checked = True Then
            sProvBkDat = datProvBkDat.Value.ToShortDateString()
            sProvBkDat = Strings.Left(sProvBkDat, 10)
        Else
            sProvBkDat = ""
        End If

        Dim sBkCon As String
        If chkBkCon.Checked = True Then
            sBkCon = datBkCon.Value.ToShortDateString()
            sBkCon = Strings.Left(sBkCon, 10)
        Else
            sBkCon = ""
        End If

        Dim sDelDat As String
        If chkDelDat.Checked = True Then
            sDelDat = datDelDat.Value.ToShortDateString()
            sDelDat = Strings.Left(sDelDat, 10)
        Else
            sDelDat = ""
        End If

        ' Blank count boxes are written back as "0", both on screen and in what is stored. This
        ' runs before the supplier check, so the boxes still show "0" if the save stops there.
        If txtBBouNum.Text = "" Then
            txtBBouNum.Text = "0"
        End If
        If txtBMBouNum.Text = "" Then
            txtBMBouNum.Text = "0"
        End If
        If txtFGPosNum.Text = "" Then
            txtFGPosNum.Text = "0"
        End If
        If txtButNum.Text = "" Then
            txtButNum.Text = "0"
        End If
        If txtRegNum.Text = "" Then
            txtRegNum.Text = "0"
        End If
        If txtRecNum.Text = "" Then
            txtRecNum.Text = "0"
        End If
        If txtTableNum.Text = "" Then
            txtTableNum.Text = "0"
        End If
        If txtCakeNum.Text = "" Then
            txtCakeNum.Text = "0"
        End If
        If txtAltarNum.Text = "" Then
            txtAltarNum.Text = "0"
        End If
        If txtPewNum.Text = "" Then
            txtPewNum.Text = "0"
        End If

        ' This check runs before the connection is opened, so leaving here does not touch the
        ' database.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        'Delete existing entry
        sData = "DELETE * FROM Flowers"
        Dim cmdDelete As New OleDb.OleDbCommand(sData, conx)
        ' Flowers is treated as a single-row table: every row is deleted and the current screen is
        ' inserted fresh, so there is no key or WHERE clause.
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        conx.Open()
        Dim oTrans As OleDb.OleDbTransaction = conx.BeginTransaction()
        Try
            ' sData still holds the DELETE statement at this point. The command is given oTrans
            ' because OleDb rejects commands run on a connection that has an open transaction
            ' unless they carry that transaction.
            cmdInsert = New OleDb.OleDbCommand(sData, conx, oTrans)
            cmdInsert.ExecuteNonQuery()

            sData = "INSERT INTO Flowers (SupID, BBouNum, BBouDes, BMBouNum, BMBouDes, FGPosNum, FGPosDes, ButNum, ButDes, RegNum, RegDes, RecNum, RecDes, TableNum, TableDes, CakeNum, CakeDes, AltarNum, AltarDes, PewNum, PewDes, ConDat, ProvBkDat, BkCon, DelDat, DelCol, DelWho, DelInfo, FlowerNotes) "
            sData = sData & "VALUES (?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?,?)"

            cmdDelete = New OleDb.OleDbCommand(sData, conx)
            cmdInsert = New OleDb.OleDbCommand(sData, conx, oTrans)
            ' OleDb binds "?" markers by position, not by name, so this array must follow the
            ' column list exactly. There are 29 columns and 29 values; for example, sConDat is
            ' 22nd, which matches ConDat. A new column needs its value added at the same position.
            For Each oValue As Object In New Object() {cboSupplier.SelectedValue, txtBBouNum.Text, txtBBouDes.Text, txtBMBouNum.Text, txtBMBouDes.Text, txtFGPosNum.Text, txtFGPosDes.Text, txtButNum.Text, txtButDes.Text, txtRegNum.Text, txtRegDes.Text, txtRecNum.Text, txtRecDes.Text, txtTableNum.Text, txtTableDes.Text, txtCakeNum.Text, txtCakeDes.Text, txtAltarNum.Text, txtAltarDes.Text, txtPewNum.Text, txtPewDes.Text, sConDat, sProvBkDat, sBkCon, sDelDat, cboDelCol.Text, txtDelWho.Text, txtDelInfo.Text, txtNotes.Text}
                ' AddWithValue takes the parameter type from each value. The supplier entry is the
                ' bound SupID value. All the others are strings, including the zero-filled counts
                ' and any empty date.
                cmdInsert.Parameters.AddWithValue("?", oValue)
            Next
            cmdInsert.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            conx.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        'If Count Down Dates changed then update calendar...
        UpdateCountDownCalendar(sConDat, "AUTO", "Flowers.ConDat", "", 0)
        UpdateCountDownCalendar(sProvBkDat, "AUTO", "Flowers.ProvBkDat", "", 0)
        UpdateCountDownCalendar(sBkCon, "AUTO", "Flowers.BkCon", "", 0)
        UpdateCountDownCalendar(sDelDat, "AUTO", "Flowers.DelDat", "", 0)

        ' Clearing mMode and bringing the panel forward comes before DisplayData, so the refreshed
        ' controls show the row that was just saved.
        mMode = ""
        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
        DisplayData()

    End Sub


    ''' <summary>
    ''' Only the picker's visibility follows the box. btnSave reads Checked, not Visible, so the
    ''' value of a hidden picker is never stored.
    ''' </summary>
    Private Sub chkConDat_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkConDat.CheckedChanged
        If chkConDat.Checked = True Then
            datConDat.Visible = True
        Else
            datConDat.Visible = False
        End If
    End Sub

    Private Sub chkDelDat_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkDelDat.CheckedChanged
        If chkDelDat.Checked = True Then
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If
    End Sub

    Private Sub btnSuppliers_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSuppliers.Click

        ' With Option Strict Off, the Object from SelectedValue is converted implicitly when it is
        ' assigned here.
        glSupID = cboSupplier.SelectedValue

        'GoBack button return to this form
        gbReturnToMenu = False
        ' gbReturnToMenu and gFrmReturnTo are shared state that the opened form can read to bring
        ' this form back.
        gFrmReturnTo = Me
        ' The other form is shown first, then given this form's bounds, and only then is this form
        ' hidden, so it appears in the same place.
        frmSuppliers.Show()
        frmSuppliers.Top = Me.Top
        frmSuppliers.Left = Me.Left
        frmSuppliers.Width = Me.Width
        frmSuppliers.Height = Me.Height
        Me.Visible = False

    End Sub

    Private Sub btnCosts_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnCosts.Click

        ' Passes this form's mlCatID through the glCatID global for frmCosts to use.
        glCatID = mlCatID

        'GoBack button return to this form
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmCosts.Show()
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width
        frmCosts.Height = Me.Height
        Me.Visible = False

    End Sub

    Private Sub cboSupplier_DropDown(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cboSupplier.DropDown
        Dim da As OleDb.OleDbDataAdapter
        Dim sSQL As String
        Dim constr As String

        constr = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        da = New OleDb.OleDbDataAdapter(sSQL, constr)

        Dim dt As New DataTable()
        ' Fill opens and closes its own connection. The list is reloaded on every drop-down, so
        ' suppliers added on frmSuppliers show up here.
        da.Fill(dt)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = dt
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If nothing was selected before the reload, -1 is assigned instead of Nothing.
        cboSupplier.SelectedValue = If(oSupID, -1)


    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Dim ctl As Control

        ' Only direct children of pnlToDoItem are visited. Every Button among them is disabled, so
        ' the Save and Cancel settings below must come after the loop to leave those two usable.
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
                ctl.enabled = False
            End If
        Next ctl

        btnUpdate.Visible = False
        btnSave.Visible = True
        btnSave.Enabled = True
        btnCancel.Visible = True
        btnCancel.Enabled = True

        btnDelete.Visible = False
        btnDelete.Enabled = False

    End Sub

    Private Sub btnCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        ' Reloading discards unsaved edits and puts the panel back into display mode.
        DisplayData()
    End Sub


    Private Sub btnDelete_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim iResponse As Integer

        iResponse = MessageBox.Show("Are you sure you wish to delete this entry?" & Chr(13) & Chr(10) & "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question)

        ' DialogResult.No and MsgBoxResult.No share the value 7, so this comparison works. Only No
        ' stops the delete.
        If iResponse = MsgBoxResult.No Then
            Exit Sub
        End If

        Dim cmdDelete As New OleDb.OleDbCommand
        Dim conx = New OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        Dim sData As String


        'Delete existing entry
        sData = "DELETE * FROM Flowers"
        Dim cmdDeleteRec As New OleDb.OleDbCommand(sData, conx)
        conx.Open()
        Try
            ' This is a single statement, so no transaction is used. If it throws, the Finally
            ' block still closes the connection, and the calendar and display steps are skipped.
            cmdDelete = New OleDb.OleDbCommand(sData, conx)
            cmdDelete.ExecuteNonQuery()
        Finally
            conx.Close()
        End Try

        'If Count Down Dates changed then update calendar...
        UpdateCountDownCalendar("", "AUTO", "Flowers.ConDat", "", 0)
        ' Empty date strings are passed here, the same value btnSave sends for an unchecked date
        ' box.
        UpdateCountDownCalendar("", "AUTO", "Flowers.ProvBkDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Flowers.BkCon", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Flowers.DelDat", "", 0)

        DisplayData()
    End Sub


End Class
