Partial Class frmStationery
    Inherits System.Windows.Forms.Form
#Region "Windows Form Designer generated code "

    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents picBoxHELP As System.Windows.Forms.PictureBox
    Friend WithEvents pnlReports As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu2 As System.Windows.Forms.Button
    Friend WithEvents btnBack As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents pnlNotes As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu4 As System.Windows.Forms.Button
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label29 As System.Windows.Forms.Label
    Friend WithEvents btnSaveNotes As System.Windows.Forms.Button
    Friend WithEvents btnBack3 As System.Windows.Forms.Button
    Friend WithEvents Label30 As System.Windows.Forms.Label
    Friend WithEvents btnPrintNotes As System.Windows.Forms.Button
    Friend WithEvents lblSupNam As System.Windows.Forms.Label
    Friend WithEvents pnlAttach As System.Windows.Forms.Panel
    Friend WithEvents lblSupNam2 As System.Windows.Forms.Label
    Friend WithEvents btnMainMenu5 As System.Windows.Forms.Button
    Friend WithEvents btnBack4 As System.Windows.Forms.Button
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents grdDocs As System.Windows.Forms.DataGridView
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDocDes As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnViewDoc As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDoc As System.Windows.Forms.Button
    Friend WithEvents btnSaveDoc As System.Windows.Forms.Button
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblWeddingDate As System.Windows.Forms.Label
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnMainMenu As System.Windows.Forms.Button
    Friend WithEvents btnReports As System.Windows.Forms.Button
    Friend WithEvents btnAttFil As System.Windows.Forms.Button
    Friend WithEvents btnSuppliers As System.Windows.Forms.Button
    Friend WithEvents btnCosts As System.Windows.Forms.Button
    Friend WithEvents btnNot As System.Windows.Forms.Button
    Friend WithEvents pnlToDoItem As System.Windows.Forms.Panel
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboSupplier As System.Windows.Forms.ComboBox
    Friend WithEvents datBkCon As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkBkCon As System.Windows.Forms.CheckBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents datProvBkDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkProvBkDat As System.Windows.Forms.CheckBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents datConDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkConDat As System.Windows.Forms.CheckBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents cboDelCol As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtDelInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
#End Region

End Class
