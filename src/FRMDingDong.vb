Imports System.Data.OleDb

Public Class frmDingDong

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        ' When unticked, nothing is written and the form just closes.
        If chkDontShow.Checked Then
            'Update Record
            Dim cmdSQL As OleDbCommand
            Dim objCon As Object
            Dim Qry As String

            Dim cmdStopReminder As New OleDbCommand
            Dim FileName As String

            ' Any report type other than "Client", including an empty one, switches the reminder
            ' off in the control database instead.
            If gsReportType = "Client" Then 'CLIENT REMINDER
                FileName = gsDBFile
            Else
                FileName = gsCtrlDBFile
            End If

            'Build Connection and Query
            objCon = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & FileName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
            ' Only the Start flag is set to "N"; the reminder row itself is kept.
            Qry = "Update Remind SET " & _
                            "Start = '" & "N" & "' " & _
                            "WHERE ID = ?;"

            cmdSQL = New OleDbCommand(Qry, objCon)

            Try
                objCon.Open()
                cmdStopReminder = New OleDbCommand(Qry, objCon)
                ' OLE DB binds "?" placeholders by position, so the name "@ID" is ignored; the
                ' parameter order must match the query.
                cmdStopReminder.Parameters.AddWithValue("@ID", glReminderID)
                cmdStopReminder.ExecuteNonQuery()
            Finally
                objCon.Close()
            End Try
        End If

        Me.Close()
    End Sub

    Private Sub frmDingDong_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        lblReminder.Text = gsReminderTxt
        lblDueDate.Text = "Reminder due date: " & gsReminderDueDate

        ' The overall form background colour
        Me.BackColor = Color.FromArgb(CType(255, Byte), CType(240, Byte), CType(245, Byte))

        ' Go through the controls on the form and change their background colour to match the form.
        ' This is basically so all the empty labels look the same as the form!
        ' If any other control types need changing add them below in the appropriate places.
        For Each ctrl As Control In Me.Controls
            ' Only direct children of the form are recoloured; controls inside a Panel keep their
            ' own colour.
            If TypeOf ctrl Is Label Then
                ctrl.BackColor = Color.FromArgb(CType(255, Byte), CType(240, Byte), CType(245, Byte))
            End If
            If TypeOf ctrl Is Panel Then
                ctrl.BackColor = Color.FromArgb(CType(255, Byte), CType(240, Byte), CType(245, Byte))
            End If
            If TypeOf ctrl Is Button Then
                ctrl.BackColor = Color.FromArgb(CType(194, Byte), CType(194, Byte), CType(194, Byte))
            End If
        Next
    End Sub

End Class
