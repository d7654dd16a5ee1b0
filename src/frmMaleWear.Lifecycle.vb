' Sets up the form for one fixed category when it loads, keeps a shared global in step when it is
' activated, and ends the whole application when it closes. Load builds the heading from global
' wedding details, binds the supplier list from the database and shows current data. It then
' colours the controls and locks the item editing panel. Closing asks for confirmation only while
' that panel is visible.
Partial Public Class frmMaleWear
    Inherits System.Windows.Forms.Form

    Private Sub frmMaleWear_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Set on every activation, so the global matches this form whenever it regains focus.
        gsReportType = "Client"
    End Sub

    Private Sub frmMaleWear_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sSQL As String
        Dim sConnectionString As String
        Dim oData As OleDb.OleDbDataAdapter
        Dim oDT As DataTable
        Dim oControl As Control

        ' Set first, so the value is in place before DisplayData runs later in Load.
        mlCatID = 17

        Label1.Text = "Male Formal Wear"
        lblSupNam.Text = "Male Formal Wear"
        lblSupNam2.Text = "Male Formal Wear"
        Label3.Text = "Male Formal Wear Reports"

        lblBrideGroom.Text = gsYourName & vbCrLf & _
                             "Wedding of " & gsBride & " and " & gsGroom
        ' With no wedding date, the date label is blanked and the heading stays at two lines;
        ' otherwise a third line adds the date and the days remaining.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & _
                                 "on " & gsWeddingDate & " (" & _
                                 glDaysLeft & " days to go)"
        End If

        'create a recordset to fill the combo
        sConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";" & _
                            "Jet OLEDB:Database Password=<DB_PASSWORD>;"

        sSQL = "SELECT SupID, SupNam " & _
               "FROM Suppliers " & _
               "ORDER BY SupNam;"
        ' The adapter builds its own connection from the string, and Fill opens and closes it, so
        ' no explicit connection handling is needed.
        oData = New OleDb.OleDbDataAdapter(sSQL, sConnectionString)
        oDT = New DataTable
        oData.Fill(oDT)

        'Combo Box init
        cboSupplier.DataSource = oDT
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
        cboSupplier.SelectedValue = -1

        DisplayData()

        'Set Colors
        Me.BackColor = Color.FromArgb(CType(255, Byte), CType(240, Byte), CType(245, Byte))

        ' Only top-level controls are recoloured; controls nested inside panels keep their own
        ' colours, though the panels themselves get the background.
        For Each oControl In Me.Controls
            If TypeOf oControl Is Label Then
                oControl.BackColor = Color.FromArgb(CType(255, Byte), CType(240, Byte), CType(245, Byte))
            End If
            If TypeOf oControl Is Panel Then
                oControl.BackColor = Color.FromArgb(CType(255, Byte), CType(240, Byte), CType(245, Byte))
            End If
            If TypeOf oControl Is Button Then
                oControl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next

        ' Every input control directly inside the item panel starts disabled, so nothing there can
        ' be edited when the form opens.
        For Each oControl In pnlToDoItem.Controls
            If TypeOf oControl Is TextBox Then
                oControl.Enabled = False
            End If
            If TypeOf oControl Is ComboBox Then
                oControl.Enabled = False
            End If
            If TypeOf oControl Is CheckBox Then
                oControl.Enabled = False
            End If
            If TypeOf oControl Is DateTimePicker Then
                oControl.Enabled = False
            End If
        Next
    End Sub

    Private Sub frmMaleWear_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        ' A visible item panel is treated as possible unsaved work, so the user is asked first and
        ' answering No cancels the close. Either End stops the entire application, not just this
        ' form.
        If pnlToDoItem.Visible Then
            If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
                             "Any unsaved work will be lost.", _
                             "Confetti and Cake Professional", _
                             MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                e.Cancel = True
            Else
                End
            End If
        Else
            End
        End If
    End Sub

End Class
