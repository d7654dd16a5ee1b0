Imports System.Reflection
Imports WEDDINGPLANNERS

''' <summary>
''' Opens the client menu's screens (budget planner, checklist, countdown calendar, day planner,
''' suppliers) as the client menu does: the My.Forms default instance, on a new wedding. Also reads
''' what a Print handed to frmPreview, answers Mono's file dialogs and reads what was handed to the
''' desktop's opener.
''' </summary>
Public Module ClientScreens

    Public ReadOnly Wedding As Date = New Date(2029, 6, 16)
    Private ReadOnly Forms As Object = WEDDINGPLANNERS.My.MyProject.Forms
    Private ReadOnly Picks As New Queue(Of String)
    Private mTimer As Timer

    ''' <summary>
    ''' A new wedding (fresh databases, the client Anna &amp; Ben open, as the client menu leaves the
    ''' globals), no screen of an earlier test left, then the screen shown and activated.
    ''' </summary>
    Public Function Open(Of T As Form)(Optional before As Action = Nothing) As T
        Ui.Reset()
        Picks.Clear()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.GetType().Assembly Is GetType(frmMainMenu).Assembly Then f.Hide() : f.Dispose()
        Next
        For Each p In Forms.GetType().GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) Then p.SetValue(Forms, Nothing)
        Next
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben", Wedding)
        gsWeddingDate = Strings.Left(CStr(Wedding), 10)
        glDaysLeft = DateDiff(DateInterval.Day, Today, Wedding)
        gsYourName = "Test Planner"
        gbReturnToMenu = True
        If before IsNot Nothing Then before()
        Dim screen = CType(Forms.GetType().GetProperty(GetType(T).Name).GetValue(Forms), T)
        screen.Show()
        Ui.Pump()
        Activate(screen)
        Return screen
    End Function

    ''' <summary>Xvfb has no window manager to activate a shown form, so Activated is raised as one would.</summary>
    Public Sub Activate(f As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
        Ui.Pump()
    End Sub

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

    ''' <summary>Type into a grid cell as a user would: the cell is entered, edited and left.</summary>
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

    ''' <summary>What the previews open now were given (report, formula, database); they are closed.</summary>
    Public Function Previews() As List(Of String)
        Dim shown As New List(Of String)
        For Each p In Application.OpenForms.OfType(Of frmPreview)().ToList()
            shown.Add(p.CrystalReportViewer1.Controls(0).Text)
            p.Dispose()
        Next
        Return shown
    End Function

    ''' <summary>Answer the next file dialog by typing this path into its file name box and pressing its button.</summary>
    Public Sub Pick(path As String)
        Picks.Enqueue(path)
        If mTimer Is Nothing Then
            mTimer = New Timer With {.Interval = 20}
            AddHandler mTimer.Tick, AddressOf AnswerFileDialog
            mTimer.Start()
        End If
    End Sub

    Private Sub AnswerFileDialog(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Visible AndAlso f.GetType().Name = "DialogForm" AndAlso Picks.Count > 0 Then
                Dim name = f.Controls.OfType(Of ComboBox)().FirstOrDefault(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown)
                name.Text = Picks.Dequeue()
                CType(f.AcceptButton, Button).PerformClick()
            End If
        Next
    End Sub

    ''' <summary>What the action handed to the desktop's opener (stubs/bin/xdg-open logs it in the current folder).</summary>
    Public Function Opened(action As Action) As String
        Dim log = IO.Path.Combine(Environment.CurrentDirectory, "opener.log")
        IO.File.Delete(log)
        action()
        For i = 1 To 100
            If IO.File.Exists(log) Then Exit For
            Threading.Thread.Sleep(20)
        Next
        Threading.Thread.Sleep(50)
        Return If(IO.File.Exists(log), IO.File.ReadAllText(log).TrimEnd().Split({" "c}, 3)(2), "")
    End Function

End Module
