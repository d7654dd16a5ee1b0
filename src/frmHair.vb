''' <summary>
''' Configures the inherited frmToDoItem with the fixed constructor arguments "Hair", 18 and
''' "Hairdresser".
''' </summary>
Public Class frmHair
    Inherits frmToDoItem

    Public Sub New()
        MyBase.New("Hair", 18, "Hairdresser")
    End Sub
End Class
