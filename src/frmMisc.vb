' Shows one free-text notes record from the Misc table in the database file named by a shared
' global, and lets the user edit and save it. Load builds a header from shared wedding globals and
' calls DisplayData, which puts the first row into a read-only text box. Update unlocks editing
' and swaps itself for Save. Save replaces the table contents in one transaction, then reloads
' through DisplayData to return to view mode.
Imports System.Data
Imports System.Data.OleDb

Public Class frmMisc

    Public mMode As String
    Public mlCatID As Long

    Private Sub frmMisc_Activated(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Activated
        ' Sets the shared report type each time this form gains focus, so other code reading it
        ' sees "Client" while this form is active.
        gsReportType = "Client"
    End Sub

    Private Sub frmMisc_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim CurrentControl As Control
        mlCatID = 27
        lblBrideGroom.Text = gsYourName & vbNewLine & "Wedding of " & gsBride & " and " & gsGroom
        ' With no wedding date the countdown line is left out; otherwise it is appended, e.g. with
        ' 40 days left the line ends "(40 days to go)".
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text & vbNewLine & "on " & gsWeddingDate & " (" & glDaysLeft & " days to go)"
        End If
        DisplayData()
        BackColor = Color.FromArgb(255, 240, 245) 'need to do this for text box, combobox - follows backcolor of parent
        ' Only the form's top-level controls are visited, so controls nested inside panels keep
        ' their own colors.
        For Each CurrentControl In Controls 'sets all buttons back to grey
            If TypeOf CurrentControl Is Label Then
                CurrentControl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf CurrentControl Is Panel Then
                CurrentControl.BackColor = Color.FromArgb(255, 240, 245)
            End If
            If TypeOf CurrentControl Is Button Then
                CurrentControl.BackColor = Color.FromArgb(194, 194, 194)
            End If
        Next CurrentControl
    End Sub

    Private Sub frmMisc_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        Dim Response As MsgBoxResult
        Response = MessageBox.Show("Are you sure you wish to exit Confetti and Cake Professional?" & vbNewLine _
        & "Any unsaved work will be lost.", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
        If Response = MsgBoxResult.No Then
            e.Cancel = True
        Else
            End
        End If
    End Sub

    Private Sub DisplayData()
        Dim cn As OleDbConnection
        Dim da As System.Data.OleDb.OleDbDataAdapter
        Dim dt As DataTable
        Dim dr As System.Data.DataRow
        Dim sqltext As String

        Dim connStr As String
        connStr = "Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & gsDBFile & ";" _
        & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        sqltext = "SELECT * FROM " & "Misc;"
        da = New OleDbDataAdapter(sqltext, connStr)
        dt = New DataTable
        Me.mMode = ""
        ' Fill opens and closes the connection itself, so no explicit Open is needed here.
        da.Fill(dt)
        ' Only the first row is used, and an empty table gives blank notes.
        If dt.Rows.Count = 0 Then
            txtNotes.Text = ""
        Else
            dr = dt.Rows(0)
            txtNotes.Text = dr.Item("MiscNotes")
        End If
        ' A read-only text box together with an enabled menu button is view mode, which
        ' btnUpdate_Click undoes.
        txtNotes.ReadOnly = True
        btnMainMenu4.Enabled = True

    End Sub

    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) _
    Handles btnMainMenu4.Click
        frmToDoList.Show()
        frmToDoList.Top = Me.Top
        frmToDoList.Left = Me.Left
        frmToDoList.Width = Me.Width
        frmToDoList.Height = Me.Height
        ' The to-do list form takes this form's position and size before this one is disposed, so
        ' it appears in the same place.
        Me.Dispose()
    End Sub

    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\listinfo.htm")
    End Sub

    Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
        ' Both shared values are set before the preview form is created, so they are in place when
        ' it starts.
        gsReportFile = "misc.rpt"
        gsFormula = ""
        Dim frmP As New frmPreview
        frmP.Show()
    End Sub

    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click

        Dim inscmd As New OleDbCommand
        Dim insstr As String
        Dim cn As Object

        Dim cmd As OleDbCommand
        Dim cmdString As String
        Dim tx As OleDbTransaction = Nothing

        cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" _
        & "Data Source=" & gsDBFile & ";" _
        & "Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Save replaces rather than updates: every Misc row is deleted and one new row is
        ' inserted, so the table holds a single notes row afterward.
        cmdString = "DELETE * FROM Misc"
        cmd = New OleDbCommand(cmdString, cn)
        Try
            cn.Open()
            tx = cn.BeginTransaction()
            ' The delete and insert share one transaction, so a failed insert rolls back and the
            ' deleted rows return.
            inscmd = New OleDbCommand(cmdString, cn, tx)
            inscmd.ExecuteNonQuery()
            insstr = "INSERT INTO Misc" & _
            "(MiscNotes) "
            insstr = insstr & "VALUES (?)"
            cmd = New OleDbCommand(insstr, cn)
            inscmd = New OleDbCommand(insstr, cn, tx)
            ' OLE DB binds ? markers by position, so the parameter name plays no part in matching.
            inscmd.Parameters.AddWithValue("@MiscNotes", txtNotes.Text)
            inscmd.ExecuteNonQuery()
            tx.Commit()
        Catch ex As Exception
            If tx IsNot Nothing Then tx.Rollback()
            MessageBox.Show(ex.Message, "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            ' Leaving here skips the success message and keeps the form in edit mode for a retry,
            ' and Finally still closes the connection.
            Exit Sub
        Finally
            cn.Close()
        End Try
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        Me.mMode = ""
        DisplayData()
        btnUpdate.Visible = True
        btnUpdate.Enabled = True
        btnSave.Enabled = False
        btnSave.Visible = False
    End Sub

    Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
        ' Enters edit mode and disables the menu button, so the form can't be left through that
        ' button before saving.
        txtNotes.ReadOnly = False
        btnUpdate.Visible = False
        btnUpdate.Enabled = False
        btnSave.Enabled = True
        btnSave.Visible = True
        btnMainMenu4.Enabled = False
    End Sub
End Class
