' Code-behind for the flowers screen. On load it sets the captions, builds the wedding summary
' text, fills the supplier combo from the Suppliers table, calls DisplayData, colours the controls
' and locks the to-do panel's inputs. Activation resets the shared report type, and closing may
' ask for confirmation before ending the whole program.
Imports System.Data.OleDb
Partial Public Class frmFlowers
  Inherits System.Windows.Forms.Form

  '   EVENTS
  Private Sub frmFlowers_Activated( _
   ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles Me.Activated
    ' Runs on every activation, not only the first, so the shared report type returns to "Client"
    ' whenever this form regains focus.
    gsReportType = "Client"
  End Sub

  '''   EVENTS
  Private Sub frmFlowers_Load( _
   ByVal sender As System.Object, ByVal e As System.EventArgs) _
  Handles MyBase.Load
    Dim ctlControl As Control
    Dim strConnection As String
    Dim strSQL As String
    Dim daSuppliers As OleDbDataAdapter
    Dim dtSuppliers As DataTable

    ' This is set before DisplayData is called further down.
    mlCatID = 12
    Label1.Text = "Flowers"
    lblSupNam.Text = "Flowers"
    lblSupNam2.Text = "Flowers"
    Label3.Text = "Flowers Reports"
    lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
    ' With no wedding date, the date label is cleared and the caption keeps two lines. Otherwise a
    ' third line is appended, such as "on <date> (40 days to go)".
    If gsWeddingDate = "" Then
      lblWeddingDate.Text = ""
    Else
      lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
    End If

    'POPULATE SUPPLIERS
    strConnection = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
    strSQL = "SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;"
    daSuppliers = New OleDbDataAdapter(strSQL, strConnection)
    dtSuppliers = New DataTable
    daSuppliers.Fill(dtSuppliers)
    cboSupplier.DataSource = dtSuppliers
    cboSupplier.DisplayMember = "SupNam"
    cboSupplier.ValueMember = "SupID"
    ' Clears the initial selection so the combo starts with no supplier chosen.
    cboSupplier.SelectedValue = -1

    DisplayData()

    'COLOUR FORM AND CONTROLS
    Me.BackColor = Color.FromArgb(255, 240, 245)
    ' Only the form's direct children are recoloured. Controls nested inside panels keep their own
    ' colours.
    For Each ctlControl In Me.Controls
      If TypeOf ctlControl Is Label Then ctlControl.BackColor = Color.FromArgb(255, 240, 245)
      If TypeOf ctlControl Is Panel Then ctlControl.BackColor = Color.FromArgb(255, 240, 245)
      If TypeOf ctlControl Is Button Then ctlControl.BackColor = Color.FromArgb(194, 194, 194)
    Next ctlControl

    'DISABLE CONTROLS
    For Each ctlControl In pnlToDoItem.Controls
      If TypeOf ctlControl Is TextBox Then ctlControl.Enabled = False
      If TypeOf ctlControl Is ComboBox Then ctlControl.Enabled = False
      If TypeOf ctlControl Is CheckBox Then ctlControl.Enabled = False
      If TypeOf ctlControl Is DateTimePicker Then ctlControl.Enabled = False
    Next ctlControl

  End Sub
  Private Sub frmFlowers_FormClosing( _
   ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) _
  Handles Me.FormClosing
    ' Asks only while the to-do panel is shown. Answering No cancels the close, and Exit Sub skips
    ' End.
    If pnlToDoItem.Visible Then
      If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
                         "Any unsaved work will be lost.", "Confetti and Cake Professional", _
                         MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
        e.Cancel = True
        Exit Sub
      End If
    End If
    End
  End Sub

End Class
