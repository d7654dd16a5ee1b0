'Stands in for System.Windows.Forms.DataGridView on the grids where lines are typed into the new row
'of a bound DataTable. Mono 6.8's grid gets this wrong: entering the new row calls AddNew twice,
'leaves an empty line in the table and puts the typed text on a grid row of its own; committing a
'new line adds a second grid row for it; and after the grid was scrolled right, clearing its columns
'leaves its first shown column past the end, so the next paint throws. On Mono this grid begins the
'line in the table itself when an edit starts in the new row, drops the extra grid row once that line
'is committed, and goes back to its first column when its columns are cleared. On .NET it is the
'plain grid.
Public Class MonoSafeDataGridView
    Inherits DataGridView

    Private Shared ReadOnly IsMono As Boolean = Type.GetType("Mono.Runtime") IsNot Nothing
    Private mLine As DataRowView

    Private ReadOnly Property Lines() As CurrencyManager
        Get
            Return CType(BindingContext(DataSource, DataMember), CurrencyManager)
        End Get
    End Property

    Protected Overrides Sub OnUserAddedRow(ByVal e As DataGridViewRowEventArgs)
        If IsMono AndAlso DataSource IsNot Nothing Then
            'Mono has moved the current cell to the last line: it goes back to the new row.
            If CurrentCell IsNot Nothing AndAlso CurrentCell.RowIndex <> NewRowIndex Then CurrentCell = Rows(NewRowIndex).Cells(CurrentCell.ColumnIndex)
            Exit Sub
        End If
        MyBase.OnUserAddedRow(e)
    End Sub

    Protected Overrides Sub OnCellBeginEdit(ByVal e As DataGridViewCellCancelEventArgs)
        If IsMono AndAlso DataSource IsNot Nothing AndAlso e.RowIndex = NewRowIndex Then
            'The new line is begun at the end of the table's view, as .NET does, and edited there.
            mLine = CType(Lines.List, DataView).AddNew()
            e.Cancel = True
            CurrentCell = Rows(Lines.Count - 1).Cells(e.ColumnIndex)
            BeginEdit(True)
            Exit Sub
        End If
        MyBase.OnCellBeginEdit(e)
    End Sub

    Protected Overrides Sub OnCurrentCellChanged(ByVal e As EventArgs)
        MyBase.OnCurrentCellChanged(e)
        'The line begun here, once committed, has been given a second, empty grid row before the new row.
        If mLine IsNot Nothing AndAlso Not mLine.IsNew Then
            mLine = Nothing
            If Rows.Count > Lines.Count + 1 Then Rows.RemoveAt(Lines.Count)
        End If
    End Sub

    Protected Overrides Sub OnRowsRemoved(ByVal e As DataGridViewRowsRemovedEventArgs)
        MyBase.OnRowsRemoved(e)
        'Columns.Clear() empties the rows too: Mono's first shown column goes back to the first one.
        If IsMono AndAlso ColumnCount = 0 Then
            GetType(DataGridView).GetField("first_col_index", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(Me, 0)
            HorizontalScrollBar.Value = 0
        End If
    End Sub

End Class
