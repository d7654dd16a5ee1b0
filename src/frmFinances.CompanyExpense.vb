' Inserts one expense row from the company-expense panel into the Jet database at gsCtrlDBFile,
' then shows the clients panel and calls DisplayData.
Imports System.Data.OleDb
Partial Public Class frmFinances
    Inherits System.Windows.Forms.Form

    Private Sub btnSave_Click(ByVal sender As System.Object, _
       ByVal e As System.EventArgs) _
       Handles btnSave.Click
        'db command object
        Dim dbCommand As New OleDbCommand
        Dim sInsertQuery As String
        Dim dbConnection = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" _
        & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        'insert data statement
        sInsertQuery = "INSERT INTO Expenses (DBID, InvExpDat, InvExpVal, " _
        & "InvExpNot)" _
        & " VALUES (" _
        & "0" _
        & ",?,?,?);"
        Dim dbInsertCommand As New OleDbCommand(sInsertQuery, dbConnection)
        dbConnection.Open()
        Try
        dbCommand = New OleDbCommand(sInsertQuery, dbConnection)
        ' OleDb binds the ? placeholders by position, so these must stay in the order InvExpDat,
        ' InvExpVal, InvExpNot; .Date drops the time of day.
        dbCommand.Parameters.AddWithValue("?", datExpDat.Value.Date)
        dbCommand.Parameters.AddWithValue("?", txtInvExpVal.Text)
        dbCommand.Parameters.AddWithValue("?", txtInvExpNot.Text)
        dbCommand.ExecuteNonQuery()
        Finally
        ' Closing in Finally releases the connection even when ExecuteNonQuery throws; the
        ' exception still propagates, so the success message and panel switch are skipped.
        dbConnection.Close()
        End Try
        MessageBox.Show("Data saved successfully", _
            "Confetti and Cake Professional", _
        MessageBoxButtons.OK, MessageBoxIcon.None)
        ' Runs only after a successful insert, swapping the visible panel back to clients.
        pnlClients.Visible = True
        pnlClients.BringToFront()
        pnlCompanyExpense.Visible = False
        DisplayData()
    End Sub

End Class
