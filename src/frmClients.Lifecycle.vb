' Lists client records from the control database in a grid and shows summary counts, switching
' between a clients panel and a reports panel. Loading the form, and returning from reports with
' Back, both call DisplayData. DisplayData rebuilds the grid from the query picked by optAll,
' optActive or optProspects, then runs four separate count queries into labels. Every query builds
' its own Jet OLE DB connection string from gsCtrlDBFile. The two main-menu buttons hand over to
' frmMainMenu at the same position and size and dispose this form, while closing the window ends
' the whole application.
Partial Public Class frmClients
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs each time the form gains focus, not only once: it resets the shared gsReportType to
    ''' "Company", shows gsYourName in lblBrideGroom and re-checks optAll, so the All option is
    ''' checked again whenever the user comes back to this window.
    ''' </summary>
    Private Sub frmClients_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated


        gsReportType = "Company"
        lblBrideGroom.Text = gsYourName
        optAll.Checked = True

    End Sub

    ''' <summary>
    ''' End stops the whole application at once, so closing this window quits the program instead of
    ''' returning to another form.
    ''' </summary>
    Private Sub frmClients_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub

    ''' <summary>
    ''' The data is loaded before styling. The loop walks only the form's direct children in
    ''' Me.Controls, so labels, panels and buttons nested inside panels keep their own colours.
    ''' </summary>
    Private Sub frmClients_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        DisplayData()

        Me.BackColor = Color.FromArgb(255, 240, 245)

        Dim ctrl As Control

        For Each ctrl In Me.Controls

            If TypeOf ctrl Is Label Then

                ctrl.BackColor = Color.FromArgb(255, 240, 245)


            End If

            If TypeOf ctrl Is Panel Then

                ctrl.BackColor = Color.FromArgb(255, 240, 245)


            End If

            ' Buttons get a grey background, unlike the form colour given to labels and panels;
            ' other control types are left as they are.
            If TypeOf ctrl Is Button Then
                ctrl.BackColor = Color.FromArgb(194, 194, 194)


            End If


        Next


    End Sub

    ''' <summary>
    ''' Clears and refills the grid and the count labels on every call, so calling it again
    ''' refreshes everything. Each data adapter's Fill opens and closes its own connection; none is
    ''' shared between the queries.
    ''' </summary>
    Private Sub DisplayData()

        Dim da15, da16, da17, da18 As OleDb.OleDbDataAdapter
        Dim dr14, dr15, dr16, dr17 As DataRow
        Dim dt12, dt13, dt14, dt15 As DataTable

        Dim cnCtrlDB15, cnCtrlDB16, cnCtrlDB17, cnCtrlDB18, strSQL15, strSQL16, strSQL17, strSQL18, strSQLAll As String

        ' Clearing the columns first means a rebind starts from the new table's columns, so the
        ' index-based settings further on line up with the SELECT list.
        DataGridView1.Columns.Clear()

        Dim cnString15 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                  gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        If optAll.Checked = True Then
            strSQLAll = "SELECT DBDesc, Tel, Mob, Email, WedDat, OriDat, CliSta, CamCod, DBID, CliNotes, CliWeb, CliPcd FROM ClientDBs Order By WedDat;"
        End If

        If optActive.Checked = True Then
            strSQLAll = "SELECT DBDesc, Tel, Mob, Email, WedDat, OriDat, CliSta, CamCod, DBID, CliNotes, CliWeb, CliPcd FROM ClientDBs WHERE Active = 'Y' Order By WedDat;"
        End If

        If optProspects.Checked = True Then
            strSQLAll = "SELECT DBDesc, Tel, Mob, Email, WedDat, OriDat, CliSta, CamCod, DBID, CliNotes, CliWeb, CliPcd FROM ClientDBs WHERE CliSta = 'Prospect' Order By WedDat;"
        End If

        ' If no option is checked, strSQLAll stays Nothing, which VB compares as equal to "", so
        ' the query is skipped and the grid is left without columns.
        If strSQLAll <> "" Then


            Dim da As New OleDb.OleDbDataAdapter(strSQLAll, cnString15)
            Dim dt As New DataTable()
            Me.mMode = ""

            da.Fill(dt)

            If dt.Rows.Count <> 0 Then

                ' The live count assigned later in this same call replaces this text, so
                ' lblClients finally reads "Total Live: n".
                lblClients.Text = "Total Clients: " & dt.Rows.Count
                Me.DataGridView1.DataSource = dt

                ' The twelve column indexes follow the SELECT order. Indexes 0 (DBDesc) to 7
                ' (CamCod) are shown, and 8 to 11 (DBID, CliNotes, CliWeb, CliPcd) stay in the
                ' bound table but are hidden.
                Me.DataGridView1.Columns(0).Width = 280
                Me.DataGridView1.Columns(1).Width = 150
                Me.DataGridView1.Columns(2).Width = 150
                Me.DataGridView1.Columns(3).Width = 250
                Me.DataGridView1.Columns(4).Width = 110
                Me.DataGridView1.Columns(5).Width = 110
                Me.DataGridView1.Columns(6).Width = 140
                Me.DataGridView1.Columns(7).Width = 140
                ' .NET takes a width below MinimumWidth (5) as 5; Mono throws, so 5 is written here.
                Me.DataGridView1.Columns(8).Width = 5
                Me.DataGridView1.Columns(9).Width = 5
                Me.DataGridView1.Columns(10).Width = 5
                Me.DataGridView1.Columns(11).Width = 5

                Me.DataGridView1.Columns(0).HeaderText = "Name*"
                Me.DataGridView1.Columns(1).HeaderText = "Tel no."
                Me.DataGridView1.Columns(2).HeaderText = "Mob tel no."
                Me.DataGridView1.Columns(3).HeaderText = "Email*"
                Me.DataGridView1.Columns(4).HeaderText = "Wedding Date"
                Me.DataGridView1.Columns(5).HeaderText = "Created Date"
                Me.DataGridView1.Columns(6).HeaderText = "Status"
                Me.DataGridView1.Columns(7).HeaderText = "Campaign"
                Me.DataGridView1.Columns(8).HeaderText = "DBID"
                Me.DataGridView1.Columns(9).HeaderText = "Notes"
                Me.DataGridView1.Columns(10).HeaderText = "Website"
                Me.DataGridView1.Columns(11).HeaderText = "Postcode"

                ' Every column is read-only, so the grid only displays records and cannot be used
                ' to edit them.
                Me.DataGridView1.Columns(0).ReadOnly = True
                Me.DataGridView1.Columns(1).ReadOnly = True
                Me.DataGridView1.Columns(2).ReadOnly = True
                Me.DataGridView1.Columns(3).ReadOnly = True
                Me.DataGridView1.Columns(4).ReadOnly = True
                Me.DataGridView1.Columns(5).ReadOnly = True
                Me.DataGridView1.Columns(6).ReadOnly = True
                Me.DataGridView1.Columns(7).ReadOnly = True
                Me.DataGridView1.Columns(8).ReadOnly = True
                Me.DataGridView1.Columns(9).ReadOnly = True
                Me.DataGridView1.Columns(10).ReadOnly = True
                Me.DataGridView1.Columns(11).ReadOnly = True

                Me.DataGridView1.Columns(8).Visible = False
                Me.DataGridView1.Columns(9).Visible = False
                Me.DataGridView1.Columns(10).Visible = False
                Me.DataGridView1.Columns(11).Visible = False

            Else

                lblClients.Text = "Total Clients: " & 0

            End If

            
        End If

        Me.DataGridView1.Font = New System.Drawing.Font("Arial", 10)



        '******************************************************************************************************************************
        cnCtrlDB15 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                   gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        ' COUNT with no GROUP BY returns exactly one row even for an empty table, so Rows(0)
        ' exists. These four counts ignore the option filter and cover the whole ClientDBs table.
        strSQL15 = "Select count(DBID) as TotClients from ClientDBs"
            da15 = New OleDb.OleDbDataAdapter(strSQL15, cnCtrlDB15)

            dt12 = New DataTable

            da15.Fill(dt12)

            dr14 = dt12.Rows(0)

        lblActive.Text = ("Total Clients: " & dr14("TotClients"))
        '*********************************************************************************************************
        cnCtrlDB16 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                           gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        ' Live is counted by the CliSta status, not by the Active = 'Y' flag that the optActive
        ' query filters on, so this total and the optActive grid can differ.
        strSQL16 = "Select count(DBID) as TotActive from ClientDBs WHERE CliSta = 'Live'"
        da16 = New OleDb.OleDbDataAdapter(strSQL16, cnCtrlDB16)

        dt13 = New DataTable

        da16.Fill(dt13)

        dr15 = dt13.Rows(0)

        lblClients.Text = ("Total Live: " & dr15("TotActive"))

        '**************************************************************************************************************
        cnCtrlDB17 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                           gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        strSQL17 = "Select count(DBID) as TotProspects from ClientDBs WHERE CliSta = 'Prospect'"
        da17 = New OleDb.OleDbDataAdapter(strSQL17, cnCtrlDB17)

        dt14 = New DataTable

        da17.Fill(dt14)

        dr16 = dt14.Rows(0)

        lblProspects.Text = ("Total Prospects: " & dr16("TotProspects"))
        '***********************************************************************************************************
        cnCtrlDB18 = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & _
                                          gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"

        ' The status strings have to match the stored CliSta values, for example 'Contract
        ' Pending' with its space; a record whose status does not match is left out of the count.
        strSQL18 = "Select count(DBID) as TotConPend from ClientDBs WHERE CliSta = 'Contract Pending'"
        da18 = New OleDb.OleDbDataAdapter(strSQL18, cnCtrlDB18)

        dt15 = New DataTable

        da18.Fill(dt15)

        dr17 = dt15.Rows(0)

        lblContractsPending.Text = ("Total Contracts Pending: " & dr17("TotConPend"))

    End Sub

    ''' <summary>
    ''' Copies this form's bounds onto the frmMainMenu default instance before disposing this form,
    ''' so the menu appears exactly where this window was.
    ''' </summary>
    Private Sub btnMainMenu2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu2.Click

        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()

    End Sub

    ''' <summary>
    ''' Brings the clients panel back, hides the reports panel, then re-runs DisplayData so the grid
    ''' and counts show the database's current contents.
    ''' </summary>
    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click

        pnlClients.Visible = True
        pnlClients.BringToFront()
        pnlClientReports.Visible = False

        DisplayData()

    End Sub

    ''' <summary>
    ''' After the first display both panels are visible with pnlClients on top, whereas btnBack
    ''' hides pnlClientReports.
    ''' </summary>
    Private Sub frmClients_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        pnlClients.Visible = True
        pnlClients.BringToFront()
        pnlClientReports.Visible = True


    End Sub

    ''' <summary>
    ''' Does the same as btnMainMenu2_Click, so a change to one handler should be made in the other
    ''' as well.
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

        ' Reports are refused while the grid has no rows, and the user is told to add a client
        ' first.
        If DataGridView1.RowCount < 1 Then
            MessageBox.Show("There are no Clients.  Please add a Client first.", _
                            "Confetti and Cake Professional", _
                            MessageBoxButtons.OK, _
                            MessageBoxIcon.Exclamation)
            Exit Sub

        End If

        ' Puts the reports panel on top and hides the clients panel along with four other panels,
        ' so only the reports view stays visible.
        pnlClientReports.Visible = True
        pnlClientReports.BringToFront()
        pnlClients.Visible = False
        pnlSupMnt.Visible = False
        pnlAttach.Visible = False
        pnlExport.Visible = False
        pnlTimesheet.Visible = False


    End Sub
End Class
