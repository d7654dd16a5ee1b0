'Placeholder until "Costs screen (frmCosts)" lands.
Public Class frmCosts
    Inherits System.Windows.Forms.Form
End Class
