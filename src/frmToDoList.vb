' Runs a to-do screen built from three panels that take turns being visible: pnlToDo for
' navigation, pnlSupplierNotes for per-category notes and pnlCatMnt for adding categories. The
' Activated handler fills the header from global settings and loads the category combo from the
' control database. btnGo stores the chosen category in mlCatID. The save and print handlers then
' rely on that value to replace the category's single CatNotes row, and print also hands a report
' file and formula to frmPreview through globals. Adding a category writes the name to the control
' database, the base database and each client database marked as created, then reloads the combo.
Imports system
imports system.string
Imports System.Drawing
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Public Class frmToDoList
    ''' <summary>
    ''' Category chosen by btnGo; both notes handlers use it to key their delete and insert, so it
    ''' must be set by btnGo before either runs.
    ''' </summary>
    Dim mlCatID As Long
    ''' <summary>
    ''' Public edit-mode flag: btnAddCat sets it to "AddCat", and every handler that returns to
    ''' pnlToDo or leaves the form clears it to an empty string.
    ''' </summary>
    Public mMode As String
    ''' <summary>
    ''' Runs on each activation, including each return from a form that showed this one again, so
    ''' the header and combo are rebuilt every time and any earlier combo selection is lost.
    ''' </summary>
    Private Sub frmToDoList_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        Dim msSQL As String
        Dim msConn As String

        ' Set on each activation because btnPrintNotes switches this global to "Company" before
        ' opening the preview.
        gsReportType = "Client"
        lblBrideGroom.Text = gsYourName + vbCrLf + "Wedding of " + gsBride + " and " + gsGroom
        ' With no wedding date, only lblWeddingDate is cleared and the header keeps its two lines;
        ' with a date, a third line carrying the date and glDaysLeft is added to lblBrideGroom
        ' instead.
        If gsWeddingDate = "" Then
            lblWeddingDate.Text = ""
        Else
            lblBrideGroom.Text = lblBrideGroom.Text + vbCrLf + "on " + gsWeddingDate + " (" + glDaysLeft + " days to go)"
        End If

        ' The same connection string to gsCtrlDBFile is rebuilt in each handler here; the Jet 4.0
        ' provider means the file is an Access database.
        msConn = "Provider=Microsoft.Jet.OLEDB.4.0;" + _
        "Data Source=" + gsCtrlDBFile + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' Only categories with CatID above 27 reach the combo, sorted by name, so rows at or below
        ' that ID stay out of the notes workflow.
        msSQL = "SELECT CatID, CatNam FROM Category WHERE CatID > 27 ORDER BY CatNam;"
        Dim dataAdapter As New OleDbDataAdapter(msSQL, msConn)
        Dim dataTable As New DataTable
        dataAdapter.Fill(dataTable)
        cboCategory.DataSource = dataTable
        cboCategory.DisplayMember = "CatNam"
        cboCategory.ValueMember = "CatID"
        ' Because the query only returns IDs above 27, no item has the value -1, so this leaves
        ' the combo with no selection and an empty Text, which btnGo then rejects.
        cboCategory.SelectedValue = -1
    End Sub

    ''' <summary>
    ''' End stops the whole application, not just this form, so closing this window ends the program
    ''' even if other forms are still hidden.
    ''' </summary>
    Private Sub frmToDoList_FormClosing(ByVal sender As System.Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        End
    End Sub
    ''' <summary>
    ''' Navigation pattern used by the handlers below: show the target, give it this form's position
    ''' and size so the swap looks like one window, then hide this form. Hiding rather than
    ''' disposing keeps this instance alive for when it is shown again.
    ''' </summary>
    Private Sub btnMainMenu3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu3.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Picks the help topic from the visible panel; while pnlSupplierNotes is showing, neither
    ''' branch matches and no help opens.
    ''' </summary>
    Private Sub picBoxHELP_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles picBoxHELP.Click
        HelpProvider1.HelpNamespace = gsHelpFile
        If pnlToDo.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\list.htm")
        ElseIf pnlCatMnt.Visible = True Then
            Help.ShowHelp(Me, HelpProvider1.HelpNamespace, HelpNavigator.Topic, "topic files\supplierdirectorycategorymaint.htm")
        End If
    End Sub
    ''' <summary>
    ''' Each item label pairs a Click handler that opens its section form with the same bounds
    ''' hand-over as btnMainMenu3, and a hover/leave pair that tints the label as a link.
    ''' </summary>
    Private Sub lblVenue_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVenue.Click
        frmVenue.Show()
        frmVenue.Top = Me.Top
        frmVenue.Left = Me.Left
        frmVenue.Width = Me.Width
        frmVenue.Height = Me.Height
        Me.Visible = False

    End Sub
    ''' <summary>
    ''' The hover colour is undone only by MouseLeave, so each label needs both handlers.
    ''' </summary>
    Private Sub lblVenue_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVenue.MouseHover
        lblVenue.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblVenue_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVenue.MouseLeave
        lblVenue.ForeColor = Color.Black
    End Sub
    Private Sub lblCeremony_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCeremony.Click
        frmCeremony.Show()
        frmCeremony.Top = Me.Top
        frmCeremony.Left = Me.Left
        frmCeremony.Width = Me.Width
        frmCeremony.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblCeremony_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCeremony.MouseHover
        lblCeremony.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblCeremony_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCeremony.MouseLeave
        lblCeremony.ForeColor = Color.Black
    End Sub
    Private Sub lblWedBrek_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWedBrek.Click
        frmBreakfast.Show()
        frmBreakfast.Top = Me.Top
        frmBreakfast.Left = Me.Left
        frmBreakfast.Width = Me.Width
        frmBreakfast.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblWedBrek_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWedBrek.MouseHover
        lblWedBrek.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblWedBrek_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblWedBrek.MouseLeave
        lblWedBrek.ForeColor = Color.Black
    End Sub
    Private Sub lblRec_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRec.Click
        frmReception.Show()
        frmReception.Top = Me.Top
        frmReception.Left = Me.Left
        frmReception.Width = Me.Width
        frmReception.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblRec_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRec.MouseHover
        lblRec.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblRec_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRec.MouseLeave
        lblRec.ForeColor = Color.Black
    End Sub
    Private Sub lblCater_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCater.Click
        frmCatering.Show()
        frmCatering.Top = Me.Top
        frmCatering.Left = Me.Left
        frmCatering.Width = Me.Width
        frmCatering.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblCater_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCater.MouseHover
        lblCater.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblCater_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCater.MouseLeave
        lblCater.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Label and form names do not always match; for example lblSuits opens frmMaleWear and
    ''' lblRehearsal opens frmDinner, so check the Show call when tracing a link.
    ''' </summary>
    Private Sub lblHoney_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHoney.Click
        frmHoneymoon.Show()
        frmHoneymoon.Top = Me.Top
        frmHoneymoon.Left = Me.Left
        frmHoneymoon.Width = Me.Width
        frmHoneymoon.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblHoney_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHoney.MouseHover
        lblHoney.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblHoney_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHoney.MouseLeave
        lblHoney.ForeColor = Color.Black
    End Sub
    Private Sub lblNight_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNight.Click
        frmWeddingNightAccommodation.Show()
        frmWeddingNightAccommodation.Top = Me.Top
        frmWeddingNightAccommodation.Left = Me.Left
        frmWeddingNightAccommodation.Width = Me.Width
        frmWeddingNightAccommodation.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblNight_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNight.MouseHover
        lblNight.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblNight_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblNight.MouseLeave
        lblNight.ForeColor = Color.Black
    End Sub
    Private Sub lblMusic_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMusic.Click
        frmWeddingMusic.Show()
        frmWeddingMusic.Top = Me.Top
        frmWeddingMusic.Left = Me.Left
        frmWeddingMusic.Width = Me.Width
        frmWeddingMusic.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblMusic_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMusic.MouseHover
        lblMusic.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblMusic_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMusic.MouseLeave
        lblMusic.ForeColor = Color.Black
    End Sub
    Private Sub lblTransport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTransport.Click
        frmTransport.Show()
        frmTransport.Top = Me.Top
        frmTransport.Left = Me.Left
        frmTransport.Width = Me.Width
        frmTransport.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblTransport_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTransport.MouseHover
        lblTransport.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblTransport_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblTransport.MouseLeave
        lblTransport.ForeColor = Color.Black
    End Sub
    Private Sub lblPhoto_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPhoto.Click
        frmPhotographer.Show()
        frmPhotographer.Top = Me.Top
        frmPhotographer.Left = Me.Left
        frmPhotographer.Width = Me.Width
        frmPhotographer.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblPhoto_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPhoto.MouseHover
        lblPhoto.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblPhoto_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblPhoto.MouseLeave
        lblPhoto.ForeColor = Color.Black
    End Sub
    Private Sub lblVideo_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVideo.Click
        frmVideographer.Show()
        frmVideographer.Top = Me.Top
        frmVideographer.Left = Me.Left
        frmVideographer.Width = Me.Width
        frmVideographer.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblVideo_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVideo.MouseHover
        lblVideo.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblVideo_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblVideo.MouseLeave
        lblVideo.ForeColor = Color.Black
    End Sub
    Private Sub lblFlowers_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFlowers.Click
        frmFlowers.Show()
        frmFlowers.Top = Me.Top
        frmFlowers.Left = Me.Left
        frmFlowers.Width = Me.Width
        frmFlowers.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblFlowers_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFlowers.MouseHover
        lblFlowers.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblFlowers_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblFlowers.MouseLeave
        lblFlowers.ForeColor = Color.Black
    End Sub
    Private Sub lblRings_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRings.Click
        frmRings.Show()
        frmRings.Top = Me.Top
        frmRings.Left = Me.Left
        frmRings.Width = Me.Width
        frmRings.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblRings_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRings.MouseHover
        lblRings.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblRings_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRings.MouseLeave
        lblRings.ForeColor = Color.Black
    End Sub

    ''' <summary>
    ''' Same pattern as the labels above; only the target form differs.
    ''' </summary>
    Private Sub lblCake_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCake.Click
        frmCake.Show()
        frmCake.Top = Me.Top
        frmCake.Left = Me.Left
        frmCake.Width = Me.Width
        frmCake.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblCake_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCake.MouseHover
        lblCake.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblCake_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblCake.MouseLeave
        lblCake.ForeColor = Color.Black
    End Sub
    Private Sub lblStationery_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStationery.Click
        frmStationery.Show()
        frmStationery.Top = Me.Top
        frmStationery.Left = Me.Left
        frmStationery.Width = Me.Width
        frmStationery.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblStationery_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStationery.MouseHover
        lblStationery.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblStationery_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStationery.MouseLeave
        lblStationery.ForeColor = Color.Black
    End Sub
    Private Sub lblDresses_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDresses.Click
        frmDress.Show()
        frmDress.Top = Me.Top
        frmDress.Left = Me.Left
        frmDress.Width = Me.Width
        frmDress.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblDresses_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDresses.MouseHover
        lblDresses.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblDresses_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblDresses.MouseLeave
        lblDresses.ForeColor = Color.Black
    End Sub
    Private Sub lblSuits_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSuits.Click
        frmMaleWear.Show()
        frmMaleWear.Top = Me.Top
        frmMaleWear.Left = Me.Left
        frmMaleWear.Width = Me.Width
        frmMaleWear.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblSuits_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSuits.MouseHover
        lblSuits.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblSuits_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblSuits.MouseLeave
        lblSuits.ForeColor = Color.Black
    End Sub
    Private Sub lblHair_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHair.Click
        frmHair.Show()
        frmHair.Top = Me.Top
        frmHair.Left = Me.Left
        frmHair.Width = Me.Width
        frmHair.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblHair_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHair.MouseHover
        lblHair.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblHair_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHair.MouseLeave
        lblHair.ForeColor = Color.Black
    End Sub
    Private Sub lblMakeup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMakeup.Click
        frmMakeup.Show()
        frmMakeup.Top = Me.Top
        frmMakeup.Left = Me.Left
        frmMakeup.Width = Me.Width
        frmMakeup.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblMakeup_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMakeup.MouseHover
        lblMakeup.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblMakeup_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMakeup.MouseLeave
        lblMakeup.ForeColor = Color.Black
    End Sub
    Private Sub lblLicense_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLicense.Click
        frmLicense.Show()
        frmLicense.Top = Me.Top
        frmLicense.Left = Me.Left
        frmLicense.Width = Me.Width
        frmLicense.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblLicense_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLicense.MouseHover
        lblLicense.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblLicense_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblLicense.MouseLeave
        lblLicense.ForeColor = Color.Black
    End Sub
    Private Sub lblInsurance_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblInsurance.Click
        frmInsurance.Show()
        frmInsurance.Top = Me.Top
        frmInsurance.Left = Me.Left
        frmInsurance.Width = Me.Width
        frmInsurance.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblInsurance_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblInsurance.MouseHover
        lblInsurance.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblInsurance_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblInsurance.MouseLeave
        lblInsurance.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' lblGifts and lblGiftParty lead to two separate forms, frmGiftList and frmGiftParty.
    ''' </summary>
    Private Sub lblGifts_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGifts.Click
        frmGiftList.Show()
        frmGiftList.Top = Me.Top
        frmGiftList.Left = Me.Left
        frmGiftList.Width = Me.Width
        frmGiftList.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblGifts_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGifts.MouseHover
        lblGifts.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblGifts_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGifts.MouseLeave
        lblGifts.ForeColor = Color.Black
    End Sub
    Private Sub lblGiftParty_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGiftParty.Click
        frmGiftParty.Show()
        frmGiftParty.Top = Me.Top
        frmGiftParty.Left = Me.Left
        frmGiftParty.Width = Me.Width
        frmGiftParty.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblGiftParty_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGiftParty.MouseHover
        lblGiftParty.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblGiftParty_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblGiftParty.MouseLeave
        lblGiftParty.ForeColor = Color.Black
    End Sub
    Private Sub lblStag_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStag.Click
        frmStag.Show()
        frmStag.Top = Me.Top
        frmStag.Left = Me.Left
        frmStag.Width = Me.Width
        frmStag.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblStag_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStag.MouseHover
        lblStag.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblStag_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStag.MouseLeave
        lblStag.ForeColor = Color.Black
    End Sub
    Private Sub lblHen_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHen.Click
        frmHen.Show()
        frmHen.Top = Me.Top
        frmHen.Left = Me.Left
        frmHen.Width = Me.Width
        frmHen.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblHen_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHen.MouseHover
        lblHen.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblHen_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblHen.MouseLeave
        lblHen.ForeColor = Color.Black
    End Sub
    Private Sub lblRehearsal_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRehearsal.Click
        frmDinner.Show()
        frmDinner.Top = Me.Top
        frmDinner.Left = Me.Left
        frmDinner.Width = Me.Width
        frmDinner.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblRehearsal_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRehearsal.MouseHover
        lblRehearsal.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblRehearsal_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblRehearsal.MouseLeave
        lblRehearsal.ForeColor = Color.Black
    End Sub
    Private Sub lblMisc_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMisc.Click
        frmMisc.Show()
        frmMisc.Top = Me.Top
        frmMisc.Left = Me.Left
        frmMisc.Width = Me.Width
        frmMisc.Height = Me.Height
        Me.Visible = False
    End Sub
    Private Sub lblMisc_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMisc.MouseHover
        lblMisc.ForeColor = Color.DarkOrchid
    End Sub
    Private Sub lblMisc_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblMisc.MouseLeave
        lblMisc.ForeColor = Color.Black
    End Sub
    ''' <summary>
    ''' Starts on pnlToDo with the notes panel hidden. pnlCatMnt's visibility is not touched here,
    ''' so it relies on the designer setting until btnCategory shows it.
    ''' </summary>
    Private Sub frmToDoList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pnlToDo.Visible = True
        pnlToDo.BringToFront()
        pnlSupplierNotes.Visible = False
        ' The form and every top-level label and panel get the same colour, so they blend with the
        ' form.
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer))
        Dim ctrControl As Control
        ' Me.Controls holds only direct children, so controls placed inside the panels keep their
        ' designer colours.
        For Each ctrControl In Me.Controls
            If TypeOf ctrControl Is Label Then
                ctrControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer))
            End If
            If TypeOf ctrControl Is Panel Then
                ctrControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(240, Byte), Integer), CType(CType(245, Byte), Integer))
            End If
            ' Top-level buttons get an equal-component grey instead.
            If TypeOf ctrControl Is Button Then
                ctrControl.BackColor = System.Drawing.Color.FromArgb(CType(CType(194, Byte), Integer), CType(CType(194, Byte), Integer), CType(CType(194, Byte), Integer))
            End If
        Next
    End Sub

    ''' <summary>
    ''' Moves from the category list to the notes panel and loads the stored notes for the chosen
    ''' category.
    ''' </summary>
    Private Sub btnGo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnGo.Click

        ' Checks Text rather than SelectedValue; after the -1 reset in the Activated handler, Text
        ' is empty until the user picks an item.
        If cboCategory.Text = "" Then
            MessageBox.Show("Please select a Category.", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Exclamation)
            cboCategory.Focus()
            Exit Sub
        End If

        ' SelectedValue is the CatID column from ValueMember, for example 31 if the user picked
        ' the row whose CatID is 31; save and print reuse it.
        mlCatID = cboCategory.SelectedValue
        lblSupNam.Text = cboCategory.Text
        Dim msSQL As String
        Dim msConn As String = "Provider=Microsoft.Jet.OLEDB.4.0;" + _
