' Designer-generated half of a Windows Forms form: it declares the form's labels, combo boxes,
' text boxes, date pickers, check boxes, radio buttons and buttons as fields, along with two
' public fields a caller can set. The constructor calls InitializeComponent, which has to run
' before any of these control fields are used. Dispose first releases the components container and
' then the base form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMaleWear
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Each control is declared WithEvents so event handlers can attach to it with Handles clauses,
    ''' and Friend lets other code in the same assembly reach it.
    ''' </summary>
    Friend WithEvents Label51 As System.Windows.Forms.Label
    ''' <summary>
    ''' The controls repeat a pattern: a label, then one combo box and usually two text boxes.
    ''' </summary>
    Friend WithEvents cboFotGHB As System.Windows.Forms.ComboBox
    Friend WithEvents txtFotGNum As System.Windows.Forms.TextBox
    Friend WithEvents txtFotGDes As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboFotBHB As System.Windows.Forms.ComboBox
    Friend WithEvents txtFotBNum As System.Windows.Forms.TextBox
    Friend WithEvents txtFotBDes As System.Windows.Forms.TextBox
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents cboBMHB As System.Windows.Forms.ComboBox
    Friend WithEvents txtBMNum As System.Windows.Forms.TextBox
    Friend WithEvents txtBMDes As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboGroomHB As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Each date picker is declared next to a check box of its own.
    ''' </summary>
    Friend WithEvents datPurDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkPurDat As System.Windows.Forms.CheckBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents datFitDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkFitDat As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cboOtherHB As System.Windows.Forms.ComboBox
    Friend WithEvents txtOtherNum As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherDes As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents cboUsherHB As System.Windows.Forms.ComboBox
    Friend WithEvents txtUsherNum As System.Windows.Forms.TextBox
    Friend WithEvents txtUsherDes As System.Windows.Forms.TextBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents txtRetWho As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboDelCol As System.Windows.Forms.ComboBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtDelInfo As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtDelWho As System.Windows.Forms.TextBox
    Friend WithEvents Label15 As System.Windows.Forms.Label
    ''' <summary>
    ''' Radio buttons that share a parent container are mutually exclusive, so only one of them can
    ''' be checked at a time.
    ''' </summary>
    Friend WithEvents rad3 As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents rad1 As System.Windows.Forms.RadioButton
    Friend WithEvents rad2 As System.Windows.Forms.RadioButton
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents btnUpdate As System.Windows.Forms.Button

    ''' <summary>
    ''' These are plain public fields, so they hold Nothing and 0 until a caller assigns them.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes sure the base form is disposed even if disposing the container
        ' throws.
        Try
            ' The container is disposed only when disposing is True and the container exists;
            ' AndAlso skips the Nothing check when disposing is False.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
