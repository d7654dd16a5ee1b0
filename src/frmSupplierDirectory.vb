' Shows a supplier directory in a grid, filtered either to all suppliers or to one category, with
' an optional partial-name search. On load, the form fills three category combo boxes from the
' Category table and then calls DisplayData, which builds a parameterised query from the option
' buttons, cboCategory3 and txtSearch, and binds the result to DataGridView1. The form uses shared
' state declared outside it: gsCtrlDBFile for the database path, gsReportType and gsYourName as
' globals, and mMode as a flag that makes DisplayData return early. Panels are swapped to move
' between the supplier list and the reports view, and the main-menu buttons hand this form's
' position and size to frmMainMenu before disposing of this form.
Partial Public Class frmSupplierDirectory
    Inherits System.Windows.Forms.Form

    Private Sub frmSupplierDirectory_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

        ' This runs on every activation, so returning to this form from another resets the global
        ' report type to "Company" and refreshes the name label.
        gsReportType = "Company"
        lblBrideGroom.Text = gsYourName

    End Sub

    ''' <summary>
    ''' End stops the whole application, so closing this form quits the program rather than going
    ''' back to another form.
    ''' </summary>
    Private Sub frmSupplierDirectory_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub


    Private Sub frmSupplierDirectory_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        optAllInv.Checked = True
        pnlSupEst.Visible = False

        Dim pCon As String
        Dim pSQL As String
        Dim pDad As OleDb.OleDbDataAdapter
        Dim pDat As DataTable

        pCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        'Get categories
        pSQL = "SELECT CatID, CatNam FROM Category ORDER BY CatNam;"
        pDad = New OleDb.OleDbDataAdapter(pSQL, pCon)

        pDat = New DataTable
        pDad.Fill(pDat)

        'First Tab
        cboCategory.DataSource = pDat
        cboCategory.DisplayMember = "CatNam"
        cboCategory.ValueMember = "CatID"
        cboCategory.SelectedValue = -1

        'Second Tab
        cboCategory2.DataSource = pDat.Copy()
        cboCategory2.DisplayMember = "CatNam"
        cboCategory2.ValueMember = "CatID"
        cboCategory2.SelectedValue = -1

        'Third Tab
        cboCategory3.DataSource = pDat.Copy()
        cboCategory3.DisplayMember = "CatNam"
        cboCategory3.ValueMember = "CatID"
        cboCategory3.SelectedValue = -1

        ' The grid is loaded before the colour pass, and DisplayData falls back to the
        ' all-suppliers option because only the other option group was set above.
        DisplayData()

        '//Set background of all form objects
        BackColor = Color.FromArgb(255, 240, 245)

        Dim pCtl As Control
        ' Only the form's direct children are visited, so labels, panels and buttons nested inside
        ' panels keep their own colours.
        For Each pCtl In Me.Controls

            If TypeOf pCtl Is Label Then
                pCtl.BackColor = Color.FromArgb(255, 240, 245)
            End If

            If TypeOf pCtl Is Panel Then
                pCtl.BackColor = Color.FromArgb(255, 240, 245)
            End If

            If TypeOf pCtl Is Button Then
                pCtl.BackColor = Color.FromArgb(194, 194, 194)
            End If

        Next pCtl

    End Sub

    ''' <summary>
    ''' The grid's columns are cleared first, so every early exit below leaves an empty grid. Note
    ''' that mMode is reset only after the "SEL" check, so while it stays "SEL" every call returns
    ''' here.
    ''' </summary>
    Private Sub DisplayData()
        Dim pCon As String
        Dim pSQL As String
        Dim pDad As OleDb.OleDbDataAdapter
        Dim pDat As DataTable

        DataGridView1.Columns.Clear()

        If mMode = "SEL" Then Exit Sub

        If optAllSup.Checked = False And optCatSup.Checked = False Then
            optAllSup.Checked = True
        End If

        If optAllSup.Checked = True Then

            pSQL = "SELECT Suppliers.SupNam, Category.CatNam, Suppliers.SupAdd, " & _
                "Suppliers.SupPcd, Suppliers.SupTel, Suppliers.SupFax, Suppliers.SupMail, " & _
                "Suppliers.SupWeb, Suppliers.SupCon, Suppliers.SupAddCon, Suppliers.SupGM, " & _
            "Suppliers.SupID, Suppliers.CatID, Suppliers.SupNotes, Suppliers.SupAvgCos, " & _
            "Suppliers.SupRat FROM Suppliers " & _
            "INNER JOIN Category ON Suppliers.CatID = Category.CatID "

            ' The name filter appends its own WHERE, because in this branch no category condition
            ' precedes it.
            If txtSearch.Text <> "" Then
                pSQL = pSQL & "WHERE (((Suppliers.SupNam) Like ?))"
            End If

        Else

            ' With no category text, the method returns with an empty grid, and the total label
            ' keeps its previous value.
            If cboCategory3.Text = "" Then
                Exit Sub
            End If

            pSQL = "SELECT Suppliers.SupNam, Category.CatNam, Suppliers.SupAdd, " & _
                "Suppliers.SupPcd, Suppliers.SupTel, Suppliers.SupFax, Suppliers.SupMail, " & _
                "Suppliers.SupWeb, Suppliers.SupCon, Suppliers.SupAddCon, Suppliers.SupGM, " & _
            "Suppliers.SupID, Suppliers.CatID, Suppliers.SupNotes, Suppliers.SupAvgCos, " & _
            "Suppliers.SupRat FROM Suppliers " & _
            "INNER JOIN Category ON Suppliers.CatID = Category.CatID " & _
            "WHERE Category.CatNam = ? "

            If txtSearch.Text <> "" Then
                pSQL = pSQL & " AND (((Suppliers.SupNam) Like ?))"
            End If

        End If

        'Connect to dB and load dataset
        pCon = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & TalleTroDecs.gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        pDad = New OleDb.OleDbDataAdapter(pSQL, pCon)

        ' OleDb binds "?" placeholders by position, not by name. The category value must therefore
        ' be added before the name pattern, matching their order in the SQL text.
        If optAllSup.Checked = False Then
            pDad.SelectCommand.Parameters.AddWithValue("@CatNam", cboCategory3.Text)
        End If

        If txtSearch.Text <> "" Then
            ' The text is wrapped in "%" wildcards. For example, "rose" becomes "%rose%", which
            ' matches any supplier name containing "rose" anywhere.
            pDad.SelectCommand.Parameters.AddWithValue("@SupNam", "%" & txtSearch.Text & "%")
        End If

        pDat = New DataTable
        mMode = ""
        pDad.Fill(pDat)

        If pDat.Rows.Count <> 0 Then
            lblSuppliers.Text = "Total Suppliers: " & pDat.Rows.Count

            DataGridView1.DataSource = pDat

            ' These column indexes follow the SELECT order: 0 name through 9 other contacts, 10
            ' map, 11 and 12 the two IDs, 13 notes, 14 average cost and 15 rating. Reordering the
            ' SELECT list would misplace every width, header and visibility setting here.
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
            DataGridView1.Columns(14).HeaderText = "Average cost"
            DataGridView1.Columns(15).HeaderText = "Rating"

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

            ' Hidden columns stay in the bound table, so the IDs and notes remain available from
            ' each row without being shown.
            DataGridView1.Columns(10).Visible = False
            DataGridView1.Columns(11).Visible = False
            DataGridView1.Columns(12).Visible = False
            DataGridView1.Columns(13).Visible = False
            DataGridView1.Columns(14).ReadOnly = True
            DataGridView1.Columns(15).ReadOnly = True

            DataGridView1.Columns(2).DefaultCellStyle.WrapMode = DataGridViewTriState.True
        Else
            lblSuppliers.Text = "Total Suppliers: " & 0
        End If

        DataGridView1.Font = New Font("Arial", 10)

    End Sub

    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click

        ' The main menu takes over this form's position and size before this form is disposed, so
        ' the user sees it appear in the same place.
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top 'set previous screens location and size
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height

        Me.Dispose()


    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        ' Going back re-runs the query, so the list reflects the current option buttons and search
        ' text.
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()

        pnlSupplierReports.Visible = False
        DisplayData()
    End Sub

    Private Sub frmSupplierDirectory_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' Both panels end up visible, but the supplier list is brought to the front, so the
        ' reports panel stays behind it.
        pnlSuppliers.Visible = True
        pnlSuppliers.BringToFront()
        pnlSupplierReports.Visible = True
    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        'btnMainMenu
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top 'set previous screens location and size
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height

        Me.Dispose()

    End Sub

    Private Sub btnReports_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnReports.Click

        'btnReports
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Suppliers.  Please add a Supplier first.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        pnlSupplierReports.Visible = True
        pnlSupplierReports.BringToFront()

        ' Every other panel is hidden so that only the reports panel can take input.
        pnlSuppliers.Visible = False
        pnlSupMnt.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False
        pnlSupplierNotes.Visible = False

    End Sub

End Class
