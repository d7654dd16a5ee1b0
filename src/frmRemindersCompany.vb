'Placeholder until "Reminder screens (frmReminders, frmRemindersCompany)" lands.
Public Class frmRemindersCompany
    Inherits System.Windows.Forms.Form
End Class
