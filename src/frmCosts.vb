''' <summary>
''' The Costs rows of one category, one grid row each. The to-do screens hand their category over
''' in glCatID; from the main menu glCatID is 0 and the category is picked from the list.
''' </summary>
Public Class frmCosts

    ' The Costs columns after CatID and SupID, in grid order, with their headings. Columns ending
    ' in Due hold dates as text, those ending in Paid or BG are ticked ("Y") or not (""), the rest
    ' are amounts.
    Private ReadOnly msCols() As String = {"TotCos", "DepVal", "DepDue", "DepPaid", "DepPayBG", _
        "RemBal", "BalDue", "BalFullPaid", "BalPayBG", _
        "AddPay1", "AddPay1Due", "AddPay1Paid", "AddPay1BG", "AddPay2", "AddPay2Due", "AddPay2Paid", "AddPay2BG", _
        "AddPay3", "AddPay3Due", "AddPay3Paid", "AddPay3BG", "AddPay4", "AddPay4Due", "AddPay4Paid", "AddPay4BG"}
    Private ReadOnly msHeads() As String = {"Total Cost", "Deposit", "Deposit Due", "Deposit Paid", "Deposit Paid by B&G", _
        "Remaining Balance", "Balance Due", "Balance Paid", "Balance Paid by B&G", _
        "Payment 1", "Payment 1 Due", "Payment 1 Paid", "Payment 1 Paid by B&G", "Payment 2", "Payment 2 Due", "Payment 2 Paid", "Payment 2 Paid by B&G", _
        "Payment 3", "Payment 3 Due", "Payment 3 Paid", "Payment 3 Paid by B&G", "Payment 4", "Payment 4 Due", "Payment 4 Paid", "Payment 4 Paid by B&G"}

    ' The suppliers, by SupID and SupNam. The grid's supplier column holds the name, which is looked
    ' up here for the SupID.
    Private mdtSup As DataTable

    Private Sub frmCosts_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sConString As String
        Dim daAdapter As OleDb.OleDbDataAdapter
        Dim dt As DataTable

        sConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        daAdapter = New OleDb.OleDbDataAdapter("SELECT CatID, CatNam FROM Category ORDER BY CatNam;", sConString)
        dt = New DataTable
        daAdapter.Fill(dt)
        cboCategory.DisplayMember = "CatNam"
        cboCategory.ValueMember = "CatID"
        cboCategory.DataSource = dt

        BackColor = Color.FromArgb(255, 240, 245)
        For Each ctl As Control In Controls
            If TypeOf ctl Is Label Or TypeOf ctl Is Panel Then
                ctl.BackColor = Color.FromArgb(255, 240, 245)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Runs each time the form is shown, so a Costs button pressed later shows its own category.
    ''' </summary>
    Private Sub frmCosts_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged
        If Not Visible Then Exit Sub
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
        If glCatID = 0 Then
            cboCategory.SelectedIndex = -1
        Else
            cboCategory.SelectedValue = glCatID
        End If
        ' Only the main menu, which passes no category, lets the user choose one.
        cboCategory.Enabled = (glCatID = 0)
        DisplayData()
    End Sub

    Private Sub frmCosts_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & _
        "Any unsaved work will be lost.", "Confetti and Cake Professional", _
        MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
        Else
            End
        End If
    End Sub

    Private Sub cboCategory_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCategory.SelectedIndexChanged
        DisplayData()
    End Sub

    ''' <summary>
    ''' Builds the grid: the supplier from Suppliers, then one column per name in msCols, and one
    ''' row per Costs row of the chosen category.
    ''' </summary>
    Private Sub DisplayData()
        Dim sConString As String
        Dim daAdapter As OleDb.OleDbDataAdapter
        Dim cmd As OleDb.OleDbCommand
        Dim dt As New DataTable
        Dim colSup As New DataGridViewComboBoxColumn
        Dim row As DataGridViewRow
        Dim i As Integer

        sConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        grdCosts.Columns.Clear()
        daAdapter = New OleDb.OleDbDataAdapter("SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;", sConString)
        mdtSup = New DataTable
        daAdapter.Fill(mdtSup)
        colSup.Name = "SupID"
        colSup.HeaderText = "Supplier"
        For Each drSup As DataRow In mdtSup.Rows
            colSup.Items.Add(drSup("SupNam"))
        Next
        colSup.Width = 200
        grdCosts.Columns.Add(colSup)
        For i = 0 To msCols.Length - 1
            If msCols(i).EndsWith("Paid") Or msCols(i).EndsWith("BG") Then
                grdCosts.Columns.Add(New DataGridViewCheckBoxColumn)
            Else
                grdCosts.Columns.Add(New DataGridViewTextBoxColumn)
            End If
            grdCosts.Columns(i + 1).Name = msCols(i)
            grdCosts.Columns(i + 1).HeaderText = msHeads(i)
        Next

        If cboCategory.SelectedIndex = -1 Then Exit Sub
        cmd = New OleDb.OleDbCommand("SELECT * FROM Costs WHERE CatID = ?", New OleDb.OleDbConnection(sConString))
        cmd.Parameters.AddWithValue("@CatID", cboCategory.SelectedValue)
        daAdapter = New OleDb.OleDbDataAdapter(cmd)
        daAdapter.Fill(dt)
        For Each dr As DataRow In dt.Rows
            row = grdCosts.Rows(grdCosts.Rows.Add())
            ' A cost saved without a supplier has SupID 0, which is not in the list.
            For Each drSup As DataRow In mdtSup.Rows
                If drSup("SupID") = dr("SupID") Then
                    row.Cells("SupID").Value = drSup("SupNam")
                End If
            Next
            For Each sCol As String In msCols
                If TypeOf grdCosts.Columns(sCol) Is DataGridViewCheckBoxColumn Then
                    row.Cells(sCol).Value = (dr(sCol) <> "")
                Else
                    row.Cells(sCol).Value = Convert.ToString(dr(sCol)) 'as text: Mono's grid parses what is typed into the type of the value shown, so a Decimal cell dropped "abc" before Save saw it
                End If
            Next
        Next
    End Sub

    ''' <summary>
    ''' The row leaves the grid at once and the Costs table on Save.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        If grdCosts.CurrentRow Is Nothing Then Exit Sub
        If grdCosts.CurrentRow.IsNewRow Then Exit Sub
        grdCosts.Rows.Remove(grdCosts.CurrentRow)
    End Sub

    ''' <summary>
    ''' Replaces the category's Costs rows with the grid's rows. Nothing is written until every
    ''' amount and date has been checked. Empty amounts are saved as 0 and empty dates and
    ''' markers as "", since the budget reports read every column without a Null check.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sConString As String
        Dim conn As OleDb.OleDbConnection
        Dim cmd As OleDb.OleDbCommand
        Dim sSQL As String
        Dim sValue As String
        Dim lSupID As Long

        If cboCategory.SelectedIndex = -1 Then
            MessageBox.Show("A category must be specified", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            cboCategory.Focus()
            Exit Sub
        End If
        grdCosts.EndEdit()
        For Each row As DataGridViewRow In grdCosts.Rows
            If Not row.IsNewRow Then
                For Each sCol As String In msCols
                    sValue = Convert.ToString(row.Cells(sCol).Value)
                    If TypeOf grdCosts.Columns(sCol) Is DataGridViewCheckBoxColumn Or sValue = "" Then
                        'nothing to check
                    ElseIf sCol.EndsWith("Due") Then
                        If Not IsDate(sValue) Then
                            MessageBox.Show("Please enter the dates as dd/mm/yyyy", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                            grdCosts.CurrentCell = row.Cells(sCol)
                            Exit Sub
                        End If
                    ElseIf Not IsNumeric(sValue) Then
                        MessageBox.Show("Please enter the costs without the currency symbol", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        grdCosts.CurrentCell = row.Cells(sCol)
                        Exit Sub
                    End If
                Next
            End If
        Next

        sConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
        conn = New OleDb.OleDbConnection(sConString)
        conn.Open()
        cmd = New OleDb.OleDbCommand("DELETE * FROM Costs WHERE CatID = ?", conn)
        cmd.Parameters.AddWithValue("@CatID", cboCategory.SelectedValue)
        cmd.ExecuteNonQuery()

        sSQL = "INSERT INTO Costs (CatID, SupID, " & String.Join(", ", msCols) & ") VALUES (?, ?"
        For Each sCol As String In msCols
            sSQL = sSQL & ", ?"
        Next
        sSQL = sSQL & ")"
        For Each row As DataGridViewRow In grdCosts.Rows
            If Not row.IsNewRow Then
                ' OLE DB binds the ? placeholders by position, in the order of the column list.
                cmd = New OleDb.OleDbCommand(sSQL, conn)
                cmd.Parameters.AddWithValue("@CatID", cboCategory.SelectedValue)
                lSupID = 0
                For Each drSup As DataRow In mdtSup.Rows
                    If drSup("SupNam") = Convert.ToString(row.Cells("SupID").Value) Then
                        lSupID = drSup("SupID")
                        Exit For
                    End If
                Next
                cmd.Parameters.AddWithValue("@SupID", lSupID)
                For Each sCol As String In msCols
                    sValue = Convert.ToString(row.Cells(sCol).Value)
                    If TypeOf grdCosts.Columns(sCol) Is DataGridViewCheckBoxColumn Then
                        cmd.Parameters.AddWithValue("@" & sCol, If(CBool(row.Cells(sCol).Value), "Y", ""))
                    ElseIf sCol.EndsWith("Due") Then
                        ' The budget planner reads these back with Convert.ToDateTime.
                        cmd.Parameters.AddWithValue("@" & sCol, If(sValue = "", "", Format(CDate(sValue), "dd/MM/yyyy")))
                    Else
                        cmd.Parameters.AddWithValue("@" & sCol, If(sValue = "", 0D, CDec(sValue)))
                    End If
                Next
                cmd.ExecuteNonQuery()
            End If
        Next
        conn.Close()
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        DisplayData()
    End Sub

    Private Sub btnBack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack.Click
        ' When gbReturnToMenu is False, the form in gFrmReturnTo is shown instead of the main
        ' menu.
        If gbReturnToMenu = False Then
            gFrmReturnTo.Show()
            gFrmReturnTo.Top = Me.Top
            gFrmReturnTo.Left = Me.Left
            gFrmReturnTo.Width = Me.Width
            gFrmReturnTo.Height = Me.Height
            Me.Dispose()
        Else
            frmMainMenu.Show()
            frmMainMenu.Top = Me.Top
            frmMainMenu.Left = Me.Left
            frmMainMenu.Width = Me.Width
            frmMainMenu.Height = Me.Height
            Me.Dispose()
        End If
    End Sub
End Class
