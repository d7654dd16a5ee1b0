Imports System.Data.OleDb

''' <summary>
''' The to-do areas that keep only a supplier and notes: Wedding Breakfast, Honeymoon, Hairdresser,
''' Makeup and Rehearsal Dinner. Each is a small subclass (frmBreakfast ...) naming its table, CatID and
''' caption, so the to-do list's default instances work as for the other to-do screens. As in those,
''' the table holds one row: SupID and &lt;Table&gt;Notes.
''' </summary>
Public Class frmToDoItem
    Public mlCatID As Long
    Private msTable As String

    Public Sub New(ByVal sTable As String, ByVal lCatID As Long, ByVal sCaption As String)
        InitializeComponent()
        msTable = sTable
        mlCatID = lCatID
        Label1.Text = sCaption
        Me.Text = "Confetti and Cake Professional - " & sCaption
    End Sub

    Private Sub frmToDoItem_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = "Client"
    End Sub

    Private Sub frmToDoItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
        If gsWeddingDate <> "" Then
            lblBrideGroom.Text = lblBrideGroom.Text & vbCrLf & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
        Call LoadSuppliers()
        Call DisplayData()
    End Sub

    Private Sub frmToDoItem_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf _
        & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Return
        End If
        End
    End Sub

    Private Function ConnectionString() As String
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
    End Function

    Private Sub LoadSuppliers()
        Dim tblTable As New DataTable
        Dim adpTable As New OleDbDataAdapter("SELECT SupID, SupNam FROM Suppliers ORDER BY SupNam;", ConnectionString())
        adpTable.Fill(tblTable)
        cboSupplier.DataSource = tblTable
        cboSupplier.DisplayMember = "SupNam"
        cboSupplier.ValueMember = "SupID"
    End Sub

    Private Sub DisplayData()
        Dim strSQL As String
        Dim adpTable As OleDbDataAdapter
        Dim tblTable As New DataTable
        Dim rowData As DataRow

        strSQL = "SELECT " & msTable & ".*, Suppliers.SupNam FROM " & msTable & " INNER JOIN Suppliers ON " & msTable & ".SupID = Suppliers.SupID;"
        adpTable = New OleDbDataAdapter(strSQL, ConnectionString())
        adpTable.Fill(tblTable)
        If tblTable.Rows.Count <> 0 Then
            rowData = tblTable.Rows(0)
            cboSupplier.SelectedValue = rowData("SupID")
            txtNotes.Text = rowData(msTable & "Notes")
        Else
            cboSupplier.SelectedIndex = -1
            ' From another supplier, a bound list goes to its first one at -1; set again, it shows none.
            cboSupplier.SelectedIndex = -1
            txtNotes.Text = ""
        End If
        Call SetEditing(False)
    End Sub

    ''' <summary>
    ''' As on the other to-do screens, editing turns off every other button, so the user leaves
    ''' through Save or Cancel; Update and Save, Delete and Cancel share a place.
    ''' </summary>
    Private Sub SetEditing(ByVal bEdit As Boolean)
        Dim ctl As Control
        For Each ctl In pnlToDoItem.Controls
            If TypeOf ctl Is Button Then
                ctl.Enabled = Not bEdit
            End If
        Next ctl
        cboSupplier.Enabled = bEdit
        txtNotes.Enabled = bEdit
        btnUpdate.Visible = Not bEdit
        btnDelete.Visible = Not bEdit
        btnSave.Visible = bEdit
        btnSave.Enabled = bEdit
        btnCancel.Visible = bEdit
        btnCancel.Enabled = bEdit
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        Call SetEditing(True)
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Call DisplayData()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        Dim sndConnection As OleDbConnection
        Dim cmdCommand As OleDbCommand

        If cboSupplier.SelectedValue = 0 Then
            MessageBox.Show("A supplier must be specified.", "Confetti and Cake Professional", _
                            MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboSupplier.Focus()
            Exit Sub
        End If

        'Save Changes - Delete then Add
        sndConnection = New OleDbConnection(ConnectionString())
        ' The delete and the insert commit together: if the insert fails, Close rolls the delete
        ' back and the saved row stays.
        sndConnection.Open()
        Dim oTrans As OleDbTransaction = sndConnection.BeginTransaction()
        Try
            cmdCommand = New OleDbCommand("DELETE * FROM " & msTable, sndConnection, oTrans)
            cmdCommand.ExecuteNonQuery()
            cmdCommand = New OleDbCommand("INSERT INTO " & msTable & " (SupID, " & msTable & "Notes) VALUES (?,?)", sndConnection, oTrans)
            cmdCommand.Parameters.AddWithValue("@SupID", cboSupplier.SelectedValue)
            cmdCommand.Parameters.AddWithValue("@Notes", txtNotes.Text)
            cmdCommand.ExecuteNonQuery()
            oTrans.Commit()
        Finally
            sndConnection.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional")
        Call DisplayData()
    End Sub

    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Dim sndConnection As OleDbConnection
        Dim cmdCommand As OleDbCommand

        If MessageBox.Show("Are you sure you wish to delete this entry?" & vbCrLf _
        & "This cannot be undone.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        sndConnection = New OleDbConnection(ConnectionString())
        sndConnection.Open()
        cmdCommand = New OleDbCommand("DELETE * FROM " & msTable, sndConnection)
        cmdCommand.ExecuteNonQuery()
        sndConnection.Close()

        Call DisplayData()
    End Sub

    Private Sub cboSupplier_DropDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboSupplier.DropDown
        ' Reloaded each time it drops down, so suppliers added on the suppliers screen appear.
        ' Re-binding selects the first supplier, so the one shown before is put back after it.
        Dim oSupID As Object = cboSupplier.SelectedValue
        Call LoadSuppliers()
        cboSupplier.SelectedValue = If(oSupID, -1)
    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnSuppliers_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click
        glSupID = cboSupplier.SelectedValue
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
        glCatID = mlCatID
        gbReturnToMenu = False
        gFrmReturnTo = Me
        frmCosts.Show()
        frmCosts.Top = Me.Top
        frmCosts.Left = Me.Left
        frmCosts.Width = Me.Width
        frmCosts.Height = Me.Height
        Me.Visible = False
    End Sub
End Class
