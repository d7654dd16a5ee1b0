Imports WEDDINGPLANNERS

''' <summary>A Print button hands its report, selection and database to frmPreview.</summary>
Public Class PreviewTests

    <Fact>
    Public Sub CompanyChecklistPrintPreviewsTheChosenChecklistFromTheControlDatabase()
        ToDo.CloseForms() 'a preview left open by an earlier test would be found too
        Ui.Reset()
        TestDb.Fresh()
        TestDb.NewClient("Anna", "Ben")
        TestDb.Execute(gsCtrlDBFile, "INSERT INTO Checklist (PlanNam, PlanTask, PlanTime) VALUES (?, ?, ?)", "Our ""Big"" Day", "Book the venue", "12 months")
        gsReportType = "Client"
        ' Clearing the default instance makes the next access create a new form.
        WEDDINGPLANNERS.My.MyProject.Forms.frmChecklistCompany = Nothing

        Dim checklist = WEDDINGPLANNERS.My.MyProject.Forms.frmChecklistCompany
        checklist.Show()
        Ui.Pump()
        checklist.cboPlan.SelectedIndex = 0
        Ui.Click(checklist.btnPrint)

        Dim preview = Application.OpenForms.OfType(Of frmPreview)().Single()
        Dim shown = preview.CrystalReportViewer1.Controls(0).Text
        ' Both forms are disposed before the asserts, so a failed assert leaves neither one open.
        preview.Dispose()
        checklist.Dispose()
        Assert.Contains("Report: " & gsReportPath & "\comchecklist.rpt", shown)
        ' The plan name's inner quotes are doubled inside the formula's quoted string.
        Assert.Contains("Selection formula: {Checklist.PlanNam} = ""Our """"Big"""" Day""", shown)
        Assert.Contains("Database: " & gsCtrlDBFile, shown)
    End Sub

End Class
