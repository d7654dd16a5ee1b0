Imports CrystalDecisions.CrystalReports.Engine

Public Class frmPreview

    Private Sub frmPreview_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim rptDoc As New ReportDocument
        Dim FileName As String

        'The caller names the report and its selection in the globals before it shows this form.
        rptDoc.Load(gsReportPath & "\" & gsReportFile)
        If gsFormula <> "" Then
            rptDoc.RecordSelectionFormula = gsFormula
        End If

        If gsReportType = "Client" Then 'CLIENT REPORT
            FileName = gsDBFile
        Else
            FileName = gsCtrlDBFile
        End If
        rptDoc.SetDatabaseLogon("Admin", "YOUR_DB_PASSWORD", FileName, FileName)

        CrystalReportViewer1.ReportSource = rptDoc
    End Sub

End Class
