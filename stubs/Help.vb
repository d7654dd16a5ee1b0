'Stands in for System.Windows.Forms.Help.ShowHelp(parent, url, command, parameter): the Windows HTML
'Help viewer opening a topic of the help file. Mono's ShowHelp of this form does nothing at all, so
'this hands "helpfile::/topic" to the desktop's opener, as Process.Start does.
Namespace Global.System.Windows.Forms

    Public Class Help

        Public Shared Sub ShowHelp(ByVal parent As Control, ByVal url As String, ByVal command As HelpNavigator, ByVal parameter As Object)
            System.Diagnostics.Process.Start(url & "::/" & parameter)
        End Sub

    End Class

End Namespace
