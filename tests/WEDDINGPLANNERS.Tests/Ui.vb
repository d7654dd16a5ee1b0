Imports System.Reflection

''' <summary>
''' Drives the program's forms as a user would: message boxes are answered as they come up, and their
''' texts are kept so that a test can see what the program said.
''' </summary>
Public Module Ui

    Public ReadOnly Messages As New List(Of String)
    Private ReadOnly Answers As New Queue(Of DialogResult)
    Private mTimer As Timer
    Private mError As Exception
    Private mDialog As Form
    Private mDialogSeen As Stopwatch

    ''' <summary>Queue the answers to give to the next message boxes; any other box gets its first button.</summary>
    Public Sub Answer(ParamArray results As DialogResult())
        For Each r In results
            Answers.Enqueue(r)
        Next
    End Sub

    ''' <summary>Clear the kept messages and queued answers, and start watching for message boxes.</summary>
    Public Sub Reset()
        Messages.Clear()
        Answers.Clear()
        mError = Nothing
        If mTimer Is Nothing Then
            'An exception in an event handler would otherwise wait on Mono's error dialog for ever.
            AddHandler Application.ThreadException, Sub(s, e) mError = e.Exception
            mTimer = New Timer With {.Interval = 20}
            AddHandler mTimer.Tick, AddressOf CloseMessageBoxes
            mTimer.Start()
        End If
    End Sub

    Private Sub CloseMessageBoxes(sender As Object, e As EventArgs)
        For Each f As Form In Application.OpenForms.Cast(Of Form)().ToList()
            If f.Modal AndAlso f.Visible AndAlso f.GetType().Name <> "MessageBoxForm" Then CancelWhenForgotten(f)
            If f.GetType().Name <> "MessageBoxForm" OrElse Not f.Visible Then Continue For
            Dim text = CStr(f.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f))
            Messages.Add(text)
            Dim buttons = CType(f.GetType().GetField("msgbox_buttons", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(f), MessageBoxButtons)
            Dim result As DialogResult
            If Answers.Count > 0 Then
                result = Answers.Dequeue()
            ElseIf buttons = MessageBoxButtons.YesNo OrElse buttons = MessageBoxButtons.YesNoCancel Then
                result = DialogResult.Yes
            Else
                result = DialogResult.OK
            End If
            f.DialogResult = result
        Next
    End Sub

    ''' <summary>A dialog that no test answers within ten seconds is cancelled, and the test fails.</summary>
    Private Sub CancelWhenForgotten(f As Form)
        If f IsNot mDialog Then
            mDialog = f
            mDialogSeen = Stopwatch.StartNew()
        ElseIf mDialogSeen.ElapsedMilliseconds > 10000 Then
            mError = New TimeoutException("Nobody answered the dialog " & f.Text & ".")
            f.DialogResult = DialogResult.Cancel
        End If
    End Sub

    ''' <summary>Click a button as a user would: only a visible, enabled one responds.</summary>
    Public Sub Click(b As Button)
        b.PerformClick()
        Application.DoEvents()
        RethrowHandlerError()
    End Sub

    ''' <summary>Let a shown form run its Load and layout, and the window manager activate it.</summary>
    Public Sub Pump()
        For i = 1 To 10
            Application.DoEvents()
            Threading.Thread.Sleep(10)
        Next
        RethrowHandlerError()
    End Sub

    Private Sub RethrowHandlerError()
        If mError IsNot Nothing Then
            Dim x = mError
            mError = Nothing
            Throw New InvalidOperationException("An event handler of the program failed.", x)
        End If
    End Sub

    ''' <summary>True when any kept message contains the given text.</summary>
    Public Function Said(text As String) As Boolean
        Return Messages.Any(Function(m) m.Contains(text))
    End Function

End Module
