Imports System.Reflection
Imports WEDDINGPLANNERS

''' <summary>
''' Drives the to-do list and its item screens as a user would: the list is opened as the main menu
''' opens it, a screen by clicking its entry, and Mono's file dialog is answered with a
''' chosen file. The screens' controls are Friend, so they are reached by name.
''' </summary>
Public Module ToDo

    ''' <summary>The two suppliers of the wedding, in the order the supplier lists show them.</summary>
    Public ReadOnly SupplierNames As String() = {"Abbey Events", "Sugar Bakery"}

    Private ReadOnly Forms As Object = WEDDINGPLANNERS.My.MyProject.Forms
    Private mAnswer As Tuple(Of FileDialog, String)
    Private mTimer As Timer

    ''' <summary>
    ''' A new client with two suppliers and its To Do List shown as the main menu shows it, with no
    ''' form of an earlier test left; what the databases should hold besides is added by the given
    ''' action before the list opens. (Session.OpenClient, the way from the program's start, does
    ''' not reach a client yet: the client list stays empty after a restart.)
    ''' </summary>
    Public Function OpenList(Optional prepare As Action = Nothing) As frmToDoList
        Ui.Reset()
        CloseForms()
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben")
        For Each name In SupplierNames
            TestDb.Execute(gsDBFile, "INSERT INTO Suppliers (SupNam, CatID) VALUES (?, 0)", name)
        Next
        If prepare IsNot Nothing Then prepare()
        Dim list = WEDDINGPLANNERS.My.MyProject.Forms.frmToDoList
        list.Show()
        Ui.Pump()
        Return list
    End Function

    ''' <summary>Close every form, shown or hidden, so that none is left to take the focus later.</summary>
    Public Sub CloseForms()
        For Each f In Application.OpenForms.Cast(Of Form)().ToList()
            f.Hide()
            f.Dispose()
        Next
        For Each p In Forms.GetType().GetProperties()
            If GetType(Form).IsAssignableFrom(p.PropertyType) Then p.SetValue(Forms, Nothing)
        Next
    End Sub

    ''' <summary>The program's default instance of a form, by its class name.</summary>
    Public Function Screen(name As String) As Form
        Return CType(Forms.GetType().GetProperty(name).GetValue(Forms), Form)
    End Function

    ''' <summary>A control of a form, by its name.</summary>
    Public Function Ctl(Of T As Control)(f As Control, name As String) As T
        Return CType(f.Controls.Find(name, True).Single(), T)
    End Function

    ''' <summary>A component of a form that is not a control (a dialog), by its name.</summary>
    Public Function Part(Of T)(f As Form, name As String) As T
        Return CType(f.GetType().GetProperty(name, BindingFlags.NonPublic Or BindingFlags.Public Or BindingFlags.Instance).GetValue(f), T)
    End Function

    ''' <summary>Click an entry of the to-do list; gives the screen it opened.</summary>
    Public Function OpenScreen(list As frmToDoList, entry As String, name As String) As Form
        Session.Click(Ctl(Of Label)(list, entry))
        Return Screen(name)
    End Function

    ''' <summary>
    ''' Give a shown window the focus, as the desktop's window manager does, which raises its
    ''' Activated event (for a run without a window manager).
    ''' </summary>
    Public Sub Focus(f As Form)
        GetType(Form).GetMethod("OnActivated", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f, {EventArgs.Empty})
        Ui.Pump()
    End Sub

    ''' <summary>Drop a combo box's list down, as a user does before choosing.</summary>
    Public Sub DropDown(c As ComboBox)
        GetType(ComboBox).GetMethod("OnDropDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(c, {EventArgs.Empty})
    End Sub

    ''' <summary>
    ''' Answer the next showing of the dialog as a user would: type the file's path into its file
    ''' name box and press its Open button. The dialog opens in the file's folder, which should hold
    ''' no pictures: while Mono's dialog makes thumbnails of pictures, its Open button hangs.
    ''' </summary>
    Public Sub ChooseFile(dialog As FileDialog, path As String)
        dialog.InitialDirectory = IO.Path.GetDirectoryName(path)
        mAnswer = Tuple.Create(dialog, path)
        If mTimer Is Nothing Then
            mTimer = New Timer With {.Interval = 20}
            AddHandler mTimer.Tick, AddressOf AnswerFileDialog
            mTimer.Start()
        End If
    End Sub

    Private Sub AnswerFileDialog(sender As Object, e As EventArgs)
        If mAnswer Is Nothing Then Exit Sub
        Dim dialog = mAnswer.Item1
        Dim form = CType(Field(dialog, "form"), Form)
        If form Is Nothing OrElse Not form.Visible Then Exit Sub
        Dim path = mAnswer.Item2
        mAnswer = Nothing
        TypeAndOpen(dialog, path)
    End Sub

    ''' <summary>Type the path into an open file dialog's file name box and press its Open (or Save) button.</summary>
    Public Sub TypeAndOpen(dialog As FileDialog, path As String)
        CType(Field(dialog, "fileNameComboBox"), ComboBox).Text = path
        CType(Field(dialog, "openSaveButton"), Button).PerformClick()
    End Sub

    Private Function Field(o As Object, name As String) As Object
        Return GetType(FileDialog).GetField(name, BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(o)
    End Function

    ''' <summary>Click a cell of a grid as a user would.</summary>
    Public Sub ClickCell(grid As DataGridView, row As Integer, column As Integer)
        grid.CurrentCell = grid.Rows(row).Cells(column)
        GetType(DataGridView).GetMethod("OnCellClick", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(grid, {New DataGridViewCellEventArgs(column, row)})
    End Sub

    ''' <summary>What the desktop's opener (stubs/bin/xdg-open) logged while the action ran.</summary>
    Public Function Opened(action As Action) As String
        Dim log = IO.Path.Combine(Environment.CurrentDirectory, "opener.log")
        IO.File.Delete(log)
        action()
        Dim waited = Stopwatch.StartNew()
        Do Until (IO.File.Exists(log) AndAlso IO.File.ReadAllText(log).EndsWith(vbLf)) OrElse waited.ElapsedMilliseconds > 5000
            Threading.Thread.Sleep(20)
        Loop
        Return IO.File.ReadAllText(log).TrimEnd().Split({" "c}, 3)(2)
    End Function

    ''' <summary>What each open preview was given, as its viewer shows it: report, selection formula and database.</summary>
    Public Function Previews() As List(Of String)
        Return Application.OpenForms.OfType(Of frmPreview)().Select(Function(p) p.CrystalReportViewer1.ReportSource.ToString()).ToList()
    End Function

    ''' <summary>What each open preview was given, in parts: report file name, selection formula and database.</summary>
    Public Function PreviewsGiven() As List(Of String())
        Return Previews().Select(Function(p)
                                     Dim lines = p.Split({vbNewLine}, StringSplitOptions.None)
                                     Return {lines(0).Substring(lines(0).LastIndexOfAny({"\"c, "/"c}) + 1), lines(1).Substring("Selection formula: ".Length), lines(2).Substring("Database: ".Length)}
                                 End Function).ToList()
    End Function

End Module
