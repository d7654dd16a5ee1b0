Imports System.Reflection
Imports WEDDINGPLANNERS

''' <summary>
''' Opens the client menu's screens (budget planner, checklist, countdown calendar, day planner,
''' suppliers) as the client menu does: the My.Forms default instance shown on an open client. Also
''' types into grid cells and clicks where a button shows on the screen.
''' </summary>
Public Module ClientScreens

    Public ReadOnly Wedding As Date = New Date(2029, 6, 16)
    Private ReadOnly Forms As Object = WEDDINGPLANNERS.My.MyProject.Forms

    ''' <summary>
    ''' A new wedding (fresh databases, the client Anna &amp; Ben on 16/06/2029 open with the globals the
    ''' client menu leaves), no screen of an earlier test left, what the client's database should hold
    ''' besides added by the given action, then the screen shown and focused.
    ''' (Session.OpenClient cannot yet reach the client menu on main: the list is empty after Skip.)
    ''' </summary>
    Public Function Open(Of T As Form)(Optional prepare As Action = Nothing) As T
        Ui.Reset()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Hide()
            f.Dispose()
        Next
        For Each p In Forms.GetType().GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) Then p.SetValue(Forms, Nothing)
        Next
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben", Wedding)
        gsWeddingDate = Strings.Left(CStr(Wedding), 10)
        glDaysLeft = DateDiff(DateInterval.Day, Today, Wedding)
        gsYourName = Session.YourName
        glSupID = 0 : glCatID = 0 : gbReturnToMenu = True
        If prepare IsNot Nothing Then prepare()
        Dim screen = CType(Forms.GetType().GetProperty(GetType(T).Name).GetValue(Forms), T)
        screen.Show()
        ToDo.Focus(screen)
        Return screen
    End Function

    ''' <summary>Raise a control's event through its protected On... method, e.g. a grid's OnCellDoubleClick.</summary>
    Public Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Ui.Pump()
    End Sub

    ''' <summary>Double-click a grid cell as a user would.</summary>
    Public Sub DoubleClickCell(grid As DataGridView, row As Integer, column As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        Raise(grid, "OnCellDoubleClick", New DataGridViewCellEventArgs(column, row))
    End Sub

    ''' <summary>Type into a grid cell as a user would: the cell is entered and edited.</summary>
    Public Sub Type(grid As DataGridView, row As Integer, column As Integer, text As String)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        grid.BeginEdit(True)
        grid.EditingControl.Text = text
        grid.NotifyCurrentCellDirty(True)
        grid.EndEdit()
        Ui.Pump()
    End Sub

    ''' <summary>Click where the button is on the screen: whatever visible control lies on top there gets the click.</summary>
    Public Sub ClickAt(b As Button)
        Dim onTop = b.Parent.GetChildAtPoint(New Drawing.Point(b.Left + b.Width \ 2, b.Top + b.Height \ 2), GetChildAtPointSkip.Invisible)
        Ui.Click(CType(onTop, Button))
    End Sub

End Module
