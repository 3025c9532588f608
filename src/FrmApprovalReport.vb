''' <summary>
''' Collects filters for purchase order approval reports and sends them to a window or DOS report
''' routine, with the form's Tag choosing the fabric ("FA") or trim ("TA") variant. Vendor and PO
''' lookups go through clsGblSearch help methods, which are fed SQL fragments that each begin with "
''' And" and are built from the radio buttons, check boxes and pickers. A chosen lookup row is
''' written back into the text boxes: the display text goes in Text and the numeric ID in Tag. Both
''' report buttons map the checked radio button to a one-letter PO type code and pass every filter
''' positionally, with blank strings for any date range left unchecked. A Tag other than "FA" or
''' "TA" makes the lookups and report buttons do nothing.
''' </summary>
Public Class FrmApprovalReport

    Inherits System.Windows.Forms.Form

    Private Sub FrmApprovalReport_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub
    ''' <summary>
    ''' Resets both lookup fields together with the IDs held in their Tag properties, so no vendor
    ''' or PO filter survives, and puts the type choice back on RadAll.
    ''' </summary>
    Private Function Clear()
        Me.txtVendor.Text = ""
        Me.txtVendor.Tag = ""
        Me.txtPoNo.Text = ""
        Me.txtPoNo.Tag = ""
        Me.RadAll.Checked = True

    End Function
    Private Sub liLblPoNo_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles liLblPoNo.LinkClicked
        If Me.Tag = "FA" Then
            Call FabricPOHelp()
        ElseIf Me.Tag = "TA" Then
            Call TrimPOHelp()
        End If
    End Sub
    ''' <summary>
    ''' Limits the vendor list by account type: fabric reports see type F and trim reports see types
    ''' T and P. Any other Tag leaves SqlStr empty. The returned name and ID are copied in without
    ''' checking whether anything was picked.
    ''' </summary>
    Private Sub VendorHelp()
        Dim SqlStr As String
        Dim Gen As New clsGblSearch
        Dim G As clsGblSearch.GenMasterType = Nothing

        If Me.Tag = "FA" Then
            SqlStr = SqlStr & " And AccType in ('F')"
        ElseIf Me.Tag = "TA" Then
            SqlStr = SqlStr & " And AccType in ('T','P')"
        End If


        G = Gen.GeneralMaster(SqlStr, Trim(Me.txtVendor.Text), "")

        Me.txtVendor.Text = Trim(G.AccName)
        Me.txtVendor.Tag = Val(G.AccId)
        ' Focus moves to the PO date check box only when it is enabled.
        If Me.ChkWithDate.Enabled = True Then Me.ChkWithDate.Focus()

    End Sub
    ''' <summary>
    ''' Builds the trim PO filter from the selected vendor ID and PO type. Only Regular (R) and
    ''' Combined (C) add a type condition. RadAll, RadGrey and RadGeneral add none. For example,
    ''' vendor Tag "12" with RadRegular gives " And H.VendorId = 12 And H.PoType = 'R'".
    ''' </summary>
    Private Sub TrimPOHelp()
        Dim Qry As String

        ' Val of an empty Tag is 0, so a cleared vendor adds no vendor condition.
        If Val(Me.txtVendor.Tag) <> 0 Then
            Qry = Qry & " And H.VendorId = " & Val(Me.txtVendor.Tag)
        End If
        If Me.RadRegular.Checked = True Then
            Qry = Qry & " And H.PoType = 'R'"
        ElseIf Me.RadCombined.Checked = True Then
            Qry = Qry & " And H.PoType = 'C'"
        End If

        Dim GenSrc As New clsGblSearch
        Dim TrimPO As clsGblSearch.TrimPOType = Nothing
        ' General trim POs come from a separate lookup, TrimsGenPOHelp. All other types use
        ' TrimsPOHelp with the same filter.
        If Me.RadGeneral.Checked = True Then
            TrimPO = GenSrc.TrimsGenPOHelp(Trim(Me.txtPoNo.Text), Qry, True)
        Else
            TrimPO = GenSrc.TrimsPOHelp(Trim(Me.txtPoNo.Text), Qry, True)
        End If
        ' If Ret is False, the text boxes and radio buttons keep their earlier values.
        If TrimPO.Ret = True Then


            Me.txtPoNo.Text = Trim(TrimPO.PurNo)
            Me.txtPoNo.Tag = Val(TrimPO.PONO)
            Me.txtVendor.Text = Trim(TrimPO.Vendor)
            Me.txtVendor.Tag = Val(TrimPO.vendorId)

            ' In trim POs, code "G" selects RadGeneral. FabricPOHelp maps "G" to RadGrey and uses
            ' "O" for general.
            If Trim(TrimPO.PoType) = "R" Then
                Me.RadRegular.Checked = True
            ElseIf Trim(TrimPO.PoType) = "C" Then
                Me.RadCombined.Checked = True
            ElseIf Trim(TrimPO.PoType) = "G" Then
                Me.RadGeneral.Checked = True
            End If


            GenSrc = Nothing
            TrimPO = Nothing


        End If

    End Sub

    ''' <summary>
    ''' Builds the fabric PO filter against the aliases P, F, S, Q and G. General POs use
    ''' unqualified column names, so their fragment carries no alias for PoType, DelDt or PoDt.
    ''' Regular and Combined also add the F-to-S join on SPNO.
    ''' </summary>
    Private Sub FabricPOHelp()
        Dim SqlStr As String

        If Val(Me.txtVendor.Tag) <> 0 Then
            SqlStr = SqlStr & " And G.AccID = " & Val(Me.txtVendor.Tag)
        End If
        If Me.RadRegular.Checked = True Then
            SqlStr = SqlStr & " And P.PoType='R'"
            SqlStr = SqlStr & " And F.SPNO=S.SPNO "
        ElseIf Me.RadCombined.Checked = True Then
            SqlStr = SqlStr & " And P.PoType='C'"
            SqlStr = SqlStr & " And F.SPNO=S.SPNO "
        ElseIf Me.RadGeneral.Checked = True Then
            SqlStr = SqlStr & " And POType='O'"
        ElseIf Me.RadGrey.Checked = True Then
            SqlStr = SqlStr & " And PoType='G'"
        End If
        ' Every choice except General, RadAll included, adds the Q-to-S order join and a Process
        ' flag: 'Y' only for Grey and 'N' otherwise. RadAll therefore lists non-processed lines of
        ' any PO type.
        If Me.RadGeneral.Checked = False Then
            SqlStr = SqlStr & " And Q.OrderID=S.OrderID "
            If Me.RadGrey.Checked = True Then
                'The Condition added for checking Grey Items Only
                SqlStr = SqlStr & " And S.Process='Y'"

            Else
                SqlStr = SqlStr & " And S.Process='N'"
            End If
        End If

        ' The delivery date range is applied only while its check box is ticked. Formatting with a
        ' fixed pattern keeps the text independent of the workstation's regional settings.
        If Me.chkDeliReqDate.Checked = True Then
            If Me.RadGeneral.Checked = True Then
                ' SQL Server style 112 is yyyymmdd.
                SqlStr = SqlStr & " And DelDt Between convert(datetime,'" & DtpDeliReqFrom.Value.ToString("yyyyMMdd") & "',112) and convert(datetime,'" & DtpDeliReqTo.Value.ToString("yyyyMMdd") & "',112)"
            Else
                SqlStr = SqlStr & " And P.DelDt Between convert(datetime,'" & DtpDeliReqFrom.Value.ToString("yyyyMMdd") & "',112) and convert(datetime,'" & DtpDeliReqTo.Value.ToString("yyyyMMdd") & "',112)"
            End If
        End If
        ' The PO date range follows the same pattern. Alias P is dropped for general POs, which
        ' use unqualified columns.
        If Me.ChkWithDate.Checked = True Then
            If Me.RadGeneral.Checked = True Then
                SqlStr = SqlStr & " And PoDt Between convert(datetime,'" & DtpFrom.Value.ToString("yyyyMMdd") & "',112) and convert(datetime,'" & DtpTo.Value.ToString("yyyyMMdd") & "',112)"
            Else
                SqlStr = SqlStr & " And P.PoDt Between convert(datetime,'" & DtpFrom.Value.ToString("yyyyMMdd") & "',112) and convert(datetime,'" & DtpTo.Value.ToString("yyyyMMdd") & "',112)"
            End If
        End If

        Dim GenSrc As New clsGblSearch
        Dim Fab As clsGblSearch.FabPOType = Nothing
        ' General fabric POs are looked up with GenPOHelp, and every other type with FabPOHelp.
        ' Both receive the same filter.
        If Me.RadGeneral.Checked = True Then
            Fab = GenSrc.GenPOHelp(Trim(Me.txtPoNo.Text), SqlStr, True)
        Else
            Fab = GenSrc.FabPOHelp(Trim(Me.txtPoNo.Text), SqlStr, True)
        End If
        If Fab.Ret = True Then


            ' PurNo is converted with Val, so only its leading number is kept. For example, "0045"
            ' shows as "45", whereas trim POs keep the trimmed text.
            Me.txtPoNo.Text = Val(Fab.PurNo)
            Me.txtPoNo.Tag = Val(Fab.PONO)
            Me.txtVendor.Text = Trim(Fab.Vendor)
            Me.txtVendor.Tag = Val(Fab.vendorId)

            If Trim(Fab.PoType) = "R" Then
                Me.RadRegular.Checked = True
            ElseIf Trim(Fab.PoType) = "C" Then
                Me.RadCombined.Checked = True
            ElseIf Trim(Fab.PoType) = "G" Then
                Me.RadGrey.Checked = True
            ElseIf Trim(Fab.PoType) = "O" Then
                Me.RadGeneral.Checked = True
            End If

            GenSrc = Nothing
            Fab = Nothing

        End If

    End Sub

    ''' <summary>
    ''' The five If blocks set PoType from the checked radio button: A=All, R=Regular, O=General,
    ''' G=Grey, C=Combined. If none is checked, PoType stays Nothing and Trim turns it into "".
    ''' Dates are passed as strings in the current culture's format, or "" when their check box is
    ''' clear. The PO's stored ID (Tag) and its displayed number (Text) are both passed through Val.
    ''' </summary>
    Private Sub CmdWindow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdWindow.Click
        Dim PoType As String
        If Me.RadAll.Checked = True Then
            PoType = "A"
        End If
        If Me.RadRegular.Checked = True Then
            PoType = "R"
        End If
        If Me.RadGeneral.Checked = True Then
            PoType = "O"
        End If
        If Me.RadGrey.Checked = True Then
            PoType = "G"
        End If
        If Me.RadCombined.Checked = True Then
            PoType = "C"
        End If
        Select Case Me.Tag
            Case "FA"
                Win_Fabric_PO_Approval(Trim(Me.txtVendor.Text), Val(Me.txtVendor.Tag), _
                        IIf(ChkWithDate.Checked = True, Trim(DtpFrom.Value), ""), IIf(ChkWithDate.Checked = True, Trim(DtpTo.Value), ""), _
                        IIf(chkDeliReqDate.Checked = True, Trim(DtpDeliReqFrom.Value), ""), _
                        IIf(chkDeliReqDate.Checked = True, Trim(DtpDeliReqTo.Value), ""), _
                        Val(Me.txtPoNo.Tag), Trim(PoType), Val(Me.txtPoNo.Text))
            Case "TA"
                Win_Trim_PO_Approval(Trim(Me.txtVendor.Text), Val(Me.txtVendor.Tag), _
                                    IIf(ChkWithDate.Checked = True, Trim(DtpFrom.Value), ""), IIf(ChkWithDate.Checked = True, Trim(DtpTo.Value), ""), _
                                    IIf(chkDeliReqDate.Checked = True, Trim(DtpDeliReqFrom.Value), ""), _
                                    IIf(chkDeliReqDate.Checked = True, Trim(DtpDeliReqTo.Value), ""), _
                                    Val(Me.txtPoNo.Tag), Trim(PoType), Val(Me.txtPoNo.Text))
        End Select

    End Sub

    ''' <summary>
    ''' Enables the PO date pickers only while the box is ticked. FabricPOHelp and the report
    ''' buttons read the Checked state itself, not the pickers' Enabled state.
    ''' </summary>
    Private Sub ChkWithDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkWithDate.Click
        If ChkWithDate.Checked = True Then
            DtpFrom.Enabled = True
            DtpTo.Enabled = True
        Else
            DtpFrom.Enabled = False
            DtpTo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Does the same for the delivery date pickers, which are read only when chkDeliReqDate is
    ''' checked.
    ''' </summary>
    Private Sub chkDeliReqDate_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkDeliReqDate.Click
        If chkDeliReqDate.Checked = True Then
            DtpDeliReqFrom.Enabled = True
            DtpDeliReqTo.Enabled = True
        Else
            DtpDeliReqFrom.Enabled = False
            DtpDeliReqTo.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Passes the same arguments, in the same order, as CmdWindow_Click, but to the DOS report
    ''' routines. Any change to the argument list must be made in both handlers.
    ''' </summary>
    Private Sub CmdDos_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdDos.Click
        Dim PoType As String
        If Me.RadAll.Checked = True Then
            PoType = "A"
        End If
        If Me.RadRegular.Checked = True Then
            PoType = "R"
        End If
        If Me.RadGeneral.Checked = True Then
            PoType = "O"
        End If
        If Me.RadGrey.Checked = True Then
            PoType = "G"
        End If
        If Me.RadCombined.Checked = True Then
            PoType = "C"
        End If
        Select Case Me.Tag
            Case "FA"
                Dos_Fabric_PO_Approval(Trim(Me.txtVendor.Text), Val(Me.txtVendor.Tag), _
                       IIf(ChkWithDate.Checked = True, Trim(DtpFrom.Value), ""), IIf(ChkWithDate.Checked = True, Trim(DtpTo.Value), ""), _
                       IIf(chkDeliReqDate.Checked = True, Trim(DtpDeliReqFrom.Value), ""), _
                       IIf(chkDeliReqDate.Checked = True, Trim(DtpDeliReqTo.Value), ""), _
                    Val(Me.txtPoNo.Tag), Trim(PoType), Val(Me.txtPoNo.Text))
            Case "TA"
                Dos_Trim_PO_Approval(Trim(Me.txtVendor.Text), Val(Me.txtVendor.Tag), _
                                    IIf(ChkWithDate.Checked = True, Trim(DtpFrom.Value), ""), IIf(ChkWithDate.Checked = True, Trim(DtpTo.Value), ""), _
                                    IIf(chkDeliReqDate.Checked = True, Trim(DtpDeliReqFrom.Value), ""), _
                                    IIf(chkDeliReqDate.Checked = True, Trim(DtpDeliReqTo.Value), ""), _
                                    Val(Me.txtPoNo.Tag), Trim(PoType), Val(Me.txtPoNo.Text))

        End Select

    End Sub

    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Me.Close()
    End Sub

    Private Sub CmdClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClear.Click
        Call Clear()
    End Sub

    ''' <summary>
    ''' The lookup opens only when the vendor box is empty, so choosing a different vendor means
    ''' clearing the box first.
    ''' </summary>
    Private Sub lilblSupplierName_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblSupplierName.LinkClicked
        If Trim(Me.txtVendor.Text) = "" Then
            Call VendorHelp()
        End If
    End Sub

    Private Sub txtVendor_ChangeUICues(ByVal sender As Object, ByVal e As System.Windows.Forms.UICuesEventArgs) Handles txtVendor.ChangeUICues

    End Sub

    ''' <summary>
    ''' F2 or Enter opens the vendor lookup under the same empty-box rule as the link label.
    ''' </summary>
    Private Sub txtVendor_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyDown
        If (e.KeyCode = Keys.F2) Or (e.KeyCode = Keys.Enter) Then
            If Trim(Me.txtVendor.Text) = "" Then
                Call VendorHelp()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Emptying the vendor text also clears its stored ID, so the PO lookups and reports stop
    ''' filtering by that vendor.
    ''' </summary>
    Private Sub txtVendor_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtVendor.KeyUp
        If Trim(Me.txtVendor.Text) = "" Then
            Me.txtVendor.Tag = ""
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the PO lookup that matches the form's Tag, but only while the PO box is
    ''' empty.
    ''' </summary>
    Private Sub txtPoNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtPoNo.KeyDown
        If (e.KeyCode = Keys.Enter) Or (e.KeyCode = Keys.F2) Then
            If Me.Tag = "FA" And Trim(Me.txtPoNo.Text) = "" Then
                Call FabricPOHelp()
            ElseIf Me.Tag = "TA" And Trim(Me.txtPoNo.Text) = "" Then
                Call TrimPOHelp()
            End If
        End If
    End Sub
End Class
