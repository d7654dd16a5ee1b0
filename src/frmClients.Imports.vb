Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Partial Public Class frmClients
    Inherits System.Windows.Forms.Form

End Class
