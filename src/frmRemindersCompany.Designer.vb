<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmRemindersCompany
    Inherits frmReminders

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.Text = "Company Reminders"
        '
        'frmRemindersCompany
        '
        Me.Name = "frmRemindersCompany"
        Me.Text = "Confetti and Cake Professional - Company Reminders"
        Me.ResumeLayout(False)

    End Sub
End Class
