'Stands in for Crystal Reports' report engine (CrystalDecisions.CrystalReports.Engine.ReportDocument),
'which cannot be had here. It holds only what frmPreview calls: it keeps the report file, the record
'selection formula and the database it is given, and renders nothing. The .rpt file need not exist.
Namespace Global.CrystalDecisions.CrystalReports.Engine

    Public Class ReportDocument

        Private msFileName As String = ""
        Private msServer As String = ""

        Public Property RecordSelectionFormula As String = ""

        Public Sub Load(ByVal filename As String)
            msFileName = filename
        End Sub

        Public Sub SetDatabaseLogon(ByVal user As String, ByVal password As String, ByVal server As String, ByVal database As String)
            msServer = server
        End Sub

        'What the viewer shows in place of the rendered report.
        Public Overrides Function ToString() As String
            Return "Report: " & msFileName & vbNewLine & _
                   "Selection formula: " & RecordSelectionFormula & vbNewLine & _
                   "Database: " & msServer
        End Function

    End Class

End Namespace
