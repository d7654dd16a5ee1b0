'Placeholder until "Missing to-do item screens: Wedding Breakfast, Honeymoon, Hairdresser, Makeup, Rehearsal Dinner" lands.
Public Class frmHair
    Inherits System.Windows.Forms.Form
End Class
