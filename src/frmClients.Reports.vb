' Produces the client-level reports and help for this form, and creates a separate database file
' for each client. Help and print buttons pick a help topic or a report from whichever panel or
' option button is active. For a report they set the shared gsReportFile and gsFormula values
' before opening a new frmPreview. For the totals report, invoice and expense rows from the
' control database are first copied into the TempFinPrint table, and the invoice pass must run
' first because it empties that table. Creating a client database copies the base .mdb file,
' records its name in ClientDBs, and seeds the new file's Details and YourDetails tables.
Imports System.Data.OleDb
Imports System.IO
Imports CrystalDecisions.CrystalReports
Imports CrystalDecisions.Shared

Partial Public Class frmClients
	Inherits System.Windows.Forms.Form

	Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
		'
		'  Begin code for help file 
		'
		HelpProvider1.HelpNamespace = gsHelpFile

		' The panels are tested in this order and only the first visible one opens a topic, so if
		' several panels are visible the earlier branch wins; if none is visible, no help is
		' shown.
		If pnlClients.Visible = True Then
			Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\clients.htm")

		ElseIf pnlAttach.Visible = True Then
			Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\clifiles.htm")

		ElseIf pnlExport.Visible = True Then
			Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\cliexp.htm")

		ElseIf pnlSupMnt.Visible = True Then
			Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\cliadd.htm")

		ElseIf pnlTimesheet.Visible = True Then
			Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\clitime.htm")

		ElseIf pnlClientReports.Visible = True Then
			Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\clireps.htm")

		ElseIf pnlExpInv.Visible = True Then
			Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\cliexpinv.htm")


		End If
		'
		'  End Code For Help File
		'
	End Sub

	''' <summary>
	''' Empties TempFinPrint and then adds one row per joined ClientDBs/Invoices record, tagged
	''' "Invoice". It must run before ExpensesIntoTempTable, which appends without clearing.
	''' </summary>
	Private Sub InvoicesIntoTempTable()
		Dim DBCommand2 As OleDbCommand
		Dim cnt As Decimal
		Dim inscommand As String
		Dim conn5 As Object
		Dim fields2 As OleDbDataAdapter
		Dim fields As OleDbDataAdapter
		Dim SelectQuery As String
		Dim ConnectionString As String
		Dim ds As DataTable
		Dim invds As DataTable
		Dim dbped As String
		Dim lcinvexpid As Long
		Dim ldinvexpdat As String
		Dim lcInvexpval As Double
		Dim lcpurdet As String
		Dim ldinvduedat As String
		Dim ldinvpaiddat As String
		Dim invype As String
		Dim lsrow As DataRow
		Dim DBCommand3 As New OleDbCommand
		Dim cnttempfin As Decimal

		conn5 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

		'**  Empty the temporary table
		cnttempfin = 0
		' Deleting every row here means each totals report starts from an empty table rather than
		' adding to the rows from the previous run.
		inscommand = "DELETE * FROM (TempFinPrint);"
		Dim DBCommand4 As New OleDbCommand(inscommand, conn5)

		conn5.Open()
		DBCommand3 = New OleDbCommand(inscommand, conn5)
		DBCommand3.ExecuteNonQuery()
		conn5.Close()
		'**   End empty the temporary table

		cnt = 0
		'** Get invoices
		'  create connection, query string and data adapter for population of datasets  
		ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
		SelectQuery = "Select * from Details"
		fields = New OleDbDataAdapter(SelectQuery,
		 ConnectionString)
		ds = New DataTable


		' the query for the invoices
		ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
		' The inner join keeps only invoices whose DBID matches a ClientDBs row, so DBDesc is
		' always available for the copied row.
		SelectQuery = "SELECT ClientDBs.*, Invoices.* FROM ClientDBs INNER JOIN Invoices ON ClientDBs.DBID = Invoices.DBID;"

		'  create data adapter for population of datasets  
		fields2 = New OleDbDataAdapter(SelectQuery, ConnectionString)
		invds = New DataTable

		DBCommand2 = New OleDbCommand
		'  create connection, query string and data adapter for population of datasets  
		conn5 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

		' Fill opens and closes the adapter's own connection; conn5 is only used for the inserts
		' below.
		fields2.Fill(invds)
		If invds.Rows.Count <> 0 Then
			For Each lsrow In invds.Rows
				invype = "Invoice"
				dbped = lsrow.Item("DBDesc")
				lcinvexpid = lsrow.Item("InvExpID")
				ldinvexpdat = lsrow.Item("InvExpDat")
				lcInvexpval = lsrow.Item("InvExpVal")
				' Only InvExpNot is checked for DBNull; a null note is stored as an empty string,
				' while the date and value columns are assigned directly.
				lcpurdet = If(lsrow.IsNull("InvExpNot"), "", lsrow.Item("InvExpNot"))
				If lcpurdet = Nothing Then
					lcpurdet = ""
				End If
				ldinvduedat = lsrow.Item("InvDueDat")
				ldinvpaiddat = lsrow.Item("InvPaidDat")
				' Rows with an InvExpID of 0 are skipped, but they are still counted in cnt.
				If lcinvexpid = 0 Then
					'   do nothing        
				Else
					'   update temp print table with invoice record
					inscommand = "INSERT INTO TempFinPrint (InvExpTyp, DBID, InvExpID, InvExpDat, InvExpVal, InvExpNot, InvDueDat, InvPaidDat, DBDesc) " _
					 & "VALUES (?," & 0 & "," & lcinvexpid & ",?," & lcInvexpval.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",?,?,?,?);"
					DBCommand2 = New OleDbCommand(inscommand, conn5)
					' The connection is opened and closed once for each inserted row, and Finally
					' closes it even if the insert throws.
					conn5.Open()
					Try
					DBCommand2 = New OleDbCommand(inscommand, conn5)
					' OleDb binds the ? markers by position, not by name, so these calls must stay
					' in the order InvExpTyp, InvExpDat, InvExpNot, InvDueDat, InvPaidDat, DBDesc.
					DBCommand2.Parameters.AddWithValue("InvExpTyp", invype)
					DBCommand2.Parameters.AddWithValue("InvExpDat", ldinvexpdat)
					DBCommand2.Parameters.AddWithValue("InvExpNot", lcpurdet)
					DBCommand2.Parameters.AddWithValue("InvDueDat", ldinvduedat)
					DBCommand2.Parameters.AddWithValue("InvPaidDat", ldinvpaiddat)
					DBCommand2.Parameters.AddWithValue("DBDesc", dbped)
					DBCommand2.ExecuteNonQuery()
					Finally
						conn5.Close()
					End Try
				End If
				cnt = cnt + 1
			Next lsrow
		End If


	End Sub

	''' <summary>
	''' Appends one TempFinPrint row per joined ClientDBs/Expenses record, tagged "Expense", to the
	''' invoice rows already written by InvoicesIntoTempTable.
	''' </summary>
	Private Sub ExpensesIntoTempTable()
		Dim DBCommand As OleDbCommand = New OleDbCommand
		Dim DBCommand2 As OleDbCommand
		Dim cnt As Decimal
		Dim inscommand As String
		Dim conn5 As Object
		Dim fields2 As OleDbDataAdapter
		Dim fields As OleDbDataAdapter
		Dim SelectQuery As String
		Dim ConnectionString As String
		Dim ds As DataTable
		Dim invds As DataTable
		Dim dbped As String
		Dim lcinvexpid As Long
		Dim ldinvexpdat As String
		Dim lcInvexpval As Double
		Dim lcpurdet As String
		Dim invype As String
		Dim lsrow As DataRow

		conn5 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

		cnt = 0
		'** Get expenses
		'  create connection, query string and data adapter for population of datasets  
		ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
		SelectQuery = "Select * from Details"
		fields = New OleDbDataAdapter(SelectQuery,
		 ConnectionString)
		ds = New DataTable

		' query for expenses
		ConnectionString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"
		SelectQuery = "SELECT ClientDBs.*, Expenses.* FROM ClientDBs INNER JOIN Expenses ON ClientDBs.DBID = Expenses.DBID;"

		'  create data adapter for population of datasets  
		fields2 = New OleDbDataAdapter(SelectQuery, ConnectionString)
		invds = New DataTable
		DBCommand2 = New OleDbCommand
		'  create connection, query string and data adapter for population of datasets  
		conn5 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")

		fields2.Fill(invds)
		If invds.Rows.Count <> 0 Then
			For Each lsrow In invds.Rows
				invype = "Expense"
				dbped = lsrow.Item("DBDesc")
				lcinvexpid = lsrow.Item("InvExpID")
				ldinvexpdat = lsrow.Item("InvExpDat")
				' The value is negated so that expenses subtract from invoices in the totals
				' report; an expense of 50 is stored as -50.
				lcInvexpval = -lsrow.Item("InvExpVal")
				lcpurdet = If(lsrow.IsNull("InvExpNot"), "", lsrow.Item("InvExpNot"))
				If lcpurdet = Nothing Then
					lcpurdet = ""
				End If
				If lcinvexpid = 0 Then
					'   do nothing        
				Else
					'   update temp print table with expense record
					inscommand = "INSERT INTO TempFinPrint (InvExpTyp, DBID, InvExpID, InvExpDat, InvExpVal, InvExpNot, DBDesc) " _
					 & "VALUES (?," & 0 & "," & lcinvexpid & ",?," & lcInvexpval.ToString(System.Globalization.CultureInfo.InvariantCulture) & ",?,?);"
					DBCommand2 = New OleDbCommand(inscommand, conn5)
					conn5.Open()
					Try
					DBCommand2 = New OleDbCommand(inscommand, conn5)
					' The parameters are positional and must match the four ? markers in this
					' order: type, date, note, description.
					DBCommand2.Parameters.AddWithValue("InvExpTyp", invype)
					DBCommand2.Parameters.AddWithValue("InvExpDat", ldinvexpdat)
					DBCommand2.Parameters.AddWithValue("InvExpNot", lcpurdet)
					DBCommand2.Parameters.AddWithValue("DBDesc", dbped)
					DBCommand2.ExecuteNonQuery()
					Finally
						conn5.Close()
					End Try
				End If
				cnt = cnt + 1
			Next lsrow
		End If

	End Sub

	''' <summary>
	''' Each checked option sets the report file and its record-selection formula before a new
	''' preview form is created. The If blocks are independent, so the formula and report file must
	''' be set together inside each block.
	''' </summary>
	Private Sub btnPrint_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrint.Click
		Dim frmPreviewInvoice As frmPreview
		If radCli.Checked = True Then
			gsReportFile = "cliallcli.rpt"
			gsFormula = "{ClientDBs.DBID} <> 0"
			frmPreviewInvoice = New frmPreview
			frmPreviewInvoice.Show()
		End If
		If radActCli.Checked = True Then
			gsReportFile = "cliactcli.rpt"
			gsFormula = "{ClientDBs.Active} = 'Y'"
			frmPreviewInvoice = New frmPreview
			frmPreviewInvoice.Show()
		End If
		If radAllPro.Checked = True Then
			gsReportFile = "cliallpro.rpt"
			gsFormula = "{ClientDBs.CliSta} = 'Prospect'"
			frmPreviewInvoice = New frmPreview
			frmPreviewInvoice.Show()
		End If
		If radUns.Checked = True Then
			gsReportFile = "cliuns.rpt"
			' Selects clients whose ConSigDat equals the fixed date 01/01/1980 while ConSenDat
			' differs from it.
			gsFormula = "{ClientDBs.ConSigDat} = date('01/01/1980') AND {ClientDBs.ConSenDat} <> date('01/01/1980') "
			frmPreviewInvoice = New frmPreview
			frmPreviewInvoice.Show()
		End If
		If radTot.Checked = True Then
			' TempFinPrint must be rebuilt before the preview opens: the invoice pass clears the
			' table and the expense pass appends, so swapping these two calls would leave only
			' invoices.
			InvoicesIntoTempTable()
			ExpensesIntoTempTable()
			' Both tags, "Invoice" and "Expense", are non-empty, so this formula selects every row
			' in the temporary table.
			gsFormula = "{TempFinPrint.InvExpTyp} <> ''"
			gsReportFile = "clitot.rpt"
			Dim frmPreviewInvoice2 As New frmPreview
			frmPreviewInvoice2.Show()
		End If
		If radUnp.Checked = True Then
			gsReportFile = "cliunp.rpt"
			gsFormula = "{Invoices.InvPaidDat} = date('01/01/1980')"
			Dim frmPreviewInvoice2 As New frmPreview
			frmPreviewInvoice2.Show()
		End If
		If radOve.Checked = True Then
			gsReportFile = "cliove.rpt"
			' CurrentDate is evaluated by the report engine when the report runs, so the overdue
			' list changes from day to day without any change here.
			gsFormula = "{Invoices.InvPaidDat} = date('01/01/1980') and {Invoices.InvDueDat} < CurrentDate"
			Dim frmPreviewInvoice2 As New frmPreview
			frmPreviewInvoice2.Show()
		End If
		If radLea.Checked = True Then
			gsReportFile = "clilea.rpt"
			gsFormula = "{ClientDBs.CliSta} = 'Prospect'"
			Dim frmPreviewInvoice2 As New frmPreview
			frmPreviewInvoice2.Show()
		End If
		If radGen.Checked = True Then
			gsReportFile = "cligen.rpt"
			gsFormula = "{ClientDBs.CliSta} = 'Live'"
			Dim frmPreviewInvoice2 As New frmPreview
			frmPreviewInvoice2.Show()
		End If

	End Sub

	''' <summary>
	''' Closes this form and shows either the form recorded in gFrmReturnTo or the main menu. The
	''' next form takes this form's position and size so the window appears not to move.
	''' </summary>
	Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button1.Click
		If gbReturnToMenu <> True Then
			gFrmReturnTo.Show()
			gFrmReturnTo.Top = Me.Top
			gFrmReturnTo.Left = Me.Left
			gFrmReturnTo.Width = Me.Width
			gFrmReturnTo.Height = Me.Height
			Me.Dispose()
		Else
			frmMainMenu.Show()
			frmMainMenu.Top = Me.Top
			frmMainMenu.Left = Me.Left
			frmMainMenu.Width = Me.Width
			frmMainMenu.Height = Me.Height
			Me.Dispose()
		End If

	End Sub

	Private Sub btnPrintSup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintSup.Click
		Dim newDBID As Long
		Dim frmPreviewInvoice As frmPreview

		' AddClient is expected to leave the new record's ID in miDBID, so it must be read after
		' that call. In EDIT mode the ID comes from the selected grid row. In any other mode
		' newDBID stays 0 and the formula becomes "{ClientDBs.DBID} = 0".
		If mMode = "ADD" Then
			AddClient()
			newDBID = miDBID
		ElseIf mMode = "EDIT" Then
			UpdateClient()
			' Column 8 of the grid holds the DBID.
			newDBID = Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(8).Value)
		End If

		gsReportFile = "clidetails.rpt"
		gsFormula = "{ClientDBs.DBID} = " & newDBID
		frmPreviewInvoice = New frmPreview
		frmPreviewInvoice.Show()

		' Clearing the mode and calling DisplayData returns the form to the client list, with the
		' grid refreshed to include the saved record.
		mMode = ""

		pnlClients.Visible = True
		pnlClients.BringToFront()
		pnlSupMnt.Visible = False
		pnlClientReports.Visible = False
		DisplayData()
	End Sub

	Private Sub btnCreateDB_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCreateDB.Click
		Dim DBCommand As OleDbCommand
		Dim DBCommand2 As OleDbCommand
		Dim yourdbinsert As String
		Dim delinsert2 As String
		Dim conn5 As Object
		Dim conn7 As Object
		Dim conn6 As Object
		Dim conn As Object
		Dim inscommand As String
		Dim insertstring As String
		Dim insert2string As String
		Dim cdDateNow As Date
		Dim cdinterval As System.TimeSpan
		Dim cndays As Integer

		' The file name is built as "<bride> & <groom>.mdb" in gsAppPath. For example, "Ann" and
		' "Bob" give "Ann & Bob.mdb". The check stops before any record is saved if either name
		' has a character not allowed in a file name, or if that file already exists.
		If txtBride.Text.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 OrElse txtGroom.Text.IndexOfAny(Path.GetInvalidFileNameChars()) >= 0 _
		 OrElse File.Exists(TalleTroDecs.gsAppPath & "\" & txtBride.Text & " & " & txtGroom.Text & ".mdb") Then
			MessageBox.Show("A database with this name already exists, or the names contain characters that cannot be used in a file name.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
			Exit Sub
		End If

		' The combined name is placed in txtSupNam before AddClient or UpdateClient runs, so the
		' saved client record carries the same "Bride & Groom" name as the file.
		txtSupNam.Text = txtBride.Text & " & " & txtGroom.Text

		If mMode = "ADD" Then
			AddClient()
		Else
			UpdateClient()
		End If
		'
		'*  Copy the client database
		'
		File.Copy(TalleTroDecs.gsBaseDBFile, TalleTroDecs.gsAppPath & "\" & txtBride.Text & " & " & txtGroom.Text & ".mdb")
		' gsDBFile now points at the copied file, and the Details and YourDetails writes below use
		' this path.
		gsDBFile = TalleTroDecs.gsAppPath & "\" & txtBride.Text & " & " & txtGroom.Text & ".mdb"
		'
		'*   Update the client's name in the companies database
		'
		conn6 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
		' miDBID is concatenated into the SQL text, so it must already hold the ID of the record
		' just added or updated.
		inscommand = "Update ClientDBs SET DBName = ?, DBCreated ='Y', DBDesc = ? WHERE DBID = " & miDBID & ";"
		Dim DBCommand4 As New OleDbCommand(inscommand, conn6)
		conn6.Open()
		DBCommand4 = New OleDbCommand(inscommand, conn6)
		DBCommand4.Parameters.AddWithValue("DBName", txtBride.Text & " & " & txtGroom.Text & ".mdb")
		DBCommand4.Parameters.AddWithValue("DBDesc", txtBride.Text & " & " & txtGroom.Text)
		DBCommand4.ExecuteNonQuery()
		conn6.Close()
		'
		'*   Update the client's name in the companies database
		'
		DBCommand = New OleDbCommand
		conn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
		inscommand = "Update ClientDBs SET DBName = ?, DBCreated ='Y', DBDesc = ? WHERE DBID = " & miDBID & ";"
		DBCommand = New OleDbCommand(inscommand, conn)
		conn.Open()
		DBCommand = New OleDbCommand(inscommand, conn)
		DBCommand.Parameters.AddWithValue("DBName", txtBride.Text & " & " & txtGroom.Text & ".mdb")
		DBCommand.Parameters.AddWithValue("DBDesc", txtBride.Text & " & " & txtGroom.Text)
		DBCommand.ExecuteNonQuery()
		conn.Close()

		gsBride = txtBride.Text
		gsGroom = txtGroom.Text
		gsWeddingDate = ""
		' -1 and an empty date are left when no wedding date is chosen.
		glDaysLeft = -1
		If datWedding.Checked Then
			'   update days to go on option window and on the toolstrip without
			'   enabling / disabling timer
			cdDateNow = Today()
			' datWedding.Value carries a time of day while Today() is midnight, so Days truncates.
			' A date 10 days ahead at 15:00 gives 10; a past date gives a negative count.
			cdinterval = datWedding.Value.Subtract(cdDateNow)
			cndays = cdinterval.Days
			gsWeddingDate = datWedding.Value
			glDaysLeft = cndays
		End If

		'
		'*  Next update the wedding date, client name and title in the new database
		'

		DBCommand = New OleDbCommand
		conn5 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
		' The copied base file may already contain Details rows, so they are deleted to leave
		' exactly one row for this couple.
		insert2string = "DELETE * FROM Details"
		Dim DBCommand3 As New OleDbCommand(insert2string, conn5)

		conn5.Open()
		DBCommand3 = New OleDbCommand(insert2string, conn5)
		DBCommand3.ExecuteNonQuery()
		conn5.Close()

		If datWedding.Checked = False Then
			insertstring = "INSERT INTO Details (Bride, Groom) VALUES (?,?)"
			UpdateCountDownCalendar("", "AUTO", "Details.WedDat", "", 0)
		Else
			insertstring = "INSERT INTO Details (Bride, Groom, WedDat) VALUES (?,?,?)"
			' Strings.Left takes the first 10 characters of the date converted to text in the
			' current culture. For example, "25/12/2030 14:00:00" gives "25/12/2030".
			UpdateCountDownCalendar(Strings.Left(datWedding.Value, 10), "AUTO", "Details.WedDat", "", 0)
		End If

		DBCommand = New OleDbCommand(insertstring, conn5)
		conn5.Open()
		DBCommand = New OleDbCommand(insertstring, conn5)
		DBCommand.Parameters.AddWithValue("Bride", txtBride.Text)
		DBCommand.Parameters.AddWithValue("Groom", txtGroom.Text)
		If datWedding.Checked Then
			' WedDat is added only when the date is checked, matching the third ? that exists only
			' in that version of insertstring.
			DBCommand.Parameters.AddWithValue("WedDat", CStr(datWedding.Value))
		End If
		DBCommand.ExecuteNonQuery()
		conn5.Close()

		DBCommand2 = New OleDbCommand
		conn7 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
		delinsert2 = "DELETE * FROM YourDetails"
		DBCommand2 = New OleDbCommand(delinsert2, conn7)

		conn7.Open()
		DBCommand2 = New OleDbCommand(delinsert2, conn7)
		DBCommand2.ExecuteNonQuery()
		conn7.Close()

		' One YourDetails row is written from the global profile values, and If(x, "") stores an
		' empty string in place of any value that is Nothing.
		yourdbinsert = "INSERT INTO YourDetails (YourName, YourTel, YourMob, YourEmail, YourWeb) VALUES (?,?,?,?,?)"

		Dim DBCommand5 As New OleDbCommand(yourdbinsert, conn7)

		conn7.Open()
		DBCommand5 = New OleDbCommand(yourdbinsert, conn7)
		DBCommand5.Parameters.AddWithValue("YourName", If(gsYourName, ""))
		DBCommand5.Parameters.AddWithValue("YourTel", If(gsYourTel, ""))
		DBCommand5.Parameters.AddWithValue("YourMob", If(gsYourMob, ""))
		DBCommand5.Parameters.AddWithValue("YourEmail", If(gsYourEmail, ""))
		DBCommand5.Parameters.AddWithValue("YourWeb", If(gsYourWeb, ""))
		DBCommand5.ExecuteNonQuery()
		conn7.Close()
		'
		'*   Don't allow user to create DB again
		btnCreateDB.Visible = False
		' mbDBCreated is set only after every write above has succeeded; an exception earlier
		' leaves it unchanged with the copied file already on disk.
		mbDBCreated = True
		MessageBox.Show("Database created successfully.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
	End Sub

	''' <summary>
	''' The report is filtered to the client in the selected grid row, so a row must be current when
	''' the button is clicked.
	''' </summary>
	Private Sub btnPrtInv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrtInv.Click
		Dim DBID As Long
		Dim frmPreviewInvoice As frmPreview

		' Same column 8 DBID lookup as in btnPrintSup_Click.
		DBID = Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(8).Value)
		gsFormula = "{ClientDBs.DBID} = " & DBID
		gsReportFile = "cliinv.rpt"
		frmPreviewInvoice = New frmPreview
		frmPreviewInvoice.Show()
	End Sub

	Private Sub btnPrtExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrtExp.Click
		Dim DBID As Long
		Dim frmPreviewInvoice As frmPreview

		DBID = Convert.ToInt32(Me.DataGridView1.CurrentRow.Cells(8).Value)
		gsFormula = "{ClientDBs.DBID} = " & DBID
		gsReportFile = "cliexp.rpt"
		frmPreviewInvoice = New frmPreview
		frmPreviewInvoice.Show()
	End Sub

	''' <summary>
	''' Enters edit mode: both grids become editable, the save, delete and cancel buttons appear,
	''' and printing and navigating back are hidden until btnSaveInvExp_Click restores them.
	''' </summary>
	Private Sub btnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUpdate.Click
		btnUpdate.Visible = False
		btnSaveInvExp.Visible = True
		btnDeleteLine.Visible = True
		btnBack1.Visible = False
		grdInv.ReadOnly = False
		grdExp.ReadOnly = False
		btnPrtInv.Visible = False
		btnPrtExp.Visible = False
		btnCancelUpdate.Visible = True
	End Sub

	Private Sub btnSaveInvExp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveInvExp.Click
		SaveInvData()
		SaveExpData()
		' The grids are reloaded only after both saves, so they show what was written to the
		' database rather than the edited cell values.
		GetInvExpGridData()
		btnUpdate.Visible = True
		btnCancelUpdate.Visible = False
		btnSaveInvExp.Visible = False
		btnDeleteLine.Visible = False
		btnBack1.Visible = True
		grdInv.ReadOnly = True
		grdExp.ReadOnly = True
		btnPrtInv.Visible = True
		btnPrtExp.Visible = True
	End Sub

End Class
