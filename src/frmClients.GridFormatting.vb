Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared

Partial Public Class frmClients
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the displayed text changes; the bound data keeps the placeholder.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting
        'Overview            : This event is used for format and associating values.
        'Param sender        : Control triggering this event
        'Param e             : Properties associated with this event

        If e.ColumnIndex = 4 Or e.ColumnIndex = 5 Then
            ' Only the first ten characters are compared, so a placeholder that carries a time
            ' part is blanked too.
            If Microsoft.VisualBasic.Left(e.Value, 10) = "01/01/1980" Then
                'A placeholder date is shown as blank
                e.Value = ""
            Else
                'Overview    : Otherwise it should return whatever the value is.
                e.Value = e.Value
            End If
        End If
    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick
    End Sub

#Region "Functions & Procedures"
    'ADD: Grid formatting
    Private Sub grdTimesheet_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles grdTimesheet.CellFormatting
        If e.ColumnIndex = 2 Then
            'Ensure that the amount is not empty
            If Not IsNumeric(e.Value) Then e.Value = "0.00"
            ' Non-numeric values were already set to "0.00", which equals 0 here, so empty amounts
            ' also end in this branch.
            If e.Value IsNot Nothing AndAlso e.Value = 0 Then

                e.Value = "0.00"

            Else
                ' Always two decimals, e.g. 12.5 shows as 12.50.
                e.Value = FormatNumber(e.Value, 2)
            End If
        End If
    End Sub

#End Region

End Class
