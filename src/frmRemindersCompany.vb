''' <summary>
''' Company reminders: the screen of frmReminders on table Remind in the control database.
''' </summary>
Public Class frmRemindersCompany

    Protected Overrides Function ReportType() As String
        Return "Company"
    End Function

End Class
