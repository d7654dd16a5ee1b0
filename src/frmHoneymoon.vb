''' <summary>
''' Configures the inherited frmToDoItem with the fixed constructor arguments "Honeymoon", 6 and
''' "Honeymoon".
''' </summary>
Public Class frmHoneymoon
    Inherits frmToDoItem

    Public Sub New()
        MyBase.New("Honeymoon", 6, "Honeymoon")
    End Sub
End Class