"Data Source=" + gsCtrlDBFile + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' The ID is concatenated straight into the SQL; it comes from a Long field, so only digits
        ' reach the statement.
        msSQL = "SELECT * FROM CatNotes WHERE CatID = " & mlCatID & ";"
        Dim dataAdapter As New OleDbDataAdapter(msSQL, msConn)
        Dim dataTable As New DataTable
        mMode = ""
        dataAdapter.Fill(dataTable)
        ' Only the first row is read. The save handlers keep at most one row per CatID by deleting
        ' before inserting, and a category with no row shows an empty box.
        If dataTable.Rows.Count <> 0 Then
            Dim dataRow As DataRow = dataTable.Rows(0)
            With dataRow
                txtNotes.Text = .Item("CatNot")
            End With
        Else
            txtNotes.Text = ""
        End If
        ' Brings the notes panel to the front before hiding pnlToDo, so only one of the two panels
        ' is visible afterwards.
        pnlSupplierNotes.Visible = True
        pnlSupplierNotes.BringToFront()
        pnlToDo.Visible = False
    End Sub
    ''' <summary>
    ''' A second main-menu button, probably on another panel; it behaves exactly like btnMainMenu3.
    ''' </summary>
    Private Sub btnMainMenu4_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu4.Click
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Visible = False
    End Sub
    ''' <summary>
    ''' Saves the current notes the same way btnSaveNotes does, then opens the preview. Saving first
    ''' means the report reads the text as it is on screen, not the last saved copy.
    ''' </summary>
    Private Sub btnPrintNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnPrintNotes.Click
        Dim ocmdData As New OleDbCommand
        Dim ocmdData2 As OleDbCommand
        Dim ocnData As Object
        Dim ocnData2 As Object
        Dim msSQL As String

        Dim appNewsletter As frmPreview

        ' Delete  
        ocnData = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" + _
      "Data Source=" + gsCtrlDBFile + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Delete-then-insert replaces the category's notes, so repeated saves never add a second
        ' row for the same CatID.
        ocmdData = New OleDbCommand("DELETE * " & _
          "FROM CatNotes WHERE CatID = " & mlCatID & "", ocnData)

        ocnData.Open()
        ocmdData2 = New OleDbCommand("DELETE * " & _
          "FROM CatNotes WHERE CatID = " & mlCatID & "", ocnData)

        ' Only ocmdData2 is executed; the command built just before it with the same text is not
        ' run.
        ocmdData2.ExecuteNonQuery()

        ' Closed here and reopened below for the insert; the Jet connection object is reused, not
        ' recreated.
        ocnData.Close()

        ' Insert into 
        msSQL = "INSERT INTO CatNotes (CatID, CatNot) "
        ' The CatID goes into the SQL text, while the notes text is bound to the ? placeholder.
        msSQL = msSQL & "VALUES (" & mlCatID & ",?)"

        ocmdData = New OleDbCommand(msSQL, ocnData)
        ocnData.Open()

        ocmdData2 = New OleDbCommand(msSQL, ocnData)
        ' OleDb binds ? placeholders by position, so the name "@CatNot" is only a label.
        ' LongVarWChar fits a long Unicode memo field, so notes of any length and with quotes are
        ' passed without escaping.
        ocmdData2.Parameters.Add("@CatNot", OleDbType.LongVarWChar).Value = txtNotes.Text
        ocmdData2.ExecuteNonQuery()

        ocnData.Close()

        ' frmPreview is given its report file, record formula and database type through these
        ' globals, so all three must be set before it is created.
        gsReportFile = "comsupnotes.rpt"
        ' Restricts the report to records whose SupID equals the chosen category's ID; for mlCatID
        ' = 31 the formula becomes {Suppliers.SupID} = 31.
        gsFormula = "{Suppliers.SupID} = " & mlCatID
        ' The notes are in the control database, as with the other company reports.
        gsReportType = "Company"
        ' A new preview form is created on each print, and this form stays visible behind it.
        appNewsletter = New frmPreview
        appNewsletter.Show()

    End Sub
    ''' <summary>
    ''' Leaves the notes panel without saving; edits in txtNotes are dropped, because btnGo reloads
    ''' the text next time.
    ''' </summary>
    Private Sub btnBack3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBack3.Click
        mMode = ""
        pnlToDo.Visible = True
        pnlToDo.BringToFront()
        pnlSupplierNotes.Visible = False
    End Sub
    ''' <summary>
    ''' Replaces the stored notes for mlCatID with the text box contents, confirms, and returns to
    ''' pnlToDo.
    ''' </summary>
    Private Sub btnSaveNotes_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSaveNotes.Click

        Dim ocmdData As New OleDbCommand
        Dim ocmdData2 As OleDbCommand
        Dim ocnData As Object
        Dim ocnData2 As Object
        Dim msSQL As String

        ocnData = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" + _
        "Data Source=" + gsCtrlDBFile + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Unlike the select in btnGo, this statement has no trailing semicolon; Jet accepts either
        ' form.
        msSQL = "DELETE * FROM CatNotes WHERE CatID = " & mlCatID & ""
        ocmdData = New OleDbCommand(msSQL, ocnData)

        'Open connection and run 
        ocnData.Open()

        ' The command executed is ocmdData2, built on the same open connection.
        ocmdData2 = New OleDbCommand(msSQL, ocnData)
        ocmdData2.ExecuteNonQuery()
        ocnData.Close()

        ' Insert into 
        msSQL = "INSERT INTO CatNotes (CatID, CatNot) "
        ' Example: with mlCatID = 31 the statement becomes INSERT INTO CatNotes (CatID, CatNot)
        ' VALUES (31,?), and the notes fill the placeholder.
        msSQL = msSQL & "VALUES (" & mlCatID & ",?)"

        ocmdData = New OleDbCommand(msSQL, ocnData)
        ocnData.Open()

        ocmdData2 = New OleDbCommand(msSQL, ocnData)
        ' Same positional binding as in btnPrintNotes; an empty text box stores an empty note
        ' rather than skipping the row.
        ocmdData2.Parameters.Add("@CatNot", OleDbType.LongVarWChar).Value = txtNotes.Text
        ocmdData2.ExecuteNonQuery()

        ocnData.Close()

        ' Shown after both statements have run; an exception in either one leaves this handler
        ' before the message.
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        mMode = ""
        pnlToDo.Visible = True
        pnlToDo.BringToFront()
        pnlSupplierNotes.Visible = False

    End Sub

    ''' <summary>
    ''' Returns to the main menu like the other menu buttons, but disposes this form instead of
    ''' hiding it, so it cannot be shown again through this instance.
    ''' </summary>
    Private Sub btnMainMenu7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMainMenu7.Click
        mMode = ""
        frmMainMenu.Show()
        frmMainMenu.Top = Me.Top
        frmMainMenu.Left = Me.Left
        frmMainMenu.Width = Me.Width
        frmMainMenu.Height = Me.Height
        Me.Dispose()
    End Sub

    ''' <summary>
    ''' Enables category entry: swaps the Add button for Save, sets the mode and clears the text box
    ''' for a new name.
    ''' </summary>
    Private Sub btnAddCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnAddCat.Click
        btnAddCat.Visible = False
        btnSavCat.Visible = True
        btnSavCat.BringToFront()
        ' Set here and cleared by every handler that leaves the panel.
        mMode = "AddCat"
        txtCatMnt.Enabled = True
        txtCatMnt.Focus()
        txtCatMnt.Text = ""
    End Sub
    ''' <summary>
    ''' Leaves category maintenance without saving; btnCategory disables and clears the text box
    ''' again on the next visit.
    ''' </summary>
    Private Sub btnBackCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBackCat.Click
        mMode = ""
        pnlToDo.Visible = True
        pnlToDo.BringToFront()
        pnlCatMnt.Visible = False
    End Sub
    ''' <summary>
    ''' Adds the typed name as a new Category row in the control database, then the base database,
    ''' then each client database listed as created.
    ''' </summary>
    Private Sub btnSavCat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSavCat.Click

        ' Only an empty name is rejected; duplicates and names made only of spaces are passed to
        ' the databases as typed.
        If txtCatMnt.Text = "" Then
            MessageBox.Show("Please enter the new category", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.Error)
            txtCatMnt.Focus()
            Exit Sub
        End If

        Dim ocmdData As New OleDbCommand
        Dim ocmdData2 As OleDbCommand
        Dim ocnData As Object
        Dim ocnData2 As Object
        Dim msSQL As String

        ocnData = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" + _
        "Data Source=" + gsCtrlDBFile + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        ' Only CatNam is supplied, so each database fills CatID itself for the new row.
        msSQL = "Insert INTO Category (CatNam) VALUES(?);"
        ocmdData = New OleDbCommand(msSQL, ocnData)
        'Open connection and run 
        ocnData.Open()

        ocmdData2 = New OleDbCommand(msSQL, ocnData)
        ocmdData2.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
        ocmdData2.ExecuteNonQuery()
        ocnData.Close()
        ' DoEvents lets the window repaint between database writes, since this handler runs on the
        ' UI thread.
        Application.DoEvents()

        ' The base database is gsBaseDBFile, not the control file. The command is built before the
        ' connection is opened, which works because it only needs the connection when it executes.
        ocnData2 = New OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;" + _
        "Data Source=" + gsBaseDBFile + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        msSQL = "Insert INTO Category (CatNam) VALUES(?);"
        ocmdData2 = New OleDbCommand(msSQL, ocnData2)
        ocmdData2.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
        ocnData2.Open()
        ocmdData2.ExecuteNonQuery()
        ocnData2.Close()
        Application.DoEvents()

        ' Loop round doing the same for each database in the table
        Dim odaData, odaData2, odaData3, odaData4 As OleDbDataAdapter
        Dim ocmdData4 As OleDbCommand
        Dim ocmdData3 As OleDbCommand
        Dim osSQL, osSQL2, osSQL3, osSQL4 As String
        Dim ocnData3 As Object
        ' ClientDBs in the control database lists the client files; only rows with DBCreated = 'Y'
        ' are updated, so entries not marked as created are skipped.
        osSQL = "SELECT * " & _
            "FROM ClientDBs " & _
            "WHERE DBCreated = 'Y';"
        odaData = New OleDbDataAdapter(osSQL, "Provider=Microsoft.Jet.OLEDB.4.0;" + _
        "Data Source=" + gsCtrlDBFile + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
        Dim odtData As New DataTable

        odaData.Fill(odtData)
        Dim odrData As DataRow
        ' One insert per listed database, each on its own connection opened and closed inside the
        ' loop; an exception here leaves the earlier databases already updated.
        For Each odrData In odtData.Rows
            Dim sDBName As String

            sDBName = odrData.Item("DBName").ToString
            ' DBName is treated as a file name relative to gsAppPath; for example "client1.mdb"
            ' becomes gsAppPath\client1.mdb.
            sDBName = gsAppPath + "\" + sDBName


            ocmdData4 = New OleDbCommand
            ' Uses the same password string as the control and base databases, so every client
            ' file must share it for Open to succeed.
            ocnData3 = New System.Data.OleDb.OleDbConnection("Provider=Microsoft.Jet.OLEDB.4.0;Data Source=" & sDBName & ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;")
            msSQL = "Insert INTO Category (CatNam) VALUES(?);"
            ocmdData3 = New OleDbCommand(msSQL, ocnData3)
            'Open connection and run 
            ocnData3.Open()
            ocmdData4 = New OleDbCommand(msSQL, ocnData3)
            ' AddWithValue infers a string type from the text box, which differs from the
            ' LongVarWChar typing used for notes but is enough for a name.
            ocmdData4.Parameters.AddWithValue("@CatNam", txtCatMnt.Text)
            ocmdData4.ExecuteNonQuery()
            ocnData3.Close()
            Application.DoEvents()
        Next

        ' Reached only after every database has accepted the insert; the panel then switches back
        ' to pnlToDo.
        MessageBox.Show("Data saved successfully", "Confetti and Cake Professional", MessageBoxButtons.OK, MessageBoxIcon.None)
        pnlToDo.Visible = True
        pnlToDo.BringToFront()
        pnlCatMnt.Visible = False
        mMode = ""

        Dim odaData5 As OleDbDataAdapter
        Dim msConn As String

        msConn = "Provider=Microsoft.Jet.OLEDB.4.0;" + _
        "Data Source=" + gsCtrlDBFile + ";Jet OLEDB:Database Password=YOUR_DB_PASSWORD;"

        ' Repeats the query from the Activated handler, so a new name appears only if its CatID in
        ' the control database is above 27.
        msSQL = "SELECT CatID, CatNam FROM Category WHERE CatID > 27 ORDER BY CatNam;"
        odaData5 = New OleDbDataAdapter(msSQL, msConn)
        Dim dataTable As New DataTable
        odaData5.Fill(dataTable)
        cboCategory.DataSource = dataTable
        cboCategory.DisplayMember = "CatNam"
        cboCategory.ValueMember = "CatID"
        ' Clears the selection again, so the user has to pick the new or any other category before
        ' btnGo will proceed.
        cboCategory.SelectedValue = -1
    End Sub
    ''' <summary>
    ''' Opens category maintenance in view state: entry disabled, Add shown and Save hidden until
    ''' btnAddCat is pressed.
    ''' </summary>
    Private Sub btnCategory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCategory.Click
        txtCatMnt.Enabled = False
        btnAddCat.Visible = True
        btnSavCat.Visible = False
        pnlCatMnt.Visible = True
        pnlCatMnt.BringToFront()
        pnlToDo.Visible = False
        txtCatMnt.Text = ""

    End Sub
End Class
