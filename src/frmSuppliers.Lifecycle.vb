' Drives the suppliers screen. On load it fills the category search combo and the suppliers grid
' from an Access database through Jet OLE DB, then colours the form and its top-level labels,
' panels and buttons. DisplayData is the only loader of the grid and is called again when
' returning from the reports panel, so the grid is re-read from the database each time. Each
' activation rebuilds the header label from global wedding details. Navigation swaps which panel
' is visible and on top; leaving for the main menu passes this window's bounds to that form before
' this one is disposed, and closing the window ends the whole application.
Option Explicit On
Option Strict On
Imports System.Data.OleDb

Partial Public Class frmSuppliers
    Inherits System.Windows.Forms.Form

    Private Sub frmSuppliers_Activated(ByVal sender As Object, _
             ByVal e As System.EventArgs) Handles Me.Activated

        ' Runs on every activation, not just the first, so the header always reflects the current
        ' global values and the report type is set back to Client whenever this form regains
        ' focus.
        gsReportType = "Client"
        lblBrideGroom.Text = gsYourName & vbNewLine & "Wedding of " & _
                             gsBride & " and " & gsGroom

        ' With a date set, the label gets three lines: the name, "Wedding of Bride and Groom", and
        ' "on date (N days to go)". Without a date, only the first two lines appear.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbNewLine & "on " & _
                                 gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
    End Sub

    ''' <summary>
    ''' End stops the whole process at once, so closing this window also closes every other open
    ''' form.
    ''' </summary>
    Private Sub frmSuppliers_FormClosing(ByVal sender As Object, _
                ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub

#Region "Form Load"

Private Sub frmSuppliers_Load(ByVal sender As System.Object, _
                              ByVal e As System.EventArgs) _
                              Handles MyBase.Load

    'load categories combo for searching
    Dim CatConnectionString As String
    Dim CatSQLstring As String
    Dim CatMyData As OleDbDataAdapter

    CatConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                        & "Data Source=" & gsDBFile & ";" _
                        & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

    ' Sorting by name gives the combo alphabetical entries, while ValueMember keeps CatID as the
    ' value behind each name.
    CatSQLstring = "SELECT CatID, CatNam FROM Category ORDER BY CatNam;"
    CatMyData = New OleDbDataAdapter(CatSQLstring, CatConnectionString)
    Dim CatMyDataTable As New DataTable
    ' Fill opens and closes the connection itself, so no explicit Open or Close is needed here.
    CatMyData.Fill(CatMyDataTable)

    cboCategory.DataSource = CatMyDataTable
    cboCategory.DisplayMember = "CatNam"
        cboCategory.ValueMember = "CatID"
        ' Requests -1 as the selected value, so no real category starts out chosen for searching.
        cboCategory.SelectedValue = -1

        DisplayData()

        'set back colour of whole of the form to FFF0F5
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer))
        ' Controls holds only the form's direct children, so labels and buttons nested inside
        ' panels keep their own colours.
        For Each UserControl As Control In Controls
            'if the new control is a label then set it's colour to the 
            'same as the forms back colour
            If TypeOf (UserControl) Is Label Then
                UserControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer))
            End If
            If TypeOf (UserControl) Is Panel Then
                UserControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer))
            End If
            'if the new control is a button then set it's colour to C2C2C2
            If TypeOf (UserControl) Is Button Then
                UserControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(194, Byte), Integer))
            End If
        Next
    End Sub

    Private Sub DisplayData()

        'reset columns to default
        DataGridView1.Columns.Clear()

        Dim ConnectionString As String
        Dim SQLstring As String
        Dim SupMyData As OleDbDataAdapter
        ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;" _
                            & "Data Source=" & gsDBFile & ";" _
                            & "Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        'display all of the suppliers from the database into the dgv
        SQLstring = "SELECT Suppliers.SupNam, Category.CatNam, Suppliers.SupAdd," _
                        & " Suppliers.SupPcd," _
                        & " Suppliers.SupTel, Suppliers.SupFax, Suppliers.SupMail," _
                        & " Suppliers.SupWeb," _
                        & " Suppliers.SupCon," _
                        & " Suppliers.SupAddCon," _
                        & " Suppliers.SupGM," _
                        & " Suppliers.SupID," _
                        & " Suppliers.CatID," _
                        & " Suppliers.SupNotes" _
                        & " FROM Suppliers" _
                        & " INNER JOIN Category ON Suppliers.CatID = Category.CatID;"

        SupMyData = New OleDbDataAdapter(SQLstring, ConnectionString)
        Dim SupMyDataTable As New DataTable
        ' Each reload clears the form-level mode back to empty.
        mMode = ""
        'populate datatable
        SupMyData.Fill(SupMyDataTable)
        'do stuff and fill datagridview
        If SupMyDataTable.Rows.Count <> 0 Then
            lblSuppliers.Text = "Total Suppliers: " & SupMyDataTable.Rows.Count
            DataGridView1.DataSource = SupMyDataTable
            DataGridView1.Columns(0).Width = 180
            DataGridView1.Columns(1).Width = 250
            DataGridView1.Columns(2).Width = 180
            DataGridView1.Columns(3).Width = 100
            DataGridView1.Columns(4).Width = 140
            DataGridView1.Columns(5).Width = 140
            DataGridView1.Columns(6).Width = 140
            DataGridView1.Columns(7).Width = 140
            DataGridView1.Columns(8).Width = 140
            DataGridView1.Columns(9).Width = 140
            DataGridView1.Columns(0).HeaderText = "Name*"
            DataGridView1.Columns(1).HeaderText = "Category"
            DataGridView1.Columns(2).HeaderText = "Address"
            DataGridView1.Columns(3).HeaderText = "Postcode"
            DataGridView1.Columns(4).HeaderText = "Tel no."
            DataGridView1.Columns(5).HeaderText = "Fax no."
            DataGridView1.Columns(6).HeaderText = "Email*"
            DataGridView1.Columns(7).HeaderText = "Website*"
            DataGridView1.Columns(8).HeaderText = "Main contact"
            DataGridView1.Columns(9).HeaderText = "Other contacts"
            DataGridView1.Columns(10).HeaderText = "Google Map*"

            DataGridView1.Columns(0).ReadOnly = True
            DataGridView1.Columns(1).ReadOnly = True
            DataGridView1.Columns(2).ReadOnly = True
            DataGridView1.Columns(3).ReadOnly = True
            DataGridView1.Columns(4).ReadOnly = True
            DataGridView1.Columns(5).ReadOnly = True
            DataGridView1.Columns(6).ReadOnly = True
            DataGridView1.Columns(7).ReadOnly = True
            DataGridView1.Columns(8).ReadOnly = True
            DataGridView1.Columns(9).ReadOnly = True
            DataGridView1.Columns(10).ReadOnly = True

            ' Column 10 gets a header above but is hidden along with the two IDs and the notes, so
            ' those values stay in the bound rows without being shown.
            DataGridView1.Columns(10).Visible = False
            DataGridView1.Columns(11).Visible = False
            DataGridView1.Columns(12).Visible = False
            DataGridView1.Columns(13).Visible = False

            DataGridView1.Columns(2).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Else
            lblSuppliers.Text = "Total Suppliers: " & 0
        End If
        DataGridView1.Font = New Drawing.Font("Arial", 10)
    End Sub

    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, _
                                ByVal e As System.EventArgs) _
                                Handles btnMainMenu2.Click
        ' frmMainMenu is the default form instance. It takes over this window's position and size,
        ' so the switch looks like one screen changing.
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Returns from the reports panel and reloads the grid, so any changes made meanwhile appear.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, _
                           ByVal e As System.EventArgs) Handles btnBack.Click
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupplierReports.Visible = False
        DisplayData()
    End Sub


#End Region

    Private Sub frmSuppliers_Shown(ByVal sender As Object, _
          ByVal e As System.EventArgs) Handles Me.Shown
        ' Both panels end up visible, with the suppliers panel brought in front of the reports
        ' panel.
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupplierReports.Visible = True
    End Sub

    ''' <summary>
    ''' Performs the same hand-over as btnMainMenu2_Click.
    ''' </summary>
    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click

        ' Reports need at least one grid row, so the method warns and stops when the grid is
        ' empty.
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", _
                    "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Shows only the reports panel. The maintenance, attachment, export and notes panels are
        ' hidden so none of them can sit on top of it.
        pnlSupplierReports.Visible = True
        pnlSupplierReports.BringToFront()
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False
        pnlSupplierNotes.Visible = False
    End Sub
End Class
