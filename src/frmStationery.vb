' Declares the controls of a Windows Forms dialog, along with how the form is built and torn down.
' Most text boxes come in pairs, a Num box beside a Des box with a label for each pair. A date
' picker sits with a check box, three radio buttons sit together, and Delete, Cancel and Update
' buttons complete the set. Every control is declared WithEvents, so Handles clauses in the class
' can wire up their events. Two public fields let calling code pass values into the form.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmStationery
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents txtDelWho As System.Windows.Forms.TextBox
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents datDelDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents chkDelDat As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents txtPlaceDes As System.Windows.Forms.TextBox
    Friend WithEvents txtPlaceNum As System.Windows.Forms.TextBox
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents txtOtherDes As System.Windows.Forms.TextBox
    Friend WithEvents txtOtherNum As System.Windows.Forms.TextBox
    Friend WithEvents Label40 As System.Windows.Forms.Label
    Friend WithEvents txtThankDes As System.Windows.Forms.TextBox
    Friend WithEvents txtThankNum As System.Windows.Forms.TextBox
    Friend WithEvents Label41 As System.Windows.Forms.Label
    Friend WithEvents txtOOSDes As System.Windows.Forms.TextBox
    Friend WithEvents txtOOSNum As System.Windows.Forms.TextBox
    Friend WithEvents Label34 As System.Windows.Forms.Label
    Friend WithEvents txtEInvDes As System.Windows.Forms.TextBox
    Friend WithEvents txtEInvNum As System.Windows.Forms.TextBox
    Friend WithEvents Label35 As System.Windows.Forms.Label
    Friend WithEvents txtMenuDes As System.Windows.Forms.TextBox
    Friend WithEvents txtMenuNum As System.Windows.Forms.TextBox
    Friend WithEvents Label32 As System.Windows.Forms.Label
    Friend WithEvents txtInvDes As System.Windows.Forms.TextBox
    Friend WithEvents txtInvNum As System.Windows.Forms.TextBox
    Friend WithEvents Label33 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents txtTableDes As System.Windows.Forms.TextBox
    Friend WithEvents txtTableNum As System.Windows.Forms.TextBox
    Friend WithEvents Label31 As System.Windows.Forms.Label
    Friend WithEvents Label26 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txtKeepDatDes As System.Windows.Forms.TextBox
    Friend WithEvents txtKeepDatNum As System.Windows.Forms.TextBox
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
    ''' These public fields start with default values: the String is Nothing and the Long is 0 until
    ''' code outside the form assigns them.
    ''' </summary>
    Public mMode As String
    Public mlCatID As Long

    ''' <summary>
    ''' InitializeComponent has to run before any control is used, because every WithEvents field
    ''' above stays Nothing until it is assigned.
    ''' </summary>
    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally means the base Form still releases its handle and child controls even if
        ' disposing the components container throws.
        Try
            ' The container is disposed only on an explicit Dispose (disposing True) and only when
            ' it was created, since components may still be Nothing.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
