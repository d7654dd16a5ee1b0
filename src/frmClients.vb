' Declares the fields of a Windows Forms client form, along with its constructor and disposal. The
' five public fields at the top are plain variables that any code holding the form can read or
' set, and they start at their type defaults of Nothing, 0 and False. Every control field is
' declared WithEvents, so handler methods can attach to it through Handles clauses. The
' constructor only calls InitializeComponent, and Dispose releases the components container before
' the base Form disposes its own resources.
Imports CrystalDecisions.CrystalReports.Engine
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmClients
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Public fields have no property wrapper, so any caller can change them at any time, with no
    ''' validation or change notification here.
    ''' </summary>
    Public mMode As String
    ''' <summary>
    ''' Defaults to 0 until something assigns it; nothing shown here checks its range.
    ''' </summary>
    Public miDBID As Integer
    Public msInvExp As String
    ''' <summary>
    ''' Both Boolean flags start False on each new instance of the form.
    ''' </summary>
    Public mbStop As Boolean
    Public mbDBCreated As Boolean

    ''' <summary>
    ''' Holds non-control components. It stays Nothing unless something assigns it, which is why
    ''' Dispose tests it before calling Dispose on it.
    ''' </summary>
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' With WithEvents, methods declared with Handles on this field bind automatically. Assigning a
    ''' different object to the field detaches those handlers from the old object and attaches them
    ''' to the new one.
    ''' </summary>
    Friend WithEvents grdDocs As System.Windows.Forms.DataGridView
    ''' <summary>
    ''' Because the dialog is held in a field, one instance keeps property values such as FileName
    ''' between its ShowDialog calls. The same applies to SaveFileDialog1 below.
    ''' </summary>
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents btnSelectFile As System.Windows.Forms.Button
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents txtDocDes As System.Windows.Forms.TextBox
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents txtFilePath As System.Windows.Forms.TextBox
    Friend WithEvents btnViewDoc As System.Windows.Forms.Button
    Friend WithEvents btnDeleteDoc As System.Windows.Forms.Button
    Friend WithEvents btnSaveDoc As System.Windows.Forms.Button
    Friend WithEvents pnlExport As System.Windows.Forms.Panel
    Friend WithEvents radExpAll As System.Windows.Forms.RadioButton
    Friend WithEvents radExpNam As System.Windows.Forms.RadioButton
    Friend WithEvents Label23 As System.Windows.Forms.Label
    Friend WithEvents Label24 As System.Windows.Forms.Label
    Friend WithEvents Label25 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents btnBack5 As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu6 As System.Windows.Forms.Button
    ''' <summary>
    ''' HelpProvider1 and ToolTip1 add help text and tooltip text to other controls rather than
    ''' appearing as visible controls themselves.
    ''' </summary>
    Friend WithEvents HelpProvider1 As System.Windows.Forms.HelpProvider
    Friend WithEvents SaveFileDialog1 As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblWeddingDate As System.Windows.Forms.Label
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents radActCli As System.Windows.Forms.RadioButton
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents btnPrintSup As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtGroom As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtBride As System.Windows.Forms.TextBox
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents txtMob As System.Windows.Forms.TextBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents txtTel2 As System.Windows.Forms.TextBox
    Friend WithEvents datOriDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents datWedding As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label28 As System.Windows.Forms.Label
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cboStatus As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboCampaign As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtNotes As System.Windows.Forms.TextBox
    Friend WithEvents datConSig As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents datConSen As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtBudget As System.Windows.Forms.TextBox
    Friend WithEvents chkActive As System.Windows.Forms.CheckBox
    Friend WithEvents radLea As System.Windows.Forms.RadioButton
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents radOve As System.Windows.Forms.RadioButton
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents radUnp As System.Windows.Forms.RadioButton
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents radTot As System.Windows.Forms.RadioButton
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents radUns As System.Windows.Forms.RadioButton
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents btnCreateDB As System.Windows.Forms.Button
    Friend WithEvents optProspects As System.Windows.Forms.RadioButton
    Friend WithEvents optActive As System.Windows.Forms.RadioButton
    Friend WithEvents optAll As System.Windows.Forms.RadioButton
    Friend WithEvents lblProspects As System.Windows.Forms.Label
    Friend WithEvents lblActive As System.Windows.Forms.Label
    Friend WithEvents btnTimesheet As System.Windows.Forms.Button
    Friend WithEvents grdTimesheet As System.Windows.Forms.DataGridView
    Friend WithEvents lblContractsPending As System.Windows.Forms.Label
    Friend WithEvents btnUpdateTimesheet As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLineTimesheet As System.Windows.Forms.Button
    Friend WithEvents pnlExpInv As System.Windows.Forms.Panel
    Friend WithEvents btnAttFil2 As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu7 As System.Windows.Forms.Button
    Friend WithEvents lblCliNam As System.Windows.Forms.Label
    Friend WithEvents btnPrtExp As System.Windows.Forms.Button
    Friend WithEvents btnPrtInv As System.Windows.Forms.Button
    Friend WithEvents lblTotExp As System.Windows.Forms.Label
    Friend WithEvents lblTotInv As System.Windows.Forms.Label
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents lblInvoices As System.Windows.Forms.Label
    Friend WithEvents grdExp As System.Windows.Forms.DataGridView
    Friend WithEvents grdInv As System.Windows.Forms.DataGridView
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents lblProLos As System.Windows.Forms.Label
    Friend WithEvents btnUpdate As System.Windows.Forms.Button
    Friend WithEvents btnSaveInvExp As System.Windows.Forms.Button
    Friend WithEvents btnDeleteLine As System.Windows.Forms.Button
    Friend WithEvents btnBack1 As System.Windows.Forms.Button
    Friend WithEvents btnCancelUpdate As System.Windows.Forms.Button
    Friend WithEvents radGen As System.Windows.Forms.RadioButton
    Friend WithEvents Label7 As System.Windows.Forms.Label

    ''' <summary>
    ''' DebuggerNonUserCode makes the debugger step over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Overrides Form.Dispose. Callers reach it through the public Dispose or Close, and the
    ''' finalizer path calls it with disposing set to False.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes sure MyBase.Dispose runs even if disposing the components container
        ' throws, so the Form's window handle and child controls are still released.
        Try
            ' When disposing is False, the call comes from finalization, so other managed objects
            ' are left alone. AndAlso also skips the call when components was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Passing disposing through unchanged lets the base Form apply the same distinction
            ' between explicit disposal and finalization.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
