Partial Class frmSupplierDirectory
    Inherits System.Windows.Forms.Form

End Class
