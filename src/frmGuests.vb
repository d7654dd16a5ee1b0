' Declares the controls of a Windows Forms window (labels, combo boxes, text boxes, a check box,
' radio buttons, buttons and panels) along with a public mode string, and provides the form's
' construction and teardown. The constructor calls InitializeComponent, which creates and lays out
' these controls. Dispose releases the designer's component container before the base form cleans
' up its own resources. Event handling for the WithEvents fields is attached through Handles
' clauses elsewhere in the partial class.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmGuests
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets other parts of this partial class attach handlers with Handles clauses.
    ''' Replacing one of these fields with a new control moves those handlers to the new control
    ''' automatically.
    ''' </summary>
    Friend WithEvents lblBreakfast As System.Windows.Forms.Label
    Friend WithEvents lblCeremony As System.Windows.Forms.Label
    Friend WithEvents lblBabies As System.Windows.Forms.Label
    Friend WithEvents lblChildren As System.Windows.Forms.Label
    Friend WithEvents lblAdults As System.Windows.Forms.Label
    Friend WithEvents lblRSVPsPending As System.Windows.Forms.Label
    Friend WithEvents lblWeddingDate As System.Windows.Forms.Label
    Friend WithEvents lblBrideGroom As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboFriend As System.Windows.Forms.ComboBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents txtTit As System.Windows.Forms.TextBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents cboBaby As System.Windows.Forms.ComboBox
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents cboChild As System.Windows.Forms.ComboBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents cboHead As System.Windows.Forms.ComboBox
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents cboGender As System.Windows.Forms.ComboBox
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents cboAccom As System.Windows.Forms.ComboBox
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label27 As System.Windows.Forms.Label
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtOth As System.Windows.Forms.TextBox
    Friend WithEvents cboVegan As System.Windows.Forms.ComboBox
    Friend WithEvents Label38 As System.Windows.Forms.Label
    Friend WithEvents cboVeget As System.Windows.Forms.ComboBox
    Friend WithEvents Label39 As System.Windows.Forms.Label
    Friend WithEvents Label37 As System.Windows.Forms.Label
    Friend WithEvents cboRec As System.Windows.Forms.ComboBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents cboBrek As System.Windows.Forms.ComboBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents cboCer As System.Windows.Forms.ComboBox
    Friend WithEvents Label36 As System.Windows.Forms.Label
    Friend WithEvents cboRehDin As System.Windows.Forms.ComboBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents cboReh As System.Windows.Forms.ComboBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents cboStag As System.Windows.Forms.ComboBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents cboHen As System.Windows.Forms.ComboBox
    Friend WithEvents Label28 As System.Windows.Forms.Label
    ''' <summary>
    ''' This is the only check box on the form. The other yes/no style inputs are combo boxes, so
    ''' their values are read as selected items rather than as checked states.
    ''' </summary>
    Friend WithEvents chkAttending As System.Windows.Forms.CheckBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    ''' <summary>
    ''' The panels group related controls so that a whole group can be shown, hidden or moved as one
    ''' unit by changing the panel alone.
    ''' </summary>
    Friend WithEvents pnlTableSetup As System.Windows.Forms.Panel
    Friend WithEvents Label45 As System.Windows.Forms.Label
    Friend WithEvents btnNext As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu5 As System.Windows.Forms.Button
    Friend WithEvents pnlSeatingPlan As System.Windows.Forms.Panel
    Friend WithEvents Label46 As System.Windows.Forms.Label
    Friend WithEvents btnBack4 As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu7 As System.Windows.Forms.Button
    Friend WithEvents pnlSeatingPlanReports As System.Windows.Forms.Panel
    Friend WithEvents radSeat As System.Windows.Forms.RadioButton
    Friend WithEvents radUnseat As System.Windows.Forms.RadioButton
    Friend WithEvents Label42 As System.Windows.Forms.Label
    Friend WithEvents Label43 As System.Windows.Forms.Label
    Friend WithEvents Label44 As System.Windows.Forms.Label
    Friend WithEvents btnBack9 As System.Windows.Forms.Button
    Friend WithEvents btnPrintSeatPlan As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu9 As System.Windows.Forms.Button
    Friend WithEvents Label47 As System.Windows.Forms.Label
    Friend WithEvents pnlSeatingPlanNotes As System.Windows.Forms.Panel
    Friend WithEvents btnPrintSeatNotes As System.Windows.Forms.Button
    Friend WithEvents btnMainMenu8 As System.Windows.Forms.Button
    Friend WithEvents txtSeatPlanNotes As System.Windows.Forms.TextBox
    Friend WithEvents Label49 As System.Windows.Forms.Label
    Friend WithEvents btnSaveSeatNotes As System.Windows.Forms.Button
    Friend WithEvents Label68 As System.Windows.Forms.Label
    Friend WithEvents txtGstRole As System.Windows.Forms.TextBox

    ''' <summary>
    ''' Holds a mode string that is set and read by code outside these declarations. It has no
    ''' initial value, so it is Nothing until assigned, and any comparison must allow for that.
    ''' </summary>
    Public mMode As String

    ''' <summary>
    ''' The DebuggerNonUserCode attribute makes the debugger step over this constructor by default.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block ensures that the base form is disposed even if disposing the component
        ' container throws.
        Try
            ' When disposing is False, the call comes from finalization, and managed objects such
            ' as the container must not be touched. The null check covers forms where no component
            ' ever created the container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base form disposes its child controls and window handle, so this call must run
            ' on both the True and False paths.
            MyBase.Dispose(disposing)
        End Try
    End Sub
End Class
