' Runs the company menu panel of the main form, its navigation labels and its backup and restore
' panel. Entering the menu first queries due reminders and shows each one in a modal frmDingDong,
' then swaps pnlSelectDB for pnlCpyMenu. Most labels open another form placed over this one and
' hide this form, and hover turns their text DarkOrchid until the mouse leaves. The backup handler
' copies every file named in grdBackup from gsAppPath into a chosen folder, then copies the
' control and base databases under fixed names. Data passes to other forms through shared global
' variables that are set before those forms are shown.
Imports System.Data
Imports System.Data.OleDb
Imports System.IO

Partial Public Class frmMainMenu
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' These labels act as buttons: each has a Click handler plus MouseHover and MouseLeave
    ''' handlers that switch its text between DarkOrchid and Black.
    ''' </summary>
    Friend WithEvents btnFin As System.Windows.Forms.Label
    Friend WithEvents btnCpyDet As System.Windows.Forms.Label
    Friend WithEvents btnRem As System.Windows.Forms.Label
    Friend WithEvents btnBac As System.Windows.Forms.Label
    Friend WithEvents btnDry As System.Windows.Forms.Label
    Friend WithEvents btnSupEst As System.Windows.Forms.Label
    Friend WithEvents btnCli As System.Windows.Forms.Label
    Friend WithEvents btnChk As System.Windows.Forms.Label
    Friend WithEvents btnCamMnt As System.Windows.Forms.Label
    Friend WithEvents lblChecklist As System.Windows.Forms.Label
    Friend WithEvents lblBackup As System.Windows.Forms.Label
    ''' <summary>
    ''' Holds the backup destination folder, filled by btnBackPath_Click or typed by hand, and read
    ''' by btnBackup_Click.
    ''' </summary>
    Friend WithEvents txtBackPath As System.Windows.Forms.TextBox

    'On click of Copy Database
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button2.Click
        'Set up connection
        Dim sConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;"
        'Set zero values
        glSupID = 0
        ' Clears glSupID and glCatID to zero, so any form that reads them after the menu opens
        ' starts from zero rather than a value left by earlier use.
        glCatID = 0
        gbReturnToMenu = True
        '*******************************************'
        'Check Reminders
        '*******************************************'
        Dim sSQL As String
        ' Takes the first ten characters of today's date string, whose layout depends on the
        ' current culture's date format.
        Dim sTodaysDate As String = Strings.Left(Today.ToString(), 10)
        ' gsReportType stays "Company" while the reminder dialogs are shown and becomes "Client"
        ' only after the menu is revealed, so frmDingDong sees "Company".
        gsReportType = "Company"
        sConn = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;"
        sSQL = "SELECT * FROM Remind WHERE Dat <= " & Today & " AND Start='Y';"
        sSQL = "SELECT * FROM Remind WHERE (((Remind.Start)='Y') AND ((Remind.Dat)<=#" & Today & "#));"
        ' This is the query that runs. It compares Dat against Jet's Now() inside the database,
        ' selecting reminders due at or before the current moment whose Start is 'Y'.
        sSQL = "SELECT * FROM Remind WHERE Dat <= Now() AND Start='Y';"
        Dim Data As New OleDbDataAdapter(sSQL, sConn)
        Dim table As New DataTable()
        Dim row As DataRow
        ' Fill opens and closes the connection itself, so no explicit Open or Close is needed.
        Data.Fill(table)
        ' With no due reminders, no dialog appears and control falls through to show the menu.
        If table.Rows.Count = 0 Then

        Else
            ' Each due reminder gets its own frmDingDong shown modally, so the loop waits for each
            ' dialog to close and reminders appear one after another. Its ID, text and due date
            ' reach the dialog through the globals set just before ShowDialog.
            For Each row In table.Rows
                Dim X As New frmDingDong
                glReminderID = row("ID")
                gsReminderTxt = row("Txt")
                gsReminderDueDate = row("Dat")
                X.ShowDialog()
            Next

            gbRemindersDone = True
        End If

        ' gbRemindersDone ends True whether or not any reminder was found.
        gbRemindersDone = True

        ' Reveals the company menu over the database selection panel and hides the selection
        ' panel.
        pnlCpyMenu.Visible = True
        pnlCpyMenu.BringToFront()
        pnlSelectDB.Visible = False
        gsReportType = "Client"
    End Sub

    ''' <summary>
    ''' Refills the database grid with FillGrid before showing the selection panel again, so it
    ''' shows the current list.
    ''' </summary>
    Private Sub btnBack5_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack5.Click
        FillGrid()
        pnlSelectDB.Visible = True
        pnlSelectDB.BringToFront()
        pnlCpyMenu.Visible = False

    End Sub

    Private Sub btnCpyDet_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCpyDet.MouseHover
        btnCpyDet.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub btnCpyDet_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCpyDet.MouseLeave
        btnCpyDet.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Navigation pattern shared by the menu handlers: show the target form's default instance,
    ''' copy this form's position and size onto it so it opens in the same place, then hide this
    ''' form rather than close it.
    ''' </summary>
    Private Sub btnCli_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCli.Click
        frmClients.Show()
        frmClients.Top = Me.Top
        frmClients.Left = Me.Left
        frmClients.Width = Me.Width
        frmClients.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub btnCli_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCli.MouseHover
        btnCli.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub btnCli_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCli.MouseLeave
        btnCli.ForeColor = Color.Black
    End Sub

    Private Sub btnFin_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFin.Click
        ' Of the handlers here, only this one and btnSupEst_Click set gbFormLoading before showing
        ' their form, so the target form's load-time code can read it as True.
        gbFormLoading = True
        frmFinances.Show()
        frmFinances.Top = Me.Top
        frmFinances.Left = Me.Left
        frmFinances.Width = Me.Width
        frmFinances.Height = Me.Height
        Me.Visible = False
    End Sub

    Private Sub btnFin_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFin.MouseHover
        btnFin.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub btnFin_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnFin.MouseLeave
        btnFin.ForeColor = Color.Black
    End Sub

    Private Sub btnSupEst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSupEst.Click
        gbFormLoading = True
        frmSupplierDirectory.Show()
        frmSupplierDirectory.Top = Me.Top
        frmSupplierDirectory.Left = Me.Left
        frmSupplierDirectory.Width = Me.Width
        frmSupplierDirectory.Height = Me.Height
        Me.Visible = False
    End Sub

    Private Sub btnSupEst_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupEst.MouseHover
        btnSupEst.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub btnSupEst_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSupEst.MouseLeave
        btnSupEst.ForeColor = Color.Black
    End Sub

    Private Sub btnChk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnChk.Click
        ' Opens frmChecklistCompany; lblChecklist_Click opens the separate frmChecklist.
        frmChecklistCompany.Show()
        frmChecklistCompany.Top = Me.Top
        frmChecklistCompany.Left = Me.Left
        frmChecklistCompany.Width = Me.Width
        frmChecklistCompany.Height = Me.Height
        Me.Visible = False
    End Sub

    Private Sub btnChk_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChk.MouseHover
        btnChk.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub btnChk_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnChk.MouseLeave
        btnChk.ForeColor = Color.Black
    End Sub

    Private Sub btnDry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDry.Click
        frmDiary.Show()
        frmDiary.Top = Me.Top
        frmDiary.Left = Me.Left
        frmDiary.Width = Me.Width
        frmDiary.Height = Me.Height
        Me.Visible = False
    End Sub

    Private Sub btnDry_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDry.MouseHover
        btnDry.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub btnDry_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDry.MouseLeave
        btnDry.ForeColor = Color.Black
    End Sub

    Private Sub btnRem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRem.Click
        frmRemindersCompany.Show()
        frmRemindersCompany.Top = Me.Top
        frmRemindersCompany.Left = Me.Left
        frmRemindersCompany.Width = Me.Width
        frmRemindersCompany.Height = Me.Height
        Me.Visible = False
    End Sub

    Private Sub btnRem_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRem.MouseHover
        btnRem.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub btnRem_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnRem.MouseLeave
        btnRem.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Shows the backup panel, hides both pnlMain and pnlCpyMenu, then runs FillBackupGrid to load
    ''' the rows that btnBackup_Click copies.
    ''' </summary>
    Private Sub btnBac_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBac.Click
        pnlBackup.Visible = True
        pnlBackup.BringToFront()
        pnlMain.Visible = False
        pnlCpyMenu.Visible = False
        FillBackupGrid()
    End Sub

    Private Sub btnBac_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBac.MouseHover
        btnBac.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub btnBac_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnBac.MouseLeave
        btnBac.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Returns to database selection, refreshing its grid first and hiding pnlMain.
    ''' </summary>
    Private Sub btnBack6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack6.Click
        FillGrid()
        pnlSelectDB.Visible = True
        pnlSelectDB.BringToFront()
        pnlMain.Visible = False
    End Sub

    Private Sub btnCamMnt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCamMnt.Click
        frmCamMnt.Show()
        frmCamMnt.Top = Me.Top
        frmCamMnt.Left = Me.Left
        frmCamMnt.Width = Me.Width
        frmCamMnt.Height = Me.Height
        Me.Visible = False
    End Sub

    Private Sub btnCamMnt_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCamMnt.MouseHover
        btnCamMnt.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub btnCamMnt_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnCamMnt.MouseLeave
        btnCamMnt.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Opens frmChecklist with the same placement-and-hide pattern as the other menu labels.
    ''' </summary>
    Private Sub lblChecklist_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblChecklist.Click
        frmChecklist.Show()
        frmChecklist.Top = Me.Top
        frmChecklist.Left = Me.Left
        frmChecklist.Width = Me.Width
        frmChecklist.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblChecklist_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChecklist.MouseHover
        lblChecklist.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblChecklist_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblChecklist.MouseLeave
        lblChecklist.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Does the same as btnBac_Click, so either label opens the backup panel.
    ''' </summary>
    Private Sub lblBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBackup.Click
        pnlBackup.Visible = True
        pnlBackup.BringToFront()
        pnlMain.Visible = False
        pnlCpyMenu.Visible = False
        FillBackupGrid()
    End Sub

    Private Sub lblBackup_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBackup.MouseHover
        lblBackup.ForeColor = Color.DarkOrchid
    End Sub

    Private Sub lblBackup_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblBackup.MouseLeave
        lblBackup.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Returns from the backup panel to database selection without calling FillGrid, unlike
    ''' btnBack5_Click and btnBack6_Click.
    ''' </summary>
    Private Sub btnBack7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack7.Click
        pnlBackup.Visible = False
        pnlSelectDB.Visible = True
        pnlSelectDB.BringToFront()
    End Sub

    ''' <summary>
    ''' Copies each file listed in grdBackup, then the control and base databases, into the folder
    ''' in txtBackPath, overwriting files of the same name there.
    ''' </summary>
    Private Sub btnBackup_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackup.Click
        Dim I As Decimal

        'Check that the backup filepath has been completed.
        If txtBackPath.Text = "" Then
            MessageBox.Show("Please select a vaild backup folder.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtBackPath.Focus()
            Return
        End If

        'Check the directory exisists
        Dim folderExists As Boolean
        folderExists = My.Computer.FileSystem.DirectoryExists(txtBackPath.Text)

        If Not folderExists Then
            MessageBox.Show("The selected folder does not exist." & vbCrLf & "Please select a vaild backup folder.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            txtBackPath.Focus()
            Return
        End If

        Dim sPath As String

        ' Trims one trailing backslash so later joins add exactly one, e.g. "D:\Backups\" becomes
        ' "D:\Backups" and file "Cab1.mdb" goes to "D:\Backups\Cab1.mdb".
        If Strings.Right(txtBackPath.Text, 1) <> "\" Then
            sPath = txtBackPath.Text
        Else
            sPath = Strings.Left(txtBackPath.Text, Len(txtBackPath.Text) - 1)
        End If

        Dim cmd As OleDbCommand = New OleDbCommand()
        Dim CONNstring As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;"
        Dim CONN As OleDbConnection = New OleDbConnection(CONNstring)

        I = 0

        'This variable will name the copied backup.  it will have the name of the backup cabinet with the date appended.

        Dim sBackupName As String
        Dim sCopiedBackupName As String

        I = 0
        Dim cmd2 As OleDbCommand = New OleDbCommand()
        Dim CONNstring2 As String = "Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & gsCtrlDBFile & ";Jet OLEDB:Database Password=DB_PASSWORD;"
        Dim CONN2 As OleDbConnection = New OleDbConnection(CONNstring2)

        ' Sorting by column 0 first means the indexed loop below walks the rows in that sorted
        ' order.
        grdBackup.Sort(grdBackup.Columns(0), System.ComponentModel.ListSortDirection.Ascending)
        grdBackup.Columns(24).ReadOnly = False
        For Each row As DataGridViewRow In grdBackup.Rows 'looping through rows
            If Convert.IsDBNull(grdBackup.Rows(Convert.ToInt32(I)).Cells(1).Value) Then

            Else
                sBackupName = CType(grdBackup.Rows(Convert.ToInt32(I)).Cells(1).Value, String)
                If sBackupName <> "" Then
                    sCopiedBackupName = sBackupName
                    sBackupName = gsAppPath & "\" & sBackupName
                    ' For cell "Cab1.mdb", copies gsAppPath\Cab1.mdb to sPath\Cab1.mdb,
                    ' overwriting any existing copy. A missing source file throws here, which ends
                    ' the handler with no success message.
                    My.Computer.FileSystem.CopyFile(sBackupName, sPath & "\" & sCopiedBackupName, True)
                End If
            End If

            I = I + 1
        Next

        ' The control and base databases are saved under fixed names, whatever their source file
        ' names are.
        My.Computer.FileSystem.CopyFile(gsCtrlDBFile, sPath & "\WPControl.Mdb", True)
        My.Computer.FileSystem.CopyFile(gsBaseDBFile, sPath & "\WPBaseData.mdb", True)

        ' Reached only when every copy above has finished without an exception.
        MessageBox.Show("Backup completed successfully.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Warning)

    End Sub

    ''' <summary>
    ''' Browsing is rooted at the Desktop and offers no New Folder button. Cancelling leaves
    ''' txtBackPath unchanged.
    ''' </summary>
    Private Sub btnBackPath_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackPath.Click
        Dim fbdDialog As New FolderBrowserDialog()

        'Prompt the user with a Folder Browser Dialog 
        fbdDialog.Description = "Please select a folder for the download."

        'Don't forget to tell the folder browser dialog which folders 
        'you are going to allow the user to select. 
        'The default is the Desktop which is also generally a good starting point. 
        fbdDialog.ShowNewFolderButton = False

        fbdDialog.RootFolder = System.Environment.SpecialFolder.Desktop
        fbdDialog.SelectedPath = My.Computer.FileSystem.SpecialDirectories.Desktop

        'must use the ShowDialog()
        'Because it forces the modality of the dialogbox, 
        'it prevents the user from executing any other actions in other windows 
        'in your application until the dialog box is closed. 
        If fbdDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
            txtBackPath.Text = fbdDialog.SelectedPath
        Else
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Copies a file the user picks into gsAppPath under the same file name, replacing the current
    ''' file. Cancelling either the first confirmation or the file dialog stops before anything is
    ''' copied.
    ''' </summary>
    Private Sub btnRestore_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim NewFileName As String
        Dim OrigFileName As String
        Dim SourceFileExists As Boolean

        If MessageBox.Show("The current Client database will be overwritten with the most recent backup." & vbCrLf & "Are you sure you wish to continue?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
            Exit Sub
        End If

        If OpenFileDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If

        Dim path As String = OpenFileDialog1.FileName

        OrigFileName = path

        NewFileName = System.IO.Path.GetFileName(OrigFileName)
        ' The existence check is on the destination in gsAppPath, not on the chosen file. For
        ' example, picking E:\Back\Cab1.mdb checks gsAppPath\Cab1.mdb.
        SourceFileExists = My.Computer.FileSystem.FileExists(gsAppPath & "\" & NewFileName)

        ' When no file of that name is in gsAppPath yet, a second confirmation is asked. Answering
        ' Yes still copies the file in as new.
        If Not SourceFileExists Then

            If MessageBox.Show("The source Client database cannot be found." & vbCrLf & "Are you sure you wish to continue?", "Confetti and Cake Professional", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.No Then
                Exit Sub
            End If

        End If

        My.Computer.FileSystem.CopyFile(path, gsAppPath & "\" & NewFileName, True)

    End Sub

    Private Sub DataGridView1_CellContentClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles DataGridView1.CellContentClick

    End Sub

    ''' <summary>
    ''' Blanks column 5 cells whose first ten characters are "01/01/1980", so that date shows as
    ''' empty. Any other value is displayed unchanged.
    ''' </summary>
    Private Sub DataGridView1_CellFormatting(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellFormattingEventArgs) Handles DataGridView1.CellFormatting

        If e.ColumnIndex = 5 Then
            If Strings.Left(e.Value, 10) = "01/01/1980" Then
                e.Value = ""
            Else
                e.Value = e.Value
            End If
        End If

    End Sub

    Private Sub pnlBackup_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlBackup.Paint

    End Sub

End Class
