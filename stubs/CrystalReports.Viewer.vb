'Stands in for Crystal Reports' viewer control (CrystalDecisions.Windows.Forms.CrystalReportViewer),
'which cannot be had here. It renders nothing: it shows as text what its report source was given
'(report file, selection formula, database), so that a run can see what each Print asked for.
Namespace Global.CrystalDecisions.Windows.Forms

    Public Class CrystalReportViewer
        Inherits System.Windows.Forms.UserControl

        Private ReadOnly mlblReport As New System.Windows.Forms.Label With {.Dock = System.Windows.Forms.DockStyle.Fill}
        Private mReportSource As Object

        Public Sub New()
            Controls.Add(mlblReport)
        End Sub

        Public Property ReportSource As Object
            Get
                Return mReportSource
            End Get
            Set(ByVal value As Object)
                mReportSource = value
                mlblReport.Text = value.ToString()
            End Set
        End Property

    End Class

End Namespace
