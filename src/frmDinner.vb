''' <summary>
''' All of its behaviour comes from frmToDoItem, built with three fixed constructor arguments.
''' </summary>
Public Class frmDinner
    Inherits frmToDoItem

    Public Sub New()
        MyBase.New("Dinner", 26, "Rehearsal Dinner")
    End Sub
End Class
