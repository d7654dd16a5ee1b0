' Partial Windows Forms class that declares the form's controls: paired Des and Num text boxes for
' several items, a delivery date picker with a checkbox, a text box beside them, three radio
' buttons and Update, Cancel and Delete buttons. Two public fields, mMode and mlCatID, let a
' caller set values on an instance. The constructor runs InitializeComponent. Dispose releases the
' components container before handing off to the base Form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFlowers
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets methods with Handles clauses on these controls attach automatically, and
    ''' assigning a new control to the field rewires those handlers.
    ''' </summary>
    Friend WithEvents txtDelWho As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents datDelDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkDelDat As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPewDes As System.Windows.Forms.TextBox
    Friend WithEvents txtPewNum As System.Windows.Forms.TextBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents txtRegDes As System.Windows.Forms.TextBox
    Friend WithEvents txtRegNum As System.Windows.Forms.TextBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents txtAltarDes As System.Windows.Forms.TextBox
    Friend WithEvents txtAltarNum As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtButDes As System.Windows.Forms.TextBox
    Friend WithEvents txtButNum As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtCakeDes As System.Windows.Forms.TextBox
    Friend WithEvents txtCakeNum As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtFGPosDes As System.Windows.Forms.TextBox
    Friend WithEvents txtFGPosNum As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtTableDes As System.Windows.Forms.TextBox
    Friend WithEvents txtTableNum As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtBMBouDes As System.Windows.Forms.TextBox
    Friend WithEvents txtBMBouNum As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtRecDes As System.Windows.Forms.TextBox
    Friend WithEvents txtRecNum As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtBBouDes As System.Windows.Forms.TextBox
    Friend WithEvents txtBBouNum As System.Windows.Forms.TextBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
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
    ''' Public and uninitialized, so mMode is Nothing until a caller assigns it.
    ''' </summary>
    Public mMode As String
    ''' <summary>
    ''' A VB Long is 64-bit, and this defaults to 0 until set.
    ''' </summary>
    Public mlCatID As Long

    ''' <summary>
    ''' Every WithEvents field starts as Nothing, so code that touches a control belongs after the
    ''' InitializeComponent call, not before it.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block makes MyBase.Dispose run even if disposing the container throws.
        Try
            ' When disposing is False the call comes from finalization, and other managed objects
            ' must not be touched. The null check covers a form that never created a container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The same disposing flag is passed on so the base Form follows the matching cleanup
            ' path.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
