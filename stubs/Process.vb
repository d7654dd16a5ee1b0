'Stands in for System.Diagnostics.Process.Start(fileName) as the program uses it: Windows' shell
'opening a document, mailto: link or web address with the program associated with it. Mono 6.8 finds
'the desktop's opener (xdg-open) for this but never runs it (it throws "Cannot find the specified
'file" or "Access denied"), so this hands the request to xdg-open on the PATH itself.
Namespace Global.System.Diagnostics

    Public Class Process

        Public Shared Function Start(ByVal fileName As String) As Process
            Shell("xdg-open """ & fileName & """")
            Return Nothing
        End Function

    End Class

End Namespace
