Partial Public Class frmGuests
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    'Placeholder until "Guests screen has no layout (frmGuests InitializeComponent)" lands.
    Private Sub InitializeComponent()
    End Sub

#End Region

End Class
