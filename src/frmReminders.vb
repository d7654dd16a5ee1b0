Imports System.Data.OleDb

''' <summary>
''' Wedding reminders: table Remind in the client database. frmRemindersCompany inherits this
''' screen for the company reminders in the control database. The live reminders (Start = 'Y')
''' that are due pop up in frmDingDong when the database is opened from the main menu.
''' </summary>
Public Class frmReminders
    ''' <summary>
    ''' Holds "ADD", "EDIT" or empty, as in frmDiary.
    ''' </summary>
    Public mMode As String

    ''' <summary>
    ''' "Client" here, "Company" in frmRemindersCompany. frmDingDong reads gsReportType the same way
    ''' to pick gsDBFile or gsCtrlDBFile.
    ''' </summary>
    Protected Overridable Function ReportType() As String
        Return "Client"
    End Function

    Private Function ConnString() As String
        Dim FileName As String
        If ReportType() = "Client" Then
            FileName = gsDBFile
        Else
            FileName = gsCtrlDBFile
        End If
        Return "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
    End Function

    Private Sub frmReminders_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        gsReportType = ReportType()
        lblBrideGroom.Text = gsYourName
        If ReportType() = "Client" Then lblBrideGroom.Text = gsYourName & vbCrLf & "Wedding of " & gsBride & " and " & gsGroom
    End Sub

    Private Sub frmReminders_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbCrLf & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            e.Cancel = True
            Exit Sub
        End If
        End
    End Sub

    Private Sub frmReminders_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        DisplayData()
    End Sub

    Private Sub DisplayData()
        Dim odaRem As New OleDbDataAdapter("SELECT ID, Dat, Txt, Start FROM Remind ORDER BY Dat", ConnString())
        Dim datTbRem As New DataTable
        odaRem.Fill(datTbRem)
        DataGridView1.DataSource = datTbRem
        ' The hidden ID column stays first: edit and delete read the key from Cells(0).
        DataGridView1.Columns(0).Visible = False
        DataGridView1.Columns(1).HeaderText = "Date"
        DataGridView1.Columns(1).Width = 150
        DataGridView1.Columns(2).HeaderText = "Reminder"
        DataGridView1.Columns(2).Width = 630
        DataGridView1.Columns(3).HeaderText = "Live (Y/N)"
        DataGridView1.Columns(3).Width = 100
    End Sub

    Private Sub btnMainMenu_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    Private Sub btnAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAdd.Click
        mMode = "ADD"
        datRemDat.Value = Today
        txtRemTxt.Text = ""
        chkStart.Checked = True
        pnlRemMnt.Visible = True
        pnlRemMnt.BringToFront()
        pnlReminders.Visible = False
    End Sub

    Private Sub btnEdi_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdi.Click
        If DataGridView1.CurrentRow Is Nothing Then
            MessageBox.Show("Please select the Reminder you wish to edit.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        datRemDat.Value = DataGridView1.CurrentRow.Cells(1).Value
        txtRemTxt.Text = DataGridView1.CurrentRow.Cells(2).Value
        ' Unticking switches the reminder off (Start = 'N'); ticking it switches it on again.
        chkStart.Checked = (DataGridView1.CurrentRow.Cells(3).Value = "Y")
        mMode = "EDIT"
        pnlRemMnt.Visible = True
        pnlRemMnt.BringToFront()
        pnlReminders.Visible = False
    End Sub

    Private Sub btnBack2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack2.Click
        mMode = ""
        pnlReminders.Visible = True
        pnlReminders.BringToFront()
        pnlRemMnt.Visible = False
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        If txtRemTxt.Text = "" Then
            MessageBox.Show("Please enter the reminder.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim Qry As String
        If mMode = "ADD" Then
            Qry = "INSERT INTO Remind (Dat, Txt, Start) VALUES (?, ?, ?)"
        Else
            Qry = "UPDATE Remind SET Dat = ?, Txt = ?, Start = ? WHERE ID = ?"
        End If
        Dim objCon As New OleDbConnection(ConnString())
        Dim cmdSQL As New OleDbCommand(Qry, objCon)
        ' Parameters are bound by position. The picker starts at Today and shows no time, so Dat is
        ' a date at midnight: due for the client check (Dat <= today) and the company one (Dat <= Now()).
        cmdSQL.Parameters.AddWithValue("@Dat", datRemDat.Value)
        cmdSQL.Parameters.AddWithValue("@Txt", txtRemTxt.Text)
        cmdSQL.Parameters.AddWithValue("@Start", IIf(chkStart.Checked, "Y", "N"))
        If mMode = "EDIT" Then cmdSQL.Parameters.AddWithValue("@ID", CLng(DataGridView1.CurrentRow.Cells(0).Value))
        objCon.Open()
        cmdSQL.ExecuteNonQuery()
        objCon.Close()

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        mMode = ""
        pnlReminders.Visible = True
        pnlReminders.BringToFront()
        pnlRemMnt.Visible = False
        DisplayData()
    End Sub

    Private Sub btnDel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDel.Click
        If DataGridView1.CurrentRow Is Nothing Then
            MessageBox.Show("Please select the Reminder you wish to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        If MessageBox.Show("Are you sure you wish to delete this Reminder?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Exclamation) = Windows.Forms.DialogResult.No Then Exit Sub

        Dim objCon As New OleDbConnection(ConnString())
        Dim cmdSQL As New OleDbCommand("DELETE FROM Remind WHERE ID = ?", objCon)
        cmdSQL.Parameters.AddWithValue("@ID", CLng(DataGridView1.CurrentRow.Cells(0).Value))
        objCon.Open()
        cmdSQL.ExecuteNonQuery()
        objCon.Close()
        DisplayData()
    End Sub

End Class
