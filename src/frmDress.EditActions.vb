' Runs the dress form's actions that save nothing: opening the costs form in this form's place,
' refilling the supplier list, switching the panel into edit mode, cancelling an edit, and
' deleting the dress data along with its countdown entries. Cancel and Delete both finish by
' calling DisplayData to redraw the form.
Imports System.Data.OleDb

Partial Public Class frmDress
    Inherits System.Windows.Forms.Form

#Region "not insert or update data"

    Private Sub btnCosts_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCosts.Click

        ' The category id and this form go into shared globals before frmCosts is shown, so that
        ' form can read them; this form is then hidden rather than closed.
        glCatID = mlCatID
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmCosts.Show()

        ' Copying these bounds after Show places the costs form exactly over this one.
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width
        frmCosts.Height = Me.Height

        Me.Visible = False

    End Sub


    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) _
    Handles cboSupplier.DropDown

        ' The list is queried again on every drop-down, so suppliers added since the last open
        ' also appear, sorted by name.
        Dim cnString As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        Dim sSQLString As String = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        Dim cnAccessConnection As New OleDbDataAdapter(sSQLString, cnString)

        Dim MyTable As New DataTable
        cnAccessConnection.Fill(MyTable)
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        cboSupplier.DataSource = MyTable

        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' If nothing was selected before, -1 is used in place of Nothing.
        cboSupplier.SelectedValue = If(oSupID, -1)

    End Sub

    Private Sub btnUpdate_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnUpdate.Click

        ' enable all text and check boxes in the panel
        For Each ctlControl As Control In pnlToDoItem.Controls
            If TypeOf ctlControl Is TextBox Then
                ctlControl.Enabled = True
            End If
            If TypeOf ctlControl Is ComboBox Then
                ctlControl.Enabled = True
            End If
            If TypeOf ctlControl Is CheckBox Then
                ctlControl.Enabled = True
            End If
            If TypeOf ctlControl Is DateTimePicker Then
                ctlControl.Enabled = True
            End If
            If TypeOf ctlControl Is Button Then
                ctlControl.Enabled = False
            End If
        Next

        ' adjust buttons
        btnUpdate.Visible = False
        ' These lines run after the loop, so Save and Cancel end up enabled even if they sit
        ' inside the panel.
        btnSave.Visible = True : btnSave.Enabled = True
        btnCancel.Visible = True : btnCancel.Enabled = True
        btnDelete.Visible = False : btnDelete.Enabled = False

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        ' Nothing is written here; the edit is dropped by redrawing through DisplayData.
        DisplayData()

    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click

        'are you sure?
        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf & "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.No Then
            Exit Sub
        End If

        Dim myCmd As New OleDbCommand
        Dim myConnection As Object = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

        ' This statement removes every row of the Dress table.
        Dim sSQL As String = "DELETE * FROM Dress"
        Dim MyCommand As New OleDbCommand(sSQL, myConnection)
        ' Open runs before Try, so a failed open throws without reaching Close; once the
        ' connection is open, Finally closes it even if the delete fails.
        myConnection.Open()
        Try
            myCmd = New OleDbCommand(sSQL, myConnection)
            myCmd.ExecuteNonQuery()
        Finally
            myConnection.Close()
        End Try

        'clear to do date
        UpdateCountDownCalendar("", "AUTO", "Dress.OrdDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Dress.OrdDat2", "", 0)
        'clear fit date
        UpdateCountDownCalendar("", "AUTO", "Dress.FitDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Dress.FitDat2", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Dress.AltDat", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Dress.AltFitDat", "", 0)
        'clear alt date
        UpdateCountDownCalendar("", "AUTO", "Dress.AltDat2", "", 0)
        UpdateCountDownCalendar("", "AUTO", "Dress.AltFitDat2", "", 0)
        'clear delivery date
        UpdateCountDownCalendar("", "AUTO", "Dress.DelDat", "", 0)

        'display nulls
        DisplayData()

    End Sub

#End Region

End Class
