'Placeholder until "Report preview (frmPreview) on a Crystal Reports stand-in, and the desktop's opener" lands.
Public Class frmPreview
    Inherits System.Windows.Forms.Form
End Class
