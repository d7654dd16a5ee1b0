' Shows the stationery record and its supplier on a form that opens read-only. On load, the
' supplier list is bound first, so that DisplayData can pick the stored supplier by SupID.
' DisplayData then fills the fields from the first joined Stationery row, or clears them, and puts
' the panel in viewing state. Closing the form may end the whole application, while the main-menu
' button passes the form's place and size to frmToDoList.
Imports System.Data.OleDb

Partial Public Class frmStationery
    Inherits System.Windows.Forms.Form

    Private Sub frmStationery_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Runs each time the form gains focus, so shared report code sees the "Client" report type
        ' while this form is active.
        gsReportType = "Client"
    End Sub

    Private Sub frmStationery_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sDBName As String
        Dim sSQL As String
        Dim as_SupCat As OleDbDataAdapter
        Dim dt_SupCat As DataTable
        Dim ctrl As Control

        mlCatID = 15
        Me.Label1.Text = "Stationery"
        Me.lblSupNam.Text = "Stationery"
        Me.lblSupNam2.Text = "Stationery"
        Me.Label3.Text = "Stationery Reports"

        ' The heading gets two lines, or three when a wedding date is set, for example "on <date>
        ' (30 days to go)" when glDaysLeft is 30.
        Me.lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        ' With no wedding date, lblWeddingDate is emptied and the date line is left out of the
        ' heading.
        If gsWeddingDate = "" Then
            Me.lblWeddingDate.Text = ""
        Else
            Me.lblBrideGroom.Text = Me.lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"

        End If


        sDBName = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile &
        ";Jet OLEDB:Database Password=<database-password>;"
        ' Suppliers are sorted by name for the list, and SupID is kept as the value so DisplayData
        ' can select a row by id.
        sSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
        as_SupCat = New OleDbDataAdapter(sSQL, sDBName)
        dt_SupCat = New DataTable
        as_SupCat.Fill(dt_SupCat)

        cboSupplier.DataSource = dt_SupCat
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        ' Starts with no supplier chosen, so a blank choice remains if DisplayData finds no
        ' record.
        cboSupplier.SelectedValue = -1

        ' Must run after the combo is bound, because it sets cboSupplier.SelectedValue from the
        ' loaded row.
        DisplayData()

        'Make form background colour
        Me.BackColor = System.Drawing.Color.FromArgb(255, 240, 245)

        ' Only the form's direct children are recoloured, so controls inside panels keep their own
        ' colours. The panels themselves are recoloured.
        For Each ctrl In Me.Controls
            If TypeOf ctrl Is Label Then
                ctrl.BackColor = System.Drawing.Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctrl Is Panel Then
                ctrl.BackColor = System.Drawing.Color.FromArgb(255, 240, 245)
            End If
            If TypeOf ctrl Is Button Then
                ctrl.BackColor = System.Drawing.Color.FromArgb(194, 194, 194)
            End If
        Next

        ' Entry controls start locked, and the panel's buttons are left as they are here.
        ' DisplayData locks them again and also sets the buttons.
        For Each ctrl In Me.pnlToDoItem.Controls
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is CheckBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker Then
                ctrl.Enabled = False
            End If
        Next

    End Sub

    Private Sub frmStationery_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' The user is asked only while the to-do panel is showing. No cancels the close. Yes, or a
        ' hidden panel, reaches End, which stops the whole application rather than only this form.
        If pnlToDoItem.Visible = True Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" &
        ControlChars.CrLf & "Any unsaved work will be lost.",
        "Confetti and Cake Professional",
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) =
        Windows.Forms.DialogResult.No Then
                e.Cancel = True
            Else
                End
            End If
        Else
            End
        End If

    End Sub


    ''' <summary>
    ''' Reloads the stored record and resets the form to read-only viewing, using the Update and
    ''' Delete buttons. It is called from Load, so the supplier combo is already bound.
    ''' </summary>
    Private Sub DisplayData()

        Dim sDBName As String
        Dim sSQL As String
        Dim as_Stationery As OleDbDataAdapter
        Dim dt_Stationery As DataTable
        Dim ctrl As Control

        'Load the first record into the form fields
        sDBName = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile &
        ";Jet OLEDB:Database Password=<database-password>;"
        ' The inner join returns only stationery rows whose SupID matches a supplier, and only the
        ' first such row is shown.
        sSQL = "SELECT Stationery.*, Suppliers.SupNam FROM Stationery INNER JOIN Suppliers ON Stationery.SupID = Suppliers.SupID;"
        as_Stationery = New OleDbDataAdapter(sSQL, sDBName)
        dt_Stationery = New DataTable

        ' The mode is reset to empty on every reload.
        mMode = ""

        as_Stationery.Fill(dt_Stationery)
        If dt_Stationery.Rows.Count <> 0 Then
            Dim rw As DataRow = dt_Stationery.Rows(0)

            cboSupplier.SelectedValue = rw("SupID")

            txtKeepDatNum.Text = rw("KeepDatNum")
            txtKeepDatDes.Text = rw("KeepDatDes")
            txtInvNum.Text = rw("InvNum")
            txtInvDes.Text = rw("InvDes")
            txtEInvNum.Text = rw("EInvNum")
            txtEInvDes.Text = rw("EInvDes")
            txtThankNum.Text = rw("ThankNum")
            txtThankDes.Text = rw("ThankDes")
            txtPlaceNum.Text = rw("PlaceNum")
            txtPlaceDes.Text = rw("PlaceDes")
            txtTableNum.Text = rw("TableNum")
            txtTableDes.Text = rw("TableDes")
            txtMenuNum.Text = rw("MenuNum")
            txtMenuDes.Text = rw("MenuDes")
            txtOOSNum.Text = rw("OOSNum")
            txtOOSDes.Text = rw("OOSDes")
            txtOtherNum.Text = rw("OtherNum")
            txtOtherDes.Text = rw("OtherDes")

            ' Each of the four optional dates is stored as text, and an empty string means no date
            ' has been given. For example, if ConDat is "", chkConDat is unchecked and datConDat
            ' is hidden. Otherwise the box is ticked and the picker shows the stored value.
            If rw("ConDat") = "" Then
                chkConDat.Checked = False
                datConDat.Visible = False
            Else
                chkConDat.Checked = True
                datConDat.Visible = True
                datConDat.Value = rw("ConDat")
            End If

            If rw("ProvBkDat") = "" Then
                chkProvBkDat.Checked = False
                datProvBkDat.Visible = False
            Else
                chkProvBkDat.Checked = True
                datProvBkDat.Visible = True
                datProvBkDat.Value = rw("ProvBkDat")
            End If


            If rw("BkCon") = "" Then
                chkBkCon.Checked = False
                datBkCon.Visible = False
            Else
                chkBkCon.Checked = True
                datBkCon.Visible = True
                datBkCon.Value = rw("BkCon")
            End If

            If rw("DelDat") = "" Then
                chkDelDat.Checked = False
                datDelDat.Visible = False
            Else
                chkDelDat.Checked = True
                datDelDat.Visible = True
                datDelDat.Value = rw("DelDat")
            End If

            ' The delivery choice is set through Text, so a stored value that is not in the list
            ' still shows as typed.
            cboDelCol.Text = rw("DelCol")
            txtDelWho.Text = rw("DelWho")
            txtDelInfo.Text = rw("DelInfo")
            txtNotes.Text = rw("StationeryNotes")

        Else  'No records - clear the fields

            ' Clearing the text first, before the two index resets, leaves the combo blank even if
            ' the typed text matched no item.
            cboSupplier.Text = ""
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtKeepDatNum.Text = ""
            txtKeepDatDes.Text = ""
            txtInvNum.Text = ""
            txtInvDes.Text = ""
            txtEInvNum.Text = ""
            txtEInvDes.Text = ""
            txtThankNum.Text = ""
            txtThankDes.Text = ""
            txtPlaceNum.Text = ""
            txtPlaceDes.Text = ""
            txtTableNum.Text = ""
            txtTableDes.Text = ""
            txtMenuNum.Text = ""
            txtMenuDes.Text = ""
            txtOOSNum.Text = ""
            txtOOSDes.Text = ""
            txtOtherNum.Text = ""
            txtOtherDes.Text = ""
            chkConDat.Checked = False
            datConDat.Visible = False
            chkProvBkDat.Checked = False
            datProvBkDat.Visible = False
            chkBkCon.Checked = False
            datBkCon.Visible = False
            chkDelDat.Checked = False
            datDelDat.Visible = False
            ' Index -1 clears the delivery choice instead of leaving the previous selection.
            cboDelCol.SelectedIndex = -1
            txtDelWho.Text = ""
            txtDelInfo.Text = ""
            txtNotes.Text = ""

        End If

        ' disable pnlToDoItem
        For Each ctrl In Me.pnlToDoItem.Controls
            ' Inputs are locked while the panel's buttons stay enabled, so Update and Delete can
            ' still be pressed.
            If TypeOf ctrl Is TextBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is ComboBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is CheckBox Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is DateTimePicker Then
                ctrl.Enabled = False
            End If
            If TypeOf ctrl Is Button Then
                ctrl.Enabled = True
            End If
        Next

        ' This is viewing state: Update and Delete are offered, and Save and Cancel stay hidden
        ' until an edit starts.
        Me.btnUpdate.Visible = True
        Me.btnUpdate.Enabled = True
        Me.btnSave.Visible = False
        Me.btnSave.Enabled = False
        Me.btnCancel.Visible = False
        Me.btnCancel.Enabled = False
        Me.btnDelete.Visible = True
        Me.btnDelete.Enabled = True


    End Sub


    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click
        frmToDoList.Show()

        ' Copying the bounds makes the to-do list appear exactly where this form was.
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height

        ' Dispose releases this form after the to-do list is shown, so the next visit builds it
        ' again and reloads the data.
        Me.Dispose()

    End Sub


End Class
