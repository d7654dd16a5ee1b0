''' <summary>
''' Builds a to-do item screen by passing fixed arguments to the frmToDoItem constructor.
''' </summary>
Public Class frmMakeup
    Inherits frmToDoItem

    Public Sub New()
        MyBase.New("Makeup", 19, "Makeup")
    End Sub
End Class
