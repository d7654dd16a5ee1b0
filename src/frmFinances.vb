' Windows Forms designer half of a partial form class whose constructor builds its controls
' through InitializeComponent and whose Dispose releases the designer's component container before
' the base form. Controls are declared WithEvents so handler methods can bind to their events with
' Handles clauses. Three public fields hold form state that other code can read or assign
' directly.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmFinances
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base Dispose run even if disposing the container throws.
        Try
            ' The container is disposed only on explicit disposal (disposing True), not from the
            ' finalizer, and only when it exists.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Because of WithEvents, assigning a different control to one of these fields moves its
    ''' Handles-bound handlers to the new control.
    ''' </summary>
    Friend WithEvents optUnpInv As System.Windows.Forms.RadioButton
    Friend WithEvents datInvToDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents datInvFromDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents datExpToDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents datExpFromDat As System.Windows.Forms.DateTimePicker
    Friend WithEvents lblAndInv As System.Windows.Forms.Label
    Friend WithEvents lblAndExp As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents lblAndTim As System.Windows.Forms.Label
    Friend WithEvents datTimTo As System.Windows.Forms.DateTimePicker
    Friend WithEvents datTimFrom As System.Windows.Forms.DateTimePicker
    Friend WithEvents optTimDatBet As System.Windows.Forms.RadioButton
    Friend WithEvents optTimAllTim As System.Windows.Forms.RadioButton
    Friend WithEvents btnAddCompanyExpense As System.Windows.Forms.Button
    Friend WithEvents pnlCompanyExpense As System.Windows.Forms.Panel
    Friend WithEvents btnMainMenu3 As System.Windows.Forms.Button
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents txtInvExpNot As System.Windows.Forms.TextBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents txtInvExpVal As System.Windows.Forms.TextBox
    Friend WithEvents btnBack5 As System.Windows.Forms.Button
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents btnSave As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents datExpDat As System.Windows.Forms.DateTimePicker

    ''' <summary>
    ''' Plain fields with no validation: miDBID starts at 0 and both strings start as Nothing until
    ''' something assigns them.
    ''' </summary>
    Public mMode As String
    Public miDBID As Integer

    Public msInvExp As String
End Class
