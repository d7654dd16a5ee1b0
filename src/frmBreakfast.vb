''' <summary>
''' A frmToDoItem form whose constructor passes three fixed breakfast values to its base form.
''' </summary>
Public Class frmBreakfast
    Inherits frmToDoItem

    Public Sub New()
        MyBase.New("Breakfast", 3, "Wedding Breakfast")
    End Sub
End Class
