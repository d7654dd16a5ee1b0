'Placeholder until "Reminder screens (frmReminders, frmRemindersCompany)" lands.
Public Class frmReminders
    Inherits System.Windows.Forms.Form
End Class
