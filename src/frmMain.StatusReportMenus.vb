' Menu click handlers on the main MDI form, most of which open a new child window for a status
' report, master table or transaction screen. Most handlers create a fresh form, set this form as
' its MdiParent, and write a short mode string into its Tag so that one form class can serve
' several menus. Many also give the child's toolbar the shared imgIcon image list and apply
' LoadColorstoControl before Show, then call AuthenticateToolbars after Show with the clicked menu
' item's Tag. A few handlers do other work: one launches an external PPC program after writing the
' company and user ids into its key settings file, one starts a chat executable, and the Closing
' handler clears the user's logged-in flag and ends the process.
Imports System.IO
Imports Microsoft.Win32
Imports System.Security.Cryptography
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.ComponentModel
Imports Target.APERROR
Imports BarcodeLib.Barcode
Imports System.Web.Mail

Imports LateBinding


Imports MAPI

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Enquiry Status
    Private Sub mnuEnqStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' A new instance is made on every click, so several status windows can be open at once;
        ' frmCostingStatus also serves the Costing Status menu, and the Tag "E" here versus "C"
        ' there selects the mode.
        Dim frmStat As frmCostingStatus = New frmCostingStatus
        frmStat.MdiParent = Me
        frmStat.LblHeading.Text = "Enquiry Status"
        ' Tag is set before Show, so it already holds the mode when the form's Load event runs on
        ' first display.
        frmStat.Tag = "E"
        frmStat.Show()
    End Sub

    'Costing Status
    Private Sub mnuCostStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCostStatus.Click
        Dim frmStat As frmCostingStatus = New frmCostingStatus
        frmStat.MdiParent = Me
        frmStat.LblHeading.Text = "Costing Status"
        frmStat.Tag = "C"
        frmStat.Show()
    End Sub

    'Sample Status
    Private Sub mnuSampStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSampStatus.Click
        ' frmSampDetails is opened in different modes by Tag: "S" here and in mnuSamplStatus, and
        ' "P", "A", "JA" and "JC" in the other sample handlers.
        Dim frmStat As frmSampDetails = New frmSampDetails
        frmStat.MdiParent = Me
        frmStat.Tag = "S"
        frmStat.Show()
    End Sub

    'Pattern status
    Private Sub mnuPatStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmStat As frmSampDetails = New frmSampDetails
        frmStat.MdiParent = Me
        frmStat.lblHeading.Text = "Pattern Request"
        frmStat.Tag = "P"
        frmStat.Show()
    End Sub

    Private Sub MnuPOStatusIpoNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Tag and heading are assigned after Show here, so they are still unset while the form's
        ' Load event runs on first display.
        Dim frmStat As FrmReportSel = New FrmReportSel
        frmStat.MdiParent = Me
        frmStat.Show()
        frmStat.Tag = "Purchase Status of IPONO"
        frmStat.lblHeading.Text = "Purchase Status of IPONO"
    End Sub

    Private Sub MnuchkList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' FrmReportSel is shared by many report menus; its Tag ("CL", "PP", "PPS", "RAW",
        ' "ProdPlan", "OCR", "CT" and others) picks the report, and lblHeading shows the matching
        ' title.
        Dim frmStat As FrmReportSel = New FrmReportSel
        frmStat.MdiParent = Me
        frmStat.Tag = "CL"
        frmStat.lblHeading.Text = "Check List"
        frmStat.Show()
    End Sub

    Private Sub MnuPurchasePlanning_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmStat As FrmReportSel = New FrmReportSel
        frmStat.MdiParent = Me
        frmStat.lblHeading.Text = "Purchase Planning"
        frmStat.Tag = "PP"
        frmStat.Show()
    End Sub

    Private Sub MnuPurchasePlanningStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmStat As FrmReportSel = New FrmReportSel
        frmStat.MdiParent = Me
        frmStat.lblHeading.Text = "Purchase Status"
        frmStat.Tag = "PPS"
        frmStat.Show()
    End Sub

    Private Sub mnuRawStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Raw Material Status
        Dim frmTNA As FrmReportSel = New FrmReportSel
        frmTNA.MdiParent = Me
        frmTNA.Tag = "RAW"
        frmTNA.lblHeading.Text = "Raw Material Status"
        frmTNA.Show()
    End Sub
    Private Sub mnuProdPlanStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Production Planning
        Dim frmTNA As FrmReportSel = New FrmReportSel
        frmTNA.MdiParent = Me
        frmTNA.Tag = "ProdPlan"
        frmTNA.lblHeading.Text = "Production Planning"
        frmTNA.Show()
    End Sub

    Private Sub mnuPlanVsAct_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Plan Vs Actual
        Dim frmTNA As FrmReportSel = New FrmReportSel
        frmTNA.MdiParent = Me
        frmTNA.Tag = "ProdPlanStatus"
        frmTNA.lblHeading.Text = "Production Planning Vs Actual"
        frmTNA.Show()
    End Sub

    Private Sub mnuUpdateTAUser_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The toolbar gets the main form's shared imgIcon list before Show, so its buttons have
        ' icons when the window first appears.
        Dim frmTNAFront As frmMyTask = New frmMyTask
        frmTNAFront.MdiParent = Me
        frmTNAFront.Tag = "Update MyTask"
        frmTNAFront.tbrGeneral.ImageList = imgIcon
        frmTNAFront.Show()
        ' sender is typed as Object, so sender.TAG is resolved late at run time and reads the
        ' clicked menu item's Tag, which AuthenticateToolbars receives as its second argument; it
        ' is called after Show, once the child's toolbar exists.
        AuthenticateToolbars(frmTNAFront, sender.TAG)
    End Sub

    Private Sub mnuUpdateTATrackNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmTNAFront As frmUpdateTA = New frmUpdateTA
        frmTNAFront.MdiParent = Me
        frmTNAFront.Tag = "Update TA"
        frmTNAFront.tbrGeneral.ImageList = imgIcon
        frmTNAFront.Show()
        AuthenticateToolbars(frmTNAFront, sender.TAG)
    End Sub

    Private Sub mnuTrackTA_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The heading text is set before MdiParent and Show, and the Tag "TTA" selects this
        ' report's mode in FrmTrackReport.
        Dim frmTrack As FrmTrackReport = New FrmTrackReport
        frmTrack.lblHeading.Text = "Critical Path "
        frmTrack.Tag = "TTA"
        frmTrack.MdiParent = Me
        frmTrack.Show()
    End Sub

    Private Sub frmMain_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        ' Marks the current user as no longer logged in by setting Logged to 0 for their numeric
        ' user id, with the id concatenated into the SQL text; this runs whenever the main form
        ' closes.
        SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 Where UserID  =" & gblUserDet.intUserId.ToString)
        End
    End Sub

    Private Sub mnuSampleType_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSampleType.Click
        ' frmCommonMst is one master form for several simple lookup tables; Tag "Sample" chooses
        ' the table, with "Division" and "Stylish" used elsewhere, and Text gives the window
        ' title.
        Dim frm1 As New frmCommonMst
        frm1.Tag = "Sample"
        frm1.Text = "Sample Type"
        frm1.tbrGeneral.ImageList = imgIcon
        frm1.MdiParent = Me
        ' Colors are applied before Show so the form first appears with them.
        LoadColorstoControl(frm1)
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuSamplStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the same mode as mnuSampStatus, because both use Tag "S" on frmSampDetails.
        Dim frmStat As frmSampDetails = New frmSampDetails
        frmStat.MdiParent = Me
        frmStat.Tag = "S"
        frmStat.Show()
    End Sub

    Private Sub mnuSampleAppSt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmStat As frmSampDetails = New frmSampDetails
        frmStat.MdiParent = Me
        frmStat.Tag = "A"
        frmStat.Show()
    End Sub

    Private Sub mnuSJobASt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmStat As frmSampDetails = New frmSampDetails
        frmStat.MdiParent = Me
        frmStat.Tag = "JA"
        frmStat.Show()
    End Sub

    Private Sub mnuSJobCSt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmStat As frmSampDetails = New frmSampDetails
        frmStat.MdiParent = Me
        frmStat.Tag = "JC"
        frmStat.Show()
    End Sub

    Private Sub MnuWrnOrdProd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' FrmOrderSheet takes its layout from Tag: "WOP" here, and "FORMAT1", "FORMAT2" and
        ' "FORMAT3" in the format menus.
        Dim FrmOrderSheet As FrmOrderSheet = New FrmOrderSheet
        FrmOrderSheet.MdiParent = Me
        FrmOrderSheet.Tag = "WOP"
        FrmOrderSheet.Show()
    End Sub

    Private Sub mnuOrderV2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' MdiParent is not set, so this order form opens as a separate top-level window instead of
        ' inside the main form.
        Dim frmmodule As frmBuyerOrder = New frmBuyerOrder
        frmmodule.Tag = "WOP"
        frmmodule.Show()
    End Sub

    Private Sub MnuOCR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FrmReportSel As FrmReportSel = New FrmReportSel
        FrmReportSel.MdiParent = Me
        FrmReportSel.Tag = "OCR"
        FrmReportSel.lblHeading.Text = "Order Completion Report"
        FrmReportSel.Show()
    End Sub

    Private Sub mnuSProcess_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' frmTrimPurchaseOrder is opened with Tag "SPROCESS", and its toolbar is given the shared
        ' icon list before Show.
        Dim frmPurProc As frmTrimPurchaseOrder = New frmTrimPurchaseOrder
        frmPurProc.MdiParent = Me
        frmPurProc.tbrGeneral.ImageList = imgIcon
        frmPurProc.Tag = "SPROCESS"
        frmPurProc.Show()
        AuthenticateToolbars(frmPurProc, sender.TAG)
        AuthenticateToolbars(frmPurProc, sender.TAG)

    End Sub

    Private Sub mnuDaySchedule_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDaySchedule.Click

        ' Tag "Day" is set before Show so FrmDaySchedule has its mode when it loads.
        Dim FrmDaySchedule1 As FrmDaySchedule = New FrmDaySchedule
        FrmDaySchedule1.MdiParent = Me
        FrmDaySchedule1.Tag = "Day"
        FrmDaySchedule1.Show()
        AuthenticateToolbars(FrmDaySchedule1, sender.TAG)
        AuthenticateToolbars(FrmDaySchedule1, sender.TAG)


    End Sub


    'PPC
    Private Sub mnuPPC_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Try
            Dim strVal As String
            Dim dataset1 As DataSet = New DataSet
            ' PPCSettings.xml is read by relative path, so it is looked up in the process's
            ' current directory; the first cell of its first table holds the full path of the PPC
            ' executable.
            dataset1.ReadXml("PPCSettings.xml")
            strVal = dataset1.Tables(0).Rows(0).Item(0)
            ' Keeps the directory part of the executable path, including the last backslash, and
            ' appends the key file name; for example "C:\PPC\Ppc.exe" becomes
            ' "C:\PPC\Keysetting.xml". With no backslash, LastIndexOf gives -1, the length becomes
            ' 0, and the result is just "Keysetting.xml" in the current directory.
            Dim path As String = strVal.Substring(0, (strVal.LastIndexOf("\") + 1)) & "Keysetting.xml"
            Dim dataset2 As New DataSet
            dataset2.ReadXml(path)
            ' Writes the current company and user into the first row of the file's second table,
            ' so that table and row must already exist or an exception is raised.
            dataset2.Tables(1).Rows(0).Item("companyid") = gblCompDet.CompanyId
            dataset2.Tables(1).Rows(0).Item("UserId") = gblUserId
            ' The file is saved before Process.Start, so the launched program finds the new
            ' company and user ids when it starts.
            dataset2.WriteXml(path)
            System.Diagnostics.Process.Start(strVal)

        Catch ex As Exception
            ' Any failure, such as a missing file, table, row or column, is only shown in a
            ' message box; if it happens before Process.Start, the program is not launched.
            MsgBox(ex.Message)
        End Try
    End Sub

    Private Sub mnuHolidayMst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuHolidayMst.Click
        ' No Tag is set here, since FrmHolidayMst serves only this menu.
        Dim frm1 As New FrmHolidayMst
        frm1.MdiParent = Me
        frm1.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frm1)
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuPPM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Tag "PPM" selects frmPPMmst's mode, and colors are applied before Show.
        Dim frm1 As New frmPPMmst
        frm1.MdiParent = Me
        frm1.tbrGeneral.ImageList = imgIcon
        frm1.Tag = "PPM"
        LoadColorstoControl(frm1)
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuPPMsheet_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Unlike the PPM master, this sheet form gets no LoadColorstoControl call.
        Dim frm1 As New frmPPMsheet
        frm1.MdiParent = Me
        frm1.tbrGeneral.ImageList = imgIcon
        frm1.Tag = "PPMSheet"
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuApp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuApp.Click
        ' The approval costing form reuses Tag "C", the same value Costing Status gives to
        ' frmCostingStatus.
        Dim frmStat As frmCostingStatusApp = New frmCostingStatusApp
        frmStat.MdiParent = Me
        frmStat.Tag = "C"
        frmStat.Show()
    End Sub

    Private Sub mnuSizeMst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSizeMst.Click
        ' Opens the size master with shared icons and colors; no Tag is needed.
        Dim frm1 As New FrmSizeMst
        frm1.MdiParent = Me
        frm1.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frm1)
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuBuyApprovalStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmTNA As New FrmReportSel
        frmTNA.MdiParent = Me
        frmTNA.Tag = "BuyerApproval"
        ' The title and heading are set from one string, so both always show the same text.
        frmTNA.Text = "Buyer Approval Status"
        frmTNA.lblHeading.Text = frmTNA.Text
        frmTNA.Show()
        AuthenticateToolbars(frmTNA, sender.TAG)
    End Sub
    'TNA Templates
    Private Sub Mnutatemp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Mnutatemp.Click
        ' Tag "T&A-Templates" tells frmTrackAssignment to work on templates.
        Dim frm1 As New frmTrackAssignment
        frm1.MdiParent = Me
        frm1.Tag = "T&A-Templates"
        frm1.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frm1)
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub
    Private Sub mnuOrderStatusRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only the window title is set; no Tag mode is passed.
        Dim frmStat As frmOrdStatusRep = New frmOrdStatusRep
        frmStat.MdiParent = Me
        frmStat.Text = "Order Status Report"
        frmStat.Show()
    End Sub

    'div
    Private Sub mnuDiv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuDiv.Click
        ' Same frmCommonMst master as Sample Type, switched to divisions by Tag "Division".
        Dim frm1 As New frmCommonMst
        frm1.MdiParent = Me
        frm1.Tag = "Division"
        frm1.Text = "Division Master"
        frm1.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frm1)
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub


    Private Sub mnuFJOQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuTJOQ_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuformat1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Tags "FORMAT1" to "FORMAT3" choose among the three order sheet layouts in FrmOrderSheet.
        Dim FrmOrderSheet As FrmOrderSheet = New FrmOrderSheet
        FrmOrderSheet.MdiParent = Me
        FrmOrderSheet.Tag = "FORMAT1"
        FrmOrderSheet.Show()
    End Sub

    Private Sub mnuformat2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuformat2.Click
        Dim FrmOrderSheet As FrmOrderSheet = New FrmOrderSheet
        FrmOrderSheet.MdiParent = Me
        FrmOrderSheet.Tag = "FORMAT2"
        FrmOrderSheet.Show()
    End Sub

    Private Sub mnuformat3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim FrmOrderSheet As FrmOrderSheet = New FrmOrderSheet
        FrmOrderSheet.MdiParent = Me
        FrmOrderSheet.Tag = "FORMAT3"
        FrmOrderSheet.Show()
    End Sub

    Private Sub mnuLineMaster_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The frmline instance reuses the variable name FrmOrderSheet; no Tag is set.
        Dim FrmOrderSheet As frmline = New frmline
        FrmOrderSheet.MdiParent = Me
        FrmOrderSheet.tbrGeneral.ImageList = imgIcon
        FrmOrderSheet.Show()
        AuthenticateToolbars(FrmOrderSheet, sender.TAG)
    End Sub

    Private Sub MnuDelHis_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuDelHis.Click
        ' Opens the delete history viewer with only a title and no toolbar setup.
        Dim frmHis As frmDelHistory = New frmDelHistory
        frmHis.MdiParent = Me
        frmHis.Text = "Delete History"
        frmHis.Show()
    End Sub

    Private Sub mnustylewiserpt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' frmCriticalPathrRPTs takes its report from Tag ("G", "FOB", "RECANCEL", "SHIPSTATUS",
        ' "TRACKSTATUS"), and the heading and title here carry the same text.
        Dim frmTrack As frmCriticalPathrRPTs = New frmCriticalPathrRPTs
        frmTrack.MdiParent = Me
        frmTrack.Tag = "G"
        frmTrack.LblHeading.Text = "Stylewise-Garment Description"
        frmTrack.Text = "Stylewise-Garment Description"
        frmTrack.Show()
    End Sub

    Private Sub mnufobstylewise_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmTrack As frmCriticalPathrRPTs = New frmCriticalPathrRPTs
        frmTrack.MdiParent = Me
        frmTrack.Tag = "FOB"
        frmTrack.LblHeading.Text = "Stylewise-FOB Report"
        frmTrack.Text = "Stylewise-FOB Report"
        frmTrack.Show()
    End Sub

    Private Sub mnurecacillation_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmTrack As frmCriticalPathrRPTs = New frmCriticalPathrRPTs
        frmTrack.MdiParent = Me
        frmTrack.Tag = "RECANCEL"
        frmTrack.LblHeading.Text = "Export Reconciliation Report"
        frmTrack.Text = "Export Reconciliation Report"
        frmTrack.Show()
    End Sub

    Private Sub mnushipstatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuOverallStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Tag "SHIPSTATUS" is the mode the Overall Status menu sends to frmCriticalPathrRPTs.
        Dim frmTrack As frmCriticalPathrRPTs = New frmCriticalPathrRPTs
        frmTrack.MdiParent = Me
        frmTrack.Tag = "SHIPSTATUS"
        frmTrack.LblHeading.Text = "Overall Status"
        frmTrack.Text = "Overall Status"
        frmTrack.Show()
    End Sub

    Private Sub mnucolortransfer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Tag, Text and heading are all set before MdiParent and Show; the heading text begins
        ' with a space.
        Dim frmstatus As FrmReportSel = New FrmReportSel
        frmstatus.Tag = "CT"
        frmstatus.Text = "Color Transfer"
        frmstatus.lblHeading.Text = " Color Transfer"
        frmstatus.MdiParent = Me
        frmstatus.Show()
        AuthenticateToolbars(frmstatus, sender.TAG)
    End Sub

    Private Sub mnutrimissuestatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' frmStatus is shared with the fabric issue menu and switches on Tag: "TrimIssStatus"
        ' here, "FabricIssStatus" there.
        Dim frmstatus As frmStatus = New frmStatus
        frmstatus.Tag = "TrimIssStatus"
        frmstatus.MdiParent = Me
        frmstatus.Show()
    End Sub

    Private Sub mnuWorkOrderAmend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Job Work
        Dim frm1 As New frmWorkOrder 'Common the forms (Files Required FrmAmend,JobWork,JobAmend)
        ' frmWorkOrder is opened in amendment mode by Tag "Cancel"; the Job Work menu opens the
        ' same form with "Normal".
        frm1.MdiParent = Me
        frm1.tbrGeneral.ImageList = imgIcon
        frm1.Tag = "Cancel"
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuFabricissuestatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim frmstatus As frmStatus = New frmStatus
        frmstatus.Tag = "FabricIssStatus"
        frmstatus.MdiParent = Me
        frmstatus.Show()
    End Sub

    Private Sub mnuTrackingStatus_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrackingStatus.Click
        ' Only the window title is set here, not LblHeading, so the heading keeps whatever text
        ' the form shows by default.
        Dim frmTrack As frmCriticalPathrRPTs = New frmCriticalPathrRPTs
        frmTrack.MdiParent = Me
        frmTrack.Tag = "TRACKSTATUS"
        frmTrack.Text = "Critical Path Status"
        frmTrack.Show()
    End Sub

    Private Sub mnuChatRoom_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The chat program is started only if TargetChat.Exe exists in the application's startup
        ' folder; otherwise the click does nothing and shows no message.
        If System.IO.File.Exists(Application.StartupPath & "\TargetChat.Exe") Then
            System.Diagnostics.Process.Start(Application.StartupPath & "\TargetChat.Exe")
        End If
    End Sub

    Private Sub mnuAlert_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' The alerts form gets no image list before Show, unlike the toolbar masters.
        Dim FrmAlerts As FrmAlerts = New FrmAlerts
        FrmAlerts.MdiParent = Me
        FrmAlerts.Show()
        AuthenticateToolbars(FrmAlerts, sender.TAG)
    End Sub

    Private Sub mnuSupplierCosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuSampleViewer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Only the title is set before Show; toolbar rights are applied after Show from the menu
        ' item's Tag.
        Dim frmSampViewer As frmSamplePicView = New frmSamplePicView
        frmSampViewer.Text = "Sample Picture View"
        frmSampViewer.MdiParent = Me
        frmSampViewer.Show()
        AuthenticateToolbars(frmSampViewer, sender.TAG)

    End Sub

    Private Sub mnuSuppCostApproval_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Tag "Approval" puts frmSupplierCosting into approval mode; mnuSuppCosting opens the same
        ' form with Tag left unset.
        Dim frmSupplierC As frmSupplierCosting = New frmSupplierCosting
        frmSupplierC.Text = "Supplier Costing Approval"
        frmSupplierC.Tag = "Approval"
        frmSupplierC.tbrGeneral.ImageList = imgIcon
        frmSupplierC.MdiParent = Me
        frmSupplierC.Show()
        AuthenticateToolbars(frmSupplierC, sender.TAG)
    End Sub

    Private Sub mnuColorMst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuColorMst.Click
        ' The color master gets shared icons and theme colors before Show.
        Dim frm1 As New frmColorMst
        frm1.MdiParent = Me
        frm1.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(frm1)
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub MnuUOMMst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuUOMMst.Click
        ' The variable has the same name as its class, so inside this method FrmUOMMaster means
        ' this instance.
        Dim FrmUOMMaster As FrmUOMMaster = New FrmUOMMaster
        FrmUOMMaster.MdiParent = Me
        FrmUOMMaster.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(FrmUOMMaster)
        FrmUOMMaster.Show()
        AuthenticateToolbars(FrmUOMMaster, sender.TAG)
    End Sub

    Private Sub MnuUOMConv_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MnuUOMConv.Click
        ' The variable has the same name as its class, so inside this method FrmUOMConvert means
        ' this instance.
        Dim FrmUOMConvert As FrmUOMConvert = New FrmUOMConvert
        FrmUOMConvert.MdiParent = Me
        FrmUOMConvert.tbrGeneral.ImageList = imgIcon
        LoadColorstoControl(FrmUOMConvert)
        FrmUOMConvert.Show()
        AuthenticateToolbars(FrmUOMConvert, sender.TAG)
    End Sub

    Private Sub mnuStylish_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuStylish.Click
        ' Tag "Stylish" switches the shared frmCommonMst to this table.
        Dim frm1 As New frmCommonMst
        frm1.Tag = "Stylish"
        frm1.Text = "Stylish Master"
        frm1.tbrGeneral.ImageList = imgIcon
        frm1.MdiParent = Me
        LoadColorstoControl(frm1)
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub MenuItem13_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCriticalPathEntry.Click
        ' The critical path entry form gets the shared icons, but no colors and no
        ' AuthenticateToolbars call.
        Dim f As New Form1()
        f.MdiParent = Me
        f.tbrGeneral.ImageList = imgIcon
        f.Show()
    End Sub

    Private Sub MenuItem14_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCriticalPathStatus.Click
        ' The status form gets no image list, but toolbar rights are still applied after Show.
        Dim c As New frmCriticalPathUpdate
        c.MdiParent = Me
        c.Show()
        AuthenticateToolbars(c, sender.TAG)

    End Sub

    Private Sub mnuThemeSetting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Opens the theme color settings form as an MDI child and applies toolbar rights.
        Dim frm1 As New frmColorSet
        frm1.MdiParent = Me
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuPropFabspec_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub mnuCostReview_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCostReview.Click
        ' Opened with no Tag, toolbar icons or toolbar rights.
        Dim frm1 As New frmcostreview
        frm1.MdiParent = Me

        frm1.Show()

    End Sub

    Private Sub mnuCostingRep_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuCostingRep.Click
        ' frmReq takes its mode from Tag: "COST" here, "SAMPLE" in the Sample Request menu; only
        ' the latter calls AuthenticateToolbars.
        Dim frm2 As New frmReq
        frm2.MdiParent = Me
        frm2.Tag = "COST"
        frm2.Show()


    End Sub

    Private Sub mnuSampleReq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuSampleReq.Click
        Dim frm2 As New frmReq
        frm2.MdiParent = Me
        frm2.Tag = "SAMPLE"
        frm2.Show()
        AuthenticateToolbars(frm2, sender.TAG)
    End Sub

    Private Sub mnuBuyerLogMst_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuBuyerLogMst.Click
        ' The buyer log master gets shared icons before Show and toolbar rights after it.
        Dim frm2 As New frmBuyerlog
        frm2.MdiParent = Me
        frm2.tbrGeneral.ImageList = imgIcon
        frm2.Show()
        AuthenticateToolbars(frm2, sender.TAG)
    End Sub

    Private Sub mnuProdProc_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuProdProc.Click
        ' The image list is assigned before MdiParent here; the order has no effect, since both
        ' come before Show.
        Dim frmPurProc As frmProdPurchase = New frmProdPurchase
        frmPurProc.tbrGeneral.ImageList = imgIcon
        frmPurProc.MdiParent = Me
        frmPurProc.Show()
        AuthenticateToolbars(frmPurProc, sender.TAG)
    End Sub

    Private Sub mnuSuppCosting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Same form as Supplier Costing Approval, but with no Tag, so it opens in its non-approval
        ' mode.
        Dim frmSupplierC As frmSupplierCosting = New frmSupplierCosting
        frmSupplierC.Text = "Supplier Costing"
        frmSupplierC.tbrGeneral.ImageList = imgIcon
        frmSupplierC.MdiParent = Me
        frmSupplierC.Show()
        AuthenticateToolbars(frmSupplierC, sender.TAG)
    End Sub

    Private Sub mnuFabReq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuFabReq.Click
        ' frmIPOReq is used for fabric and trim requests, chosen by Tag "FABIPO" or "TRIMIPO".
        Dim frm1 As New frmIPOReq
        frm1.Tag = "FABIPO"
        frm1.MdiParent = Me
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuTrimReq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuTrimReq.Click
        Dim frm1 As New frmIPOReq
        frm1.Tag = "TRIMIPO"
        frm1.MdiParent = Me
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)

    End Sub

    Private Sub mnuWorkOrderReq_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuWorkOrderReq.Click
        ' Tag "FBOM" selects frmWO's mode before it is shown.
        Dim frm1 As New frmWO
        frm1.Tag = "FBOM"
        frm1.MdiParent = Me
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuJobWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuJobWork.Click
        'Job Work
        Dim frm1 As New frmWorkOrder 'Common the forms (Files Required FrmAmend,JobWork,JobAmend)
        ' Tag "Normal" opens frmWorkOrder for ordinary job work, as opposed to "Cancel" for
        ' amendment.
        frm1.MdiParent = Me
        frm1.tbrGeneral.ImageList = imgIcon
        frm1.Tag = "Normal"
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

    Private Sub mnuPPR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles mnuPPR.Click
        ' Tag "PPR" and the title are set before MdiParent and Show.
        Dim frm1 As New frmProjectedProfitReport
        frm1.Tag = "PPR"
        frm1.Text = "Projected Profit Report"
        frm1.MdiParent = Me
        frm1.Show()
        AuthenticateToolbars(frm1, sender.TAG)
    End Sub

End Class
