' Backs the Dress form. It lists the attached documents for the current mlCatID in grdDocs, opens
' help and reports, shows or hides the optional date pickers, saves the single Dress row and hands
' control to the suppliers form. Each database action opens its own Jet OLE DB connection on
' gsDBFile and closes it in a Finally block. The document handlers share state through text boxes:
' grdDocs_CellClick fills txtFilePath and txtDocDes, and the view and delete buttons act on
' whatever txtFilePath then holds. Saving reads each date only when its checkbox is ticked, so the
' CheckedChanged handlers only change what the user sees.
Imports System.Data.OleDb
Partial Public Class frmDress
    Inherits System.Windows.Forms.Form


    Private Sub btnDeleteDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteDoc.Click

        ' An empty path means no row was picked, and the handler returns before any connection is
        ' opened.
        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to delete.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        ' Answering No leaves everything as it is; only Yes goes on to the delete.
        If MessageBox.Show("Are you sure you wish to delete the selected file?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        Dim c As New OleDb.OleDbCommand
        Dim s As String
        Dim cn As Object

        cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
                                ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        ' The path is bound through the positional ? placeholder. If several rows in the category
        ' share the same path, all of them are deleted.
        s = "DELETE * FROM ToDoFiles WHERE CatID = " & mlCatID & _
        " AND FilePath = ?"

        Dim cmd As New OleDb.OleDbCommand(s, cn)
        cn.Open()
        ' Open runs before Try, so only failures after the connection is open reach the Finally.
        ' There is no Catch, so an error leaves the handler before the grid is refreshed.
        Try
            c = New OleDb.OleDbCommand(s, cn)
            c.Parameters.AddWithValue("@FilePath", txtFilePath.Text)
            c.ExecuteNonQuery()
        Finally
            cn.Close()
        End Try
        ' The columns are cleared before rebinding so the grid builds them again from the new
        ' DataTable, and the fixed indexes below follow the table's column order.
        grdDocs.Columns.Clear()
        Dim ConString As String
        ConString = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
                ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;"
        Dim strSQL As String
        strSQL = "Select * from ToDoFiles WHERE CatID = " & mlCatID
        ' Fill opens and closes the adapter's own connection from the connection string, separate
        ' from the one used for the delete.
        Dim Da As New OleDb.OleDbDataAdapter(strSQL, ConString)
        ' Create the data set
        Dim Dt As New DataTable
        Da.Fill(Dt)
        ' Bind to a grid
        If Dt.Rows.Count <> 0 Then
            grdDocs.Visible = True
            grdDocs.DataSource = Dt
            grdDocs.Columns(0).Visible = False
            grdDocs.Columns(1).Visible = False
            grdDocs.Columns(2).HeaderText = "File name"
            grdDocs.Columns(3).HeaderText = "Description"
            grdDocs.Font = New Font("Arial", 10)
        Else
            ' If the category has no files left, the grid is hidden instead of being shown empty.
            grdDocs.Visible = False
        End If

        ' Clearing the fields means a second click on Delete stops at the empty-path check instead
        ' of running the delete again.
        txtFilePath.Text = ""
        txtDocDes.Text = ""

    End Sub

    ''' <summary>
    ''' Copies the file path (column 2) and description (column 3) of the grid's CurrentRow into the
    ''' text boxes that btnViewDoc and btnDeleteDoc read.
    ''' </summary>
    Private Sub grdDocs_CellClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles grdDocs.CellClick
        txtFilePath.Text = grdDocs.CurrentRow.Cells(2).Value
        txtDocDes.Text = grdDocs.CurrentRow.Cells(3).Value
    End Sub

    ''' <summary>
    ''' Opens the selected document with the program the shell associates with its file type, but
    ''' only after checking that a path was chosen and that the file still exists. For example, a
    ''' row whose file has been moved stops at the second message.
    ''' </summary>
    Private Sub btnViewDoc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewDoc.Click

        If txtFilePath.Text = "" Then
            MessageBox.Show("Please select a file to view.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        If Not System.IO.File.Exists(txtFilePath.Text) Then
            MessageBox.Show("The selected file to view does not exist." & vbCrLf & _
            "Please select a valid file", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If

        System.Diagnostics.Process.Start(txtFilePath.Text)

    End Sub

    ''' <summary>
    ''' Shows the help topic for the first visible panel, tested in the order pnlToDoItem,
    ''' pnlAttach, pnlNotes, pnlReports. If none of them is visible, no help appears, although
    ''' HelpNamespace has still been set from gsHelpFile.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        If pnlToDoItem.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
                HelpNavigator.Topic, "topic files\listinfo.htm")
        ElseIf pnlAttach.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
               HelpNavigator.Topic, "topic files\listfiles.htm")
        ElseIf pnlNotes.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
              HelpNavigator.Topic, "topic files\listnotes.htm")
        ElseIf pnlReports.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, _
              HelpNavigator.Topic, "topic files\listreps.htm")
        End If
    End Sub

    ''' <summary>
    ''' Each ticked report option sets gsReportFile and clears gsFormula before a new frmPreview is
    ''' created and shown, so those shared values are in place when the preview form starts. The
    ''' three checks are separate Ifs, and nothing opens when no option is ticked.
    ''' </summary>
    Private Sub btnPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnPrint.Click

        If rad1.Checked = True Then
            gsReportFile = "dresses.rpt"
            gsFormula = ""
            Dim frmPreview As New frmPreview
            frmPreview.Show()
        End If
        If rad2.Checked = True Then
            gsReportFile = "supdresses.rpt"
            gsFormula = ""
            Dim frmPreview As New frmPreview
            frmPreview.Show()
        End If
        If rad3.Checked = True Then
            gsReportFile = "cosdresses.rpt"
            gsFormula = ""
            Dim frmPreview As New frmPreview
            frmPreview.Show()
        End If


    End Sub

  
    ''' <summary>
    ''' Ticking the box shows datOrdDat2 placed 3 pixels above the checkbox's top; a checkbox at Top
    ''' 120 puts the picker at 117. Unticking only hides it. btnSave decides whether to save the
    ''' date from the checkbox, not from the picker's visibility.
    ''' </summary>
    Private Sub chkOrdDat2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOrdDat2.CheckedChanged
        If chkOrdDat2.Checked = True Then
            datOrdDat2.Top = chkOrdDat2.Top - 3
            datOrdDat2.Visible = True
        Else
            datOrdDat2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for datFitDat, aligned 3 pixels above chkFitDat.
    ''' </summary>
    Private Sub chkFitDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFitDat.CheckedChanged
        If chkFitDat.Checked = True Then
            datFitDat.Top = chkFitDat.Top - 3
            datFitDat.Visible = True
        Else
            datFitDat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Replaces the single Dress row with the form's current values, calls UpdateCountDownCalendar
    ''' for each of the nine date strings and switches back to pnlToDoItem. Every early Exit Sub
    ''' comes before the connection is opened, so a rejected save leaves the database unchanged.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.Click

        ' SelectedValue is Nothing when no supplier is chosen, and SupID is checked before
        ' anything else.
        If cboSupplier.SelectedValue Is Nothing Then
            MessageBox.Show("Please select a supplier.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            Exit Sub
        End If
        Dim c As New OleDb.OleDbCommand
        Dim s As String
        Dim cn As Object

        cn = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsDBFile & _
                                ";Jet OLEDB:Database Password=DB_PASSWORD_PLACEHOLDER;")

        ' Each of the nine dates becomes text only when its checkbox is ticked. Otherwise it is an
        ' empty string, which is both stored and passed to UpdateCountDownCalendar.
        Dim sOrdDat As String
        If chkOrdDat.Checked Then
            sOrdDat = datOrdDat.Value.ToShortDateString()
            ' The date is turned into short-date text in the current culture, which carries no
            ' time, and is kept to at most 10 characters.
            sOrdDat = Strings.Left(sOrdDat, 10)
        Else
            sOrdDat = ""
        End If

        Dim sOrdDat2 As String
        If chkOrdDat2.Checked Then
            sOrdDat2 = datOrdDat2.Value.ToShortDateString()
            sOrdDat2 = Strings.Left(sOrdDat2, 10)
        Else
            sOrdDat2 = ""
        End If

        Dim sFitDat As String
        If chkFitDat.Checked Then
            sFitDat = datFitDat.Value.ToShortDateString()
            sFitDat = Strings.Left(sFitDat, 10)
        Else
            sFitDat = ""
        End If

        Dim sFitDat2 As String
        If chkFitDat2.Checked Then
            sFitDat2 = datFitDat2.Value.ToShortDateString()
            sFitDat2 = Strings.Left(sFitDat2, 10)
        Else
            sFitDat2 = ""
        End If

        Dim sAltDat As String
        If chkAltDat.Checked Then
            sAltDat = datAltDat.Value.ToShortDateString()
            sAltDat = Strings.Left(sAltDat, 10)
        Else
            sAltDat = ""
        End If

        Dim sAltDat2 As String
        If chkAltDat2.Checked Then
            sAltDat2 = datAltDat2.Value.ToShortDateString()
            sAltDat2 = Strings.Left(sAltDat2, 10)
        Else
            sAltDat2 = ""
        End If

        Dim sAltFitDat As String
        If chkAltFitDat.Checked Then
            sAltFitDat = datAltFitDat.Value.ToShortDateString()
            sAltFitDat = Strings.Left(sAltFitDat, 10)
        Else
            sAltFitDat = ""
        End If

        Dim sAltFitDat2 As String
        If chkAltFitDat2.Checked Then
            sAltFitDat2 = datAltFitDat2.Value.ToShortDateString()
            sAltFitDat2 = Strings.Left(sAltFitDat2, 10)
        Else
            sAltFitDat2 = ""
        End If

        Dim sDelDat As String
        If chkDelDat.Checked Then
            sDelDat = datDelDat.Value.ToShortDateString()
            sDelDat = Strings.Left(sDelDat, 10)
        Else
            sDelDat = ""
        End If

        ' Blank amounts and counts are written back into the text boxes as "0", so the user sees 0
        ' after saving and these boxes pass the numeric checks below.
        If txtBDressCos.Text = "" Then
            txtBDressCos.Text = "0"
        End If
        If txtBHairCos.Text = "" Then
            txtBHairCos.Text = "0"
        End If
        If txtBJewelCos.Text = "" Then
            txtBJewelCos.Text = "0"
        End If
        If txtBLinCos.Text = "" Then
            txtBLinCos.Text = "0"
        End If
        If txtBMDressCos.Text = "" Then
            txtBMDressCos.Text = "0"
        End If
        If txtBDressCos.Text = "" Then
            txtBDressCos.Text = "0"
        End If
        If txtBHairCos.Text = "" Then
            txtBHairCos.Text = "0"
        End If
        If txtBJewelCos.Text = "" Then
            txtBJewelCos.Text = "0"
        End If
        If txtBLinCos.Text = "" Then
            txtBLinCos.Text = "0"
        End If
        If txtBMDressCos.Text = "" Then
            txtBMDressCos.Text = "0"
        End If
        If txtBMDressNum.Text = "" Then
            txtBMDressNum.Text = "0"
        End If
        If txtBMHairCos.Text = "" Then
            txtBMHairCos.Text = "0"
        End If
        If txtBMHairNum.Text = "" Then
            txtBMHairNum.Text = "0"
        End If
        If txtBMJewelCos.Text = "" Then
            txtBMJewelCos.Text = "0"
        End If
        If txtBMJewelNum.Text = "" Then
            txtBMJewelNum.Text = "0"
        End If
        If txtBMShoeCos.Text = "" Then
            txtBMShoeCos.Text = "0"
        End If
        If txtBMShoeNum.Text = "" Then
            txtBMShoeNum.Text = "0"
        End If
        If txtBShoeCos.Text = "" Then
            txtBShoeCos.Text = "0"
        End If
        If txtBTiaCos.Text = "" Then
            txtBTiaCos.Text = "0"
        End If
        If txtBVeilCos.Text = "" Then
            txtBVeilCos.Text = "0"
        End If
        ' These five costs are tested here and the other amounts and counts in the loop below, so
        ' non-numeric text shows a message before CDec runs.
        If IsNumeric(txtBDressCos.Text) = False Then
            MessageBox.Show("Please enter the costs without the currency symbol", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtBDressCos.Focus()
            Exit Sub
        End If
        If IsNumeric(txtBHairCos.Text) = False Then
            MessageBox.Show("Please enter the costs without the currency symbol", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtBHairCos.Focus()
            Exit Sub
        End If
        If IsNumeric(txtBJewelCos.Text) = False Then
            MessageBox.Show("Please enter the costs without the currency symbol", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtBJewelCos.Focus()
            Exit Sub
        End If
        If IsNumeric(txtBLinCos.Text) = False Then
            MessageBox.Show("Please enter the costs without the currency symbol", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtBLinCos.Focus()
            Exit Sub
        End If
        If IsNumeric(txtBMDressCos.Text) = False Then
            MessageBox.Show("Please enter the costs without the currency symbol", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtBMDressCos.Focus()
            Exit Sub
        End If
        ' The boxes are checked in array order. The first one that fails gets focus and the save
        ' stops there; for example, "3 pairs" in txtBMShoeNum stops the save with focus on that
        ' box.
        For Each tb As Control In New Control() {txtBMDressNum, txtBMHairCos, txtBMHairNum, txtBMJewelCos, txtBMJewelNum, txtBMShoeCos, txtBMShoeNum, txtBShoeCos, txtBTiaCos, txtBVeilCos}
            If IsNumeric(tb.Text) = False Then
                MessageBox.Show("Please enter the costs and numbers as figures without the currency symbol", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
                tb.Focus()
                Exit Sub
            End If
        Next

        ' The conversion follows the current culture. For example, "12.50" under an English
        ' culture gives 12.5, and a box left blank, now "0", gives 0.
        Dim BDressCos As Decimal = CDec(txtBDressCos.Text)
        Dim BHairCos As Decimal = CDec(txtBHairCos.Text)
        Dim BJewelCos As Decimal = CDec(txtBJewelCos.Text)
        Dim BLinCos As Decimal = CDec(txtBLinCos.Text)
        Dim BMDressCos As Decimal = CDec(txtBMDressCos.Text)
        Dim BMDressNum As Decimal = CDec(txtBMDressNum.Text)
        Dim BMHairCos As Decimal = CDec(txtBMHairCos.Text)
        Dim BMHairNum As Decimal = CDec(txtBMHairNum.Text)
        Dim BMJewelCos As Decimal = CDec(txtBMJewelCos.Text)
        Dim BMJewelNum As Decimal = CDec(txtBMJewelNum.Text)
        Dim BMShoeCos As Decimal = CDec(txtBMShoeCos.Text)
        Dim BMShoeNum As Decimal = CDec(txtBMShoeNum.Text)
        Dim BShoeCos As Decimal = CDec(txtBShoeCos.Text)
        Dim BTiaCos As Decimal = CDec(txtBTiaCos.Text)
        Dim BVeilCos As Decimal = CDec(txtBVeilCos.Text)

        ' This form keeps Dress to one row: every save removes all rows and inserts a fresh one.
        ' The delete and the insert run in one transaction on one open, so if the insert throws,
        ' the delete is rolled back and the old row stays.
        s = "DELETE * FROM Dress"
        Dim cmd As New OleDb.OleDbCommand(s, cn)
        ' Open runs before Try, so the Finally's Close covers only failures after the connection
        ' is open. With no Catch, a failure leaves the handler and skips the success message, the
        ' calendar calls and the panel switch below.
        cn.Open()
        Try
        Dim tr As OleDbTransaction = cn.BeginTransaction()
        c = New OleDb.OleDbCommand(s, cn, tr)
        c.ExecuteNonQuery()

        ' The statement has forty columns, forty ? placeholders in four groups of ten, and forty
        ' parameters below. OLE DB binds ? by position and ignores the @ names, so the
        ' AddWithValue calls must follow the column list exactly, including the order AltDat,
        ' AltFitDat, AltDat2, AltFitDat2.
        s = "INSERT INTO Dress (SupID, BDressCos,BDressDes,BVeilCos,BVeilDes,BTiaCos,BTiaDes,BShoeCos,BShoeDes,BJewelCos,BJewelDes,BLinCos,BLinDes,BHairCos,BHairDes,BMDressCos,BMDressNum,BMDressDes,BMShoeCos,BMShoeNum,BMShoeDes,BMJewelCos,BMJewelNum,BMJewelDes,BMHairCos,BMHairNum,BMHairDes,OrdDat,OrdDat2,FitDat,FitDat2,AltDat,AltFitDat,AltDat2,AltFitDat2,DelDat,DelCol,DelWho,DelInfo,DressNotes) " & _
        "VALUES (?,?,?,?,?,?,?,?,?,?," & _
        "?,?,?,?,?,?,?,?,?,?," & _
        "?,?,?,?,?,?,?,?,?,?," & _
        "?,?,?,?,?,?,?,?,?,?)"

        cmd = New OleDb.OleDbCommand(s, cn)
        c = New OleDb.OleDbCommand(s, cn, tr)
        ' SupID takes the combo's SelectedValue object as it is; the top of the handler has
        ' already checked that it is not Nothing.
        c.Parameters.AddWithValue("@SupID", cboSupplier.SelectedValue)
        c.Parameters.AddWithValue("@BDressCos", BDressCos)
        c.Parameters.AddWithValue("@BDressDes", txtBDressDes.Text)
        c.Parameters.AddWithValue("@BVeilCos", BVeilCos)
        c.Parameters.AddWithValue("@BVeilDes", txtBVeilDes.Text)
        c.Parameters.AddWithValue("@BTiaCos", BTiaCos)
        c.Parameters.AddWithValue("@BTiaDes", txtBTiaDes.Text)
        c.Parameters.AddWithValue("@BShoeCos", BShoeCos)
        c.Parameters.AddWithValue("@BShoeDes", txtBShoeDes.Text)
        c.Parameters.AddWithValue("@BJewelCos", BJewelCos)
        c.Parameters.AddWithValue("@BJewelDes", txtBJewelDes.Text)
        c.Parameters.AddWithValue("@BLinCos", BLinCos)
        c.Parameters.AddWithValue("@BLinDes", txtBLinDes.Text)
        c.Parameters.AddWithValue("@BHairCos", BHairCos)
        c.Parameters.AddWithValue("@BHairDes", txtBHairDes.Text)
        c.Parameters.AddWithValue("@BMDressCos", BMDressCos)
        c.Parameters.AddWithValue("@BMDressNum", BMDressNum)
        c.Parameters.AddWithValue("@BMDressDes", txtBMDressDes.Text)
        c.Parameters.AddWithValue("@BMShoeCos", BMShoeCos)
        c.Parameters.AddWithValue("@BMShoeNum", BMShoeNum)
        c.Parameters.AddWithValue("@BMShoeDes", txtBMShoeDes.Text)
        c.Parameters.AddWithValue("@BMJewelCos", BMJewelCos)
        c.Parameters.AddWithValue("@BMJewelNum", BMJewelNum)
        c.Parameters.AddWithValue("@BMJewelDes", txtBMJewelDes.Text)
        c.Parameters.AddWithValue("@BMHairCos", BMHairCos)
        c.Parameters.AddWithValue("@BMHairNum", BMHairNum)
        c.Parameters.AddWithValue("@BMHairDes", txtBMHairDes.Text)
        ' The dates are passed as short-date strings, or as empty strings, not as DateTime values.
        c.Parameters.AddWithValue("@OrdDat", sOrdDat)
        c.Parameters.AddWithValue("@OrdDat2", sOrdDat2)
        c.Parameters.AddWithValue("@FitDat", sFitDat)
        c.Parameters.AddWithValue("@FitDat2", sFitDat2)
        c.Parameters.AddWithValue("@AltDat", sAltDat)
        c.Parameters.AddWithValue("@AltFitDat", sAltFitDat)
        c.Parameters.AddWithValue("@AltDat2", sAltDat2)
        c.Parameters.AddWithValue("@AltFitDat2", sAltFitDat2)
        c.Parameters.AddWithValue("@DelDat", sDelDat)
        c.Parameters.AddWithValue("@DelCol", cboDelCol.Text)
        c.Parameters.AddWithValue("@DelWho", txtDelWho.Text)
        c.Parameters.AddWithValue("@DelInfo", txtDelInfo.Text)
        c.Parameters.AddWithValue("@DressNotes", txtNotes.Text)
        c.ExecuteNonQuery()
        tr.Commit()
        Finally
        cn.Close()
        End Try

        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)

        ' UpdateCountDownCalendar is called once for each of the same nine dates, each tagged with
        ' its Dress column name. Unticked dates are passed as empty strings, so cleared dates are
        ' sent as well as set ones.
        UpdateCountDownCalendar(sOrdDat, "AUTO", "Dress.OrdDat", "", 0)
        UpdateCountDownCalendar(sOrdDat2, "AUTO", "Dress.OrdDat2", "", 0)
        UpdateCountDownCalendar(sFitDat, "AUTO", "Dress.FitDat", "", 0)
        UpdateCountDownCalendar(sFitDat2, "AUTO", "Dress.FitDat2", "", 0)
        UpdateCountDownCalendar(sAltDat, "AUTO", "Dress.AltDat", "", 0)
        UpdateCountDownCalendar(sAltFitDat, "AUTO", "Dress.AltFitDat", "", 0)
        UpdateCountDownCalendar(sAltDat2, "AUTO", "Dress.AltDat2", "", 0)
        UpdateCountDownCalendar(sAltFitDat2, "AUTO", "Dress.AltFitDat2", "", 0)
        UpdateCountDownCalendar(sDelDat, "AUTO", "Dress.DelDat", "", 0)

        ' mMode is reset to an empty string before the view switches back to pnlToDoItem and
        ' DisplayData runs.
        mMode = ""

        pnlToDoItem.Visible = True
        pnlToDoItem.BringToFront()
        pnlReports.Visible = False
        DisplayData()
    End Sub

    Private Sub chkOrdDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkOrdDat.CheckedChanged
        If chkOrdDat.Checked = True Then
            datOrdDat.Top = chkOrdDat.Top - 3
            datOrdDat.Visible = True
        Else
            datOrdDat.Visible = False
        End If
    End Sub

   
    ''' <summary>
    ''' Same pattern for datDelDat, aligned 3 pixels above chkDelDat.
    ''' </summary>
    Private Sub chkDelDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDelDat.CheckedChanged
        If chkDelDat.Checked = True Then
            datDelDat.Top = chkDelDat.Top - 3
            datDelDat.Visible = True
        Else
            datDelDat.Visible = False
        End If
    End Sub

  
    ''' <summary>
    ''' Same pattern for datFitDat2, aligned 3 pixels above chkFitDat2.
    ''' </summary>
    Private Sub chkFitDat2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkFitDat2.CheckedChanged
        If chkFitDat2.Checked = True Then
            datFitDat2.Top = chkFitDat2.Top - 3
            datFitDat2.Visible = True
        Else
            datFitDat2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for datAltDat, aligned 3 pixels above chkAltDat.
    ''' </summary>
    Private Sub chkAltDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAltDat.CheckedChanged
        If chkAltDat.Checked = True Then
            datAltDat.Top = chkAltDat.Top - 3
            datAltDat.Visible = True
        Else
            datAltDat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for datAltFitDat, aligned 3 pixels above chkAltFitDat.
    ''' </summary>
    Private Sub chkAltFitDat_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAltFitDat.CheckedChanged
        If chkAltFitDat.Checked = True Then
            datAltFitDat.Top = chkAltFitDat.Top - 3
            datAltFitDat.Visible = True
        Else
            datAltFitDat.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for datAltDat2, aligned 3 pixels above chkAltDat2.
    ''' </summary>
    Private Sub chkAltDat2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAltDat2.CheckedChanged
        If chkAltDat2.Checked = True Then
            datAltDat2.Top = chkAltDat2.Top - 3
            datAltDat2.Visible = True
        Else
            datAltDat2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Same pattern for datAltFitDat2, aligned 3 pixels above chkAltFitDat2.
    ''' </summary>
    Private Sub chkAltFitDat2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkAltFitDat2.CheckedChanged
        If chkAltFitDat2.Checked = True Then
            datAltFitDat2.Top = chkAltFitDat2.Top - 3
            datAltFitDat2.Visible = True
        Else
            datAltFitDat2.Visible = False
        End If
    End Sub

    ''' <summary>
    ''' Opens the suppliers form in this form's place. glSupID takes the current supplier (Nothing
    ''' when none is chosen), gbReturnToMenu is set to False and gFrmReturnTo points at this form.
    ''' The default frmSuppliers instance is shown and then given this form's position and size.
    ''' This form is hidden rather than closed, so its state remains.
    ''' </summary>
    Private Sub btnSuppliers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSuppliers.Click

        glSupID = cboSupplier.SelectedValue
        gbReturnToMenu = False
        gFrmReturnTo = Me
        My.Forms.frmSuppliers.Show()
        My.Forms.frmSuppliers.Top = Me.Top
        My.Forms.frmSuppliers.Left = Me.Left
        My.Forms.frmSuppliers.Width = Me.Width
        My.Forms.frmSuppliers.Height = Me.Height
        Me.Visible = False

    End Sub
End Class
