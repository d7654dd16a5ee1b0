Imports System.Reflection
Imports WEDDINGPLANNERS

''' <summary>
''' Starts the program the way it starts and walks a new user through the main menu: past the
''' activation panel by Skip, through Your Details, to the client list, a client's menu or the
''' company menu. Modal dialogs that come up on the way (file and folder pickers, reminders) are
''' answered as they come.
''' </summary>
Public Module Session

    Public Const YourName As String = "Test Planner"
    Public Const YourPwd As String = "pw"

    ''' <summary>Reminder texts that frmDingDong showed, in order.</summary>
    Public ReadOnly Reminders As New List(Of String)
    ''' <summary>Tick "don't show again" on the reminders that come up.</summary>
    Public DontShowAgain As Boolean
    Private ReadOnly Picks As New Queue(Of String)
    Private mTimer As Timer

    ''' <summary>The program's start form, the My.Forms default instance.</summary>
    Public ReadOnly Property Menu As frmMainMenu
        Get
            Return WEDDINGPLANNERS.My.MyProject.Forms.frmMainMenu
        End Get
    End Property

    ''' <summary>
    ''' Start the program: forms left by an earlier test are closed, the databases are made fresh
    ''' (unless fresh is False, as on a restart), and a new start form is shown so its Load runs.
    ''' </summary>
    Public Function Start(Optional fresh As Boolean = True) As frmMainMenu
        Ui.Reset()
        Reminders.Clear()
        Picks.Clear()
        DontShowAgain = False
        If mTimer Is Nothing Then
            mTimer = New Timer With {.Interval = 20}
            AddHandler mTimer.Tick, AddressOf AnswerDialogs
            mTimer.Start()
        End If
        CloseAll()
        IO.File.Delete(IO.Path.Combine(Environment.CurrentDirectory, "opener.log"))
        If fresh Then TestDb.Fresh()
        'the globals as a new process has them, so that the start sets them itself
        gsAppPath = Nothing : gsCtrlDBFile = Nothing : gsBaseDBFile = Nothing : gsDBFile = Nothing : gsReportPath = Nothing : gsHelpFile = Nothing
        gsYourName = Nothing : gsYourTel = Nothing : gsYourMob = Nothing : gsYourEmail = Nothing
        gsYourWeb = Nothing : gsPassword = Nothing : gbDemoMode = False : gbAddClient = False
        gsBride = Nothing : gsGroom = Nothing : gsWeddingDate = Nothing : glDaysLeft = Nothing
        gsReportType = "Client" : gbReturnToMenu = True : gFrmReturnTo = Nothing : glSupID = 0 : glCatID = 0
        Menu.Show()
        Ui.Pump()
        Return Menu
    End Function

    ''' <summary>Close every open form (a disposed default instance is made anew on its next use).</summary>
    Public Sub CloseAll()
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            f.Hide()
            f.Dispose()
        Next
    End Sub

    ''' <summary>Skip activation, as a user on trial does; answers Yes to "are you sure".</summary>
    Public Function Skip() As frmMainMenu
        Ui.Click(Menu.btnSkip)
        Return Menu
    End Function

    ''' <summary>From a fresh start: Skip, then save Your Details; ends on the client list.</summary>
    Public Function SignIn() As frmMainMenu
        Start()
        Skip()
        Menu.txtYouNam.Text = YourName
        Menu.txtPwd.Text = YourPwd
        Menu.txtPwd2.Text = YourPwd
        Ui.Click(Menu.btnSaveYourDetails)
        Return Menu
    End Function

    ''' <summary>
    ''' Signed in with one client made by TestDb, restart and Skip to the client list, then
    ''' double-click the client: ends on the client menu (pnlMain).
    ''' </summary>
    Public Function OpenClient(Optional wedding As Date? = Nothing) As frmMainMenu
        SignIn()
        TestDb.NewClient("Ann", "Bob", If(wedding, Today.AddDays(100)))
        Start(fresh:=False)
        Skip()
        DoubleClickClient(0)
        Return Menu
    End Function

    ''' <summary>Double-click the client on the given row of the client list.</summary>
    Public Sub DoubleClickClient(row As Integer)
        Dim g = Menu.DataGridView1
        g.CurrentCell = g.Rows(row).Cells(2)
        Raise(g, "OnCellDoubleClick", New DataGridViewCellEventArgs(2, row))
    End Sub

    ''' <summary>Signed in, open the company menu (Company Database on the client list).</summary>
    Public Function OpenCompany() As frmMainMenu
        SignIn()
        Ui.Click(Menu.Button2)
        Return Menu
    End Function

    ''' <summary>Click a label or picture as a user would: only a visible, enabled one responds.</summary>
    Public Sub Click(c As Control)
        If c.Visible AndAlso c.Enabled Then Raise(c, "OnClick", EventArgs.Empty)
        Ui.Pump()
    End Sub

    ''' <summary>Answer the next file or folder dialog with this path.</summary>
    Public Sub Pick(path As String)
        Picks.Enqueue(path)
    End Sub

    ''' <summary>Raise a control's event through its protected On... method, e.g. a grid's OnCellClick.</summary>
    Public Sub Raise(c As Control, method As String, e As EventArgs)
        c.GetType().GetMethod(method, BindingFlags.NonPublic Or BindingFlags.Instance, Nothing, {e.GetType()}, Nothing).Invoke(c, {e})
        Ui.Pump()
    End Sub

    ''' <summary>The visible controls of a type anywhere on a form.</summary>
    Public Function Visible(Of T As Control)(parent As Control) As IEnumerable(Of T)
        Dim found As New List(Of T)
        For Each c As Control In parent.Controls
            If Not c.Visible Then Continue For
            If TypeOf c Is T Then found.Add(DirectCast(c, T))
            found.AddRange(Visible(Of T)(c))
        Next
        Return found
    End Function

    ''' <summary>What was handed to the desktop's opener (stubs/bin/xdg-open logs it in the current folder) since Start.</summary>
    Public Function Opened() As String
        Dim log = IO.Path.Combine(Environment.CurrentDirectory, "opener.log")
        For i = 1 To 100
            If IO.File.Exists(log) Then Exit For
            Threading.Thread.Sleep(20)
        Next
        Threading.Thread.Sleep(50)
        Return If(IO.File.Exists(log), IO.File.ReadAllText(log), "")
    End Function

    Private Sub AnswerDialogs(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If Not f.Visible OrElse Not f.Modal Then Continue For 'only what the program shows modally
            If TypeOf f Is frmDingDong Then
                Dim d = DirectCast(f, frmDingDong)
                Reminders.Add(d.lblReminder.Text)
                d.chkDontShow.Checked = DontShowAgain
                d.btnOK.PerformClick()
            ElseIf f.GetType().Name = "DialogForm" AndAlso Picks.Count > 0 Then
                'Mono's file and folder dialogs: the path is picked and the dialog closes with OK (a file
                'dialog by its own Open/Save button, as only that makes its ShowDialog give OK)
                Dim owner = f.GetType().GetField("owner", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f)
                If TypeOf owner Is FileDialog Then ToDo.TypeAndOpen(DirectCast(owner, FileDialog), Picks.Dequeue())
                If TypeOf owner Is FolderBrowserDialog Then
                    DirectCast(owner, FolderBrowserDialog).SelectedPath = Picks.Dequeue()
                    f.DialogResult = DialogResult.OK
                End If
            End If
        Next
    End Sub

End Module
