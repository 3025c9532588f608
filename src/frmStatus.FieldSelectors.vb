' Builds the column chooser for the order status screen and turns the user's choices into a
' report. Three selector routines fill the FldColumn list with captions paired with SQL select
' expressions. Each routine picks either plain per-row columns or Sum-based totals according to
' cmbWise.SelectedIndex. The chosen columns are saved to XmlSet when the panel is closed and
' restored when the style checkbox changes, under a key that depends on the form's Tag and the
' same index. SpreadReport adds pending/ordered filters to the condition from GetCondition and
' passes it to a new FrmOrderStatus, which is shown only when that form reports rows.
Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Refills FldColumn for the fabric status report. Each AddField call pairs a caption with a
    ''' select-list expression and a flag, and the expression text goes into SQL as written. Every
    ''' entry must therefore be a valid column expression, ending in its alias where one is given.
    ''' Index 0 lists one row per record, while indexes 1 to 3 use Sum, so the query that consumes
    ''' them must group by every non-aggregated column, such as Unit.
    ''' </summary>
    Private Sub FabricFieldSelector()
        ' Prefix that qualifies bare column names with the table alias S, giving for example "
        ' S.OrderNo". Expressions built without it rely on the column name being unambiguous in
        ' the query.
        Dim SelectString As String = " S."
        With FldColumn
            ' Clears earlier entries first, since each AddField appends and switching cmbWise
            ' would otherwise mix captions from two layouts.
            .CLEAR()
            .Visible = True
            .MaxRows = 10
            Select Case cmbWise.SelectedIndex
                Case 0
                    .AddField("OrderNo", SelectString & "OrderNo", True)
                    .AddField("FabricType", SelectString + "ItemType as Fabrictype", True)
                    .AddField("Content", SelectString + "Content", True)
                    .AddField("Weaven", SelectString + "WeavenType as weaven ", True)
                    .AddField("CountsConstruction", SelectString + "Counts", True)
                    .AddField("Width", SelectString + "width", True)
                    .AddField("Reference", SelectString + "Reference", True)
                    .AddField("ItemCode", SelectString + "ItemCode", True)
                    .AddField("FabColor", SelectString + "FabColor as FabColor", True)
                    .AddField("GarQty", SelectString + "GarQty", True)
                    .AddField("Cons", SelectString + "Cons", True)
                    .AddField("Est", SelectString + "Estimate as Est", True)
                    .AddField("Ord", SelectString + "ordered as Ord", True)
                    .AddField("Rece", SelectString + "Received as Rece ", True)
                    .AddField("QcPass", SelectString & "QcPass", True)
                    .AddField("Ret", SelectString & "Ret", True)
                    .AddField("Issued", SelectString + "issued", True)
                    .AddField("UnitRetQty", SelectString + "UnitRetQty", False)
                    ' Positive when more was estimated than issued and negative when issues ran
                    ' over: Estimate 100 and issued 90 give 10, while issued 110 gives -10.
                    .AddField("Excess/Short", "(Estimate-issued) as ExorShort", False)
                    ' Reports only surplus passed quantity, never a negative one. QcPass 120 and
                    ' Estimate 100 give 20.00, and QcPass 80 gives 0 because the difference is not
                    ' positive. QcPass 0 returns 0 from the outer Case before any subtraction.
                    .AddField("Excess/Avail", " Case When  QcPass= 0  then 0  Else    Case When (QcPass-Estimate) > 0 then  Convert(Numeric(18,2),(QcPass-Estimate)) else 0  End  End as ExcessAvail", False)
                    ' Passed quantity not yet issued: QcPass 120 minus issued 90 gives 30.
                    .AddField("Balance", "(QcPass-issued) as Balance", True)
                    .AddField("Rejected", SelectString & "Rejected", True)
                    .AddField("Shortage", SelectString + "Damage as Shortage", True)
                    .AddField("ExcessQty", SelectString + "ExcessQty", True)
                    .AddField("ExcessPer", SelectString + "ExcessPer", True)
                    .AddField("BalQty", SelectString + "BalQty", True)
                    .AddField("Unit", SelectString + "Unit", True)
                    .AddField("AvailPhyStock", "(" + SelectString + "NetStock) as AvailPhyStock", True)
                    ' These literal blank and zero columns are placeholders, so the result set
                    ' carries the captions even though no stored value feeds them.
                    .AddField("ExcessStock", "' ' as ExcessStock", True)
                    .AddField("ActOrderQty", "' ' as ActOrderQty", True)
                    .AddField("ToOrderQty", "' ' as ToOrderQty", True)
                    .AddField("Remarks", "' 'as Remarks", True)
                    .AddField("ProcSent", "0 as ProcSent", True)
                    .AddField("ProcRec", "0 as ProcRec", True)

                Case 1
                    ' Totals-only layout with no descriptive columns, so matching rows collapse
                    ' into whatever groups the consuming query forms, and each quantity is a Sum
                    ' over its group.
                    .AddField("GarQty", "sum(GarQty) as GarQty", True)
                    .AddField("Est", "Sum(Estimate) as Est", True)
                    .AddField("Ord", "Sum(ordered) as Ord", True)
                    .AddField("Rece", "Sum(Received) as Rece", True)
                    .AddField("QcPass", "Sum(QcPass) as QcPass", True)
                    .AddField("Ret", "Sum(Ret) as Ret", True)
                    .AddField("Issued", "Sum(issued) as Issued", True)
                    .AddField("UnitRetQty", "Sum(UnitRetQty) as UnitRetQty", False)
                    .AddField("Excess/Short", "(Sum(Estimate)-Sum(issued)) as ExorShort", False)
                    ' Same rule as the per-row Excess/Avail but applied to group totals: sums of
                    ' QcPass 300 and Estimate 250 give 50.00, while a zero QcPass total gives 0.
                    .AddField("Excess/Avail", " Case When  Sum(QcPass)= 0  then 0  Else    Case When Sum(QcPass)-Sum(Estimate) > 0 then  Convert(Numeric(18,2),Sum(QcPass)-Sum(Estimate)) else 0  End  End as ExcessAvail", True)
                    .AddField("Balance", "(Sum(QcPass) - Sum(issued)) as Balance", True)
                    .AddField("Rejected", "Sum(Rejected) as Rejected", True)
                    .AddField("Shortage", "Sum(Damage) as Shortage", True)
                    .AddField("ExcessQty", "Sum(ExcessQty) as ExcessQty", True)
                    .AddField("BalQty", "Sum(BalQty) as BalQty", True)
                    .AddField("Unit", SelectString + "Unit", True)
                    ' Max takes the largest NetStock in the group, whereas Sum would add the same
                    ' stock value once for every grouped row.
                    .AddField("AvailPhyStock", "Max(" + SelectString + "NetStock) as AvailPhyStock", True)
                    .AddField("ExcessStock", "' ' as ExcessStock", True)
                    .AddField("ActOrderQty", "' ' as ActOrderQty", True)
                    .AddField("ToOrderQty", "' ' as ToOrderQty", True)
                    .AddField("Remarks", "' ' as Remarks", True)
                    .AddField("ProcSent", "0 as ProcSent", True)
                    .AddField("ProcRec", "0 as ProcRec", True)

                ' Same columns and expressions as index 1; only the flag on Excess/Avail differs.
                Case 2
                    .AddField("GarQty", "sum(GarQty) as GarQty", True)
                    .AddField("Est", "Sum(Estimate) as Est", True)
                    .AddField("Ord", "Sum(ordered) as Ord", True)
                    .AddField("Rece", "Sum(Received) as Rece", True)
                    .AddField("QcPass", "Sum(QcPass) as QcPass", True)
                    .AddField("Ret", "Sum(Ret) as Ret", True)
                    .AddField("Issued", "Sum(issued) as Issued", True)
                    .AddField("UnitRetQty", "Sum(UnitRetQty) as UnitRetQty", False)
                    .AddField("Excess/Short", "(Sum(Estimate)-Sum(issued)) as ExorShort", False)
                    .AddField("Excess/Avail", " Case When  Sum(QcPass)= 0  then 0  Else    Case When Sum(QcPass)-Sum(Estimate) > 0 then  Convert(Numeric(18,2),Sum(QcPass)-Sum(Estimate)) else 0  End  End as ExcessAvail", False)
                    .AddField("Balance", "(Sum(QcPass) - Sum(issued)) as Balance", True)
                    .AddField("Rejected", "Sum(Rejected) as Rejected", True)
                    .AddField("Shortage", "Sum(Damage) as Shortage", True)
                    .AddField("ExcessQty", "Sum(ExcessQty) as ExcessQty", True)
                    .AddField("BalQty", "Sum(BalQty) as BalQty", True)
                    .AddField("Unit", SelectString + "Unit", True)
                    .AddField("AvailPhyStock", "Max(" + SelectString + "NetStock) as AvailPhyStock", True)
                    .AddField("ExcessStock", "' ' as ExcessStock", True)
                    .AddField("ActOrderQty", "' ' as ActOrderQty", True)
                    .AddField("ToOrderQty", "' ' as ToOrderQty ", True)
                    .AddField("Remarks", "' ' as Remarks", True)
                    .AddField("ProcSent", "0 as ProcSent", True)
                    .AddField("ProcRec", "0 as ProcRec", True)

                ' Item-wise totals: the fabric descriptors are selected without the S. prefix and
                ' without aggregation, so they become part of the grouping. ExcessPer is summed
                ' here, although indexes 1 and 2 leave it out.
                Case 3
                    .AddField("FabricType", "ItemType as Fabrictype", True)
                    .AddField("Content", "Content", True)
                    .AddField("Weaven", "WeavenType as weaven ", True)
                    .AddField("CountsConstruction", "Counts", True)
                    .AddField("Width", "width", True)
                    .AddField("Reference", "Reference", True)
                    .AddField("ItemCode", "ItemCode", True)
                    .AddField("FabColor", "FabColor as FabColor", True)
                    .AddField("GarQty", "sum(GarQty) as GarQty", True)
                    .AddField("Est", "Sum(Estimate) as Est", True)
                    .AddField("Ord", "Sum(ordered) as Ord", True)
                    .AddField("Rece", "Sum(Received) as Rece", True)
                    .AddField("QcPass", "Sum(QcPass) as QcPass", True)
                    .AddField("Ret", "Sum(Ret) as Ret", True)
                    .AddField("Issued", "Sum(issued) as Issued", True)
                    .AddField("UnitRetQty", "Sum(UnitRetQty) as UnitRetQty", False)
                    .AddField("Excess/Short", "Sum(Estimate)-Sum(issued) as ExorShort", False)
                    .AddField("Excess/Avail", " Case When  Sum(QcPass)= 0  then 0  Else    Case When Sum(QcPass)-Sum(Estimate) > 0 then  Convert(Numeric(18,2),Sum(QcPass)-Sum(Estimate)) else 0  End  End as ExcessAvail", False)
                    .AddField("Balance", "(Sum(QcPass) - Sum(issued)) as Balance", True)
                    .AddField("Rejected", "Sum(Rejected) as Rejected", True)
                    .AddField("Shortage", "Sum(Damage) as Shortage", True)
                    .AddField("ExcessQty", "Sum(ExcessQty) as ExcessQty", True)
                    .AddField("ExcessPer", "Sum(ExcessPer) as ExcessPer", True)
                    .AddField("BalQty", "Sum(BalQty) as BalQty", True)
                    .AddField("Unit", SelectString + "Unit", True)
                    .AddField("AvailPhyStock", "Max(" + SelectString + "NetStock) as AvailPhyStock", True)
                    .AddField("ExcessStock", "' ' as ExcessStock ", True)
                    .AddField("ActOrderQty", "' ' as ActOrderQty", True)
                    .AddField("ToOrderQty", "' ' as ToOrderQty", True)
                    .AddField("Remarks", "' ' as Remarks", True)
                    .AddField("ProcSent", "0 as ProcSent", True)
                    .AddField("ProcRec", "0 as ProcRec", True)
                Case 4

            End Select
            ' Added after the Select for every index, including 4 and any index without a case, so
            ' these three constant placeholders always close the list.
            .AddField("PoNo_Date", "0 as PoNo_Date", True)
            .AddField("DelDate", "0 as DelDate", True)
            .AddField("Supplier", "0 as Supplier", True)
            ' Displays the selector once the list is filled.
            .Show()
        End With
    End Sub

    ''' <summary>
    ''' Refills FldColumn for the trim issue report, with 12 visible rows. Index 0 lists per-row
    ''' detail including the work-order columns, index 1 keeps only summed quantities and Unit, and
    ''' index 2 adds item colour, size, style and code to those sums. Any other index leaves the
    ''' list empty after the CLEAR call.
    ''' </summary>
    Private Sub TrimIssuFieldselector()
        Dim SelectString As String
        With FldColumn
            .CLEAR()
            .Visible = True
            .MaxRows = 12
            Select Case cmbWise.SelectedIndex
                Case 0
                    .AddField("IpoNo", SelectString & "Ipono", True)
                    .AddField("Style", SelectString & "Style", True)
                    .AddField("Orderno", SelectString & "Orderno", True)
                    .AddField("ArtNo", SelectString & "ArtNo", True)
                    ' Joins the T.Type column and ItemDesc into one ItemDesc value using SQL
                    ' string concatenation with +.
                    .AddField("ItemDesc", SelectString & "T.Type+ItemDesc as ItemDesc", True)
                    .AddField("ItColor", SelectString & "ItColor", True)
                    .AddField("ItSize", SelectString & "ItSize", True)
                    .AddField("Itstyle", SelectString & "Itstyle", True)
                    .AddField("ItemCode", SelectString & "ItemCode", True)
                    .AddField("GarQty", SelectString & "GarQty", True)
                    .AddField("EstCons", SelectString & "EstCons", True)
                    .AddField("FinalCons", SelectString & "FinalCons", True)
                    .AddField("FinalQty", SelectString & "FinalQty", True)
                    .AddField("Issued", SelectString & "Issued", True)
                    .AddField("ExFromSupp", SelectString & "ExFromSupp", True)
                    .AddField("UnitRetQty", SelectString & "UnitRetQty", True)
                    .AddField("BalQty", SelectString & "BalQty", True)
                    ' Unit and DelDt are written with an explicit S. qualifier inside the
                    ' expression, unlike the other column names in this list.
                    .AddField("Unit", SelectString & "S.Unit", True)
                    .AddField("Wono", SelectString & "Wono", True)
                    .AddField("WoQty", SelectString & "WoQty", True)
                    .AddField("DelDt", SelectString & "S.DelDt", True)
                    .AddField("WoUnit", SelectString & "WoUnit", True)

                Case 1
                    ' The summed quantities here must be paired with a grouping in the consuming
                    ' query; Unit is the only plain column left beside them.
                    .AddField("GarQty", SelectString & "Sum(GarQty) as GarQty", True)
                    .AddField("FinalQty", SelectString & "Sum(FinalQty) as FinalQty", True)
                    .AddField("Issued", SelectString & "Sum(Issued) as Issued", True)
                    .AddField("ExFromSupp", SelectString & "Sum(ExFromSupp) as ExFromSupp", True)
                    .AddField("UnitRetQty", SelectString & "Sum(UnitRetQty) as UnitRetQty", True)
                    .AddField("BalQty", SelectString & "Sum(BalQty) as BalQty", True)
                    .AddField("Unit", SelectString & "S.Unit", True)

                Case 2
                    .AddField("ItColor", SelectString & "ItColor", True)
                    .AddField("ItSize", SelectString & "ItSize", True)
                    .AddField("Itstyle", SelectString & "Itstyle", True)
                    .AddField("ItemCode", SelectString & "ItemCode", True)
                    .AddField("GarQty", SelectString & "Sum(GarQty) as GarQty", True)
                    .AddField("FinalQty", SelectString & "Sum(FinalQty) as FinalQty", True)
                    .AddField("Issued", SelectString & "Sum(Issued) as Issued", True)
                    .AddField("ExFromSupp", SelectString & "Sum(ExFromSupp) as ExFromSupp", True)
                    .AddField("UnitRetQty", SelectString & "Sum(UnitRetQty) as UnitRetQty", True)
                    .AddField("BalQty", SelectString & "Sum(BalQty) as BalQty", True)
                    .AddField("Unit", SelectString & "S.Unit", True)
            End Select

        End With
    End Sub

    ''' <summary>
    ''' Refills FldColumn for the fabric issue report. Index 0 lists fabric descriptors followed by
    ''' order and work-order detail, and index 1 keeps only summed quantities and Unit. Index 2
    ''' combines the fabric descriptors with those sums, so under grouping each fabric variant
    ''' becomes one row. Other indexes leave the list empty.
    ''' </summary>
    Private Sub FabricIssuFieldselector()
        Dim SelectString As String
        With FldColumn
            .CLEAR()
            .Visible = True
            .MaxRows = 12
            Select Case cmbWise.SelectedIndex
                Case 0
                    .AddField("FabricType", SelectString + "ItemType as Fabrictype", True)
                    .AddField("Content", SelectString + "Content", True)
                    .AddField("Weaven", SelectString + "WeavenType as weaven ", True)
                    .AddField("CountsCons", SelectString + "Counts", True)
                    .AddField("Width", SelectString + "width", True)
                    .AddField("Reference", SelectString + "Reference", True)
                    .AddField("ItemCode", SelectString + "ItemCode", True)
                    ' Reads the Color column but exposes it under the alias FabColor to match the
                    ' caption.
                    .AddField("FabColor", SelectString + "Color as FabColor", True)
                    .AddField("IpoNo", SelectString & "Ipono", True)
                    .AddField("Style", SelectString & "Style", True)
                    .AddField("Orderno", SelectString & "Orderno", True)
                    .AddField("ArtNo", SelectString & "ArtNo", True)
                    .AddField("GarQty", SelectString & "GarQty", True)
                    .AddField("EstCons", SelectString & "EstCons", True)
                    .AddField("FinalCons", SelectString & "FinalCons", True)
                    .AddField("FinalQty", SelectString & "FinalQty", True)
                    .AddField("Issued", SelectString & "Issued", True)
                    .AddField("ExFromSupp", SelectString & "ExFromSupp", True)
                    .AddField("UnitRetQty", SelectString & "UnitRetQty", True)
                    .AddField("BalQty", SelectString & "BalQty", True)
                    .AddField("Unit", SelectString & "S.Unit", True)
                    .AddField("Wono", SelectString & "Wono", True)
                    .AddField("WoQty", SelectString & "WoQty", True)
                    .AddField("DelDt", SelectString & "S.DelDt", True)
                    .AddField("WoUnit", SelectString & "WoUnit", True)
                Case 1
                    .AddField("GarQty", SelectString & "Sum(GarQty) as GarQty", True)
                    .AddField("FinalQty", SelectString & "Sum(FinalQty) as FinalQty", True)
                    .AddField("Issued", SelectString & "Sum(Issued) as Issued", True)
                    .AddField("ExFromSupp", SelectString & "Sum(ExFromSupp) as ExFromSupp", True)
                    .AddField("UnitRetQty", SelectString & "Sum(UnitRetQty) as UnitRetQty", True)
                    .AddField("BalQty", SelectString & "Sum(BalQty) as BalQty", True)
                    .AddField("Unit", SelectString & "S.Unit", True)
                Case 2
                    .AddField("FabricType", SelectString + "ItemType as Fabrictype", True)
                    .AddField("Content", SelectString + "Content", True)
                    .AddField("Weaven", SelectString + "WeavenType as weaven ", True)
                    .AddField("CountsCons", SelectString + "Counts", True)
                    .AddField("Width", SelectString + "width", True)
                    .AddField("Reference", SelectString + "Reference", True)
                    .AddField("ItemCode", SelectString + "ItemCode", True)
                    .AddField("FabColor", SelectString + "Color as FabColor", True)
                    .AddField("GarQty", SelectString & "Sum(GarQty) as GarQty", True)
                    .AddField("FinalQty", SelectString & "Sum(FinalQty) as FinalQty", True)
                    .AddField("Issued", SelectString & "Sum(Issued) as Issued", True)
                    .AddField("ExFromSupp", SelectString & "Sum(ExFromSupp) as ExFromSupp", True)
                    .AddField("UnitRetQty", SelectString & "Sum(UnitRetQty) as UnitRetQty", True)
                    .AddField("BalQty", SelectString & "Sum(BalQty) as BalQty", True)
                    .AddField("Unit", SelectString & "S.Unit", True)
            End Select
        End With
    End Sub

    ''' <summary>
    ''' Brings the field selector panel in front of the other controls so it is not hidden behind
    ''' them.
    ''' </summary>
    Private Sub btnColumn_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColumn.Click
        PnlFieldSelector.Visible = True
        PnlFieldSelector.BringToFront()
    End Sub

    ''' <summary>
    ''' Any exception raised while building the report, including one from reading a null Tag in
    ''' SpreadReport, is shown in a message box titled with the form caption instead of escaping the
    ''' handler.
    ''' </summary>
    Private Sub BtnGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGraph.Click
        Try
            SpreadReport()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the report filter and opens FrmOrderStatus with it. Only the fabric status tag is
    ''' handled, and within it only cmbWise indexes 0 and 1, passed as mode "A" or "B". In any other
    ''' case the form is created without calling FabricOrder, and the Ret check then decides between
    ''' showing it and the not-found message.
    ''' </summary>
    Private Function SpreadReport()
        Dim FOS As New FrmOrderStatus
        Dim ordByNo As Object
        ' Starts from the condition GetCondition builds with the O. alias. The clauses below are
        ' appended with a leading "and", so they extend whatever expression that call returns.
        Dim OrderNo As String = GetCondition("O.")
        ' Tag is compared after trimming and lower-casing, so "OrdFabStatus" and "ORDFABSTATUS"
        ' both match.
        Select Case LCase(Trim(Tag.ToString))
            Case LCase("ORDFABSTATUS")
                ' CheckState 1 is Checked and 0 is Unchecked. Pending alone keeps rows with
                ' nothing ordered, and Ordered alone keeps rows with some ordered quantity. Both
                ' checked or neither checked adds no clause, so every row passes this filter.
                If chkPending.CheckState = 1 And chkOrdered.CheckState = 0 Then
                    OrderNo += " and O.Ordered = 0  "
                ElseIf chkPending.CheckState = 0 And chkOrdered.CheckState = 1 Then
                    OrderNo += " and  O.Ordered > 0 "
                End If
                ' Marks the new form with the "OFS" tag before FabricOrder runs on it.
                FOS.Tag = "OFS"
                Select Case cmbWise.SelectedIndex
                    Case 0
                        FOS.FabricOrder(OrderNo, chkPending.Checked, "A")
                    Case 1
                        FOS.FabricOrder(OrderNo, chkPending.Checked, "B")
                End Select
        End Select
        FOS.Text = Me.Text
        ' Ret is read from the new form after FabricOrder has had its chance to load data, and the
        ' form is shown only when Ret is True.
        If FOS.Ret = True Then
            FOS.Show()
        Else
            MsgBox("Records not found", MsgBoxStyle.Information, Text)
        End If

        Return ordByNo
    End Function

    Private Sub CmdOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Rejects a blank or whitespace-only selection string before anything else runs.
        If Trim(FldColumn.GetSelectedTagAsString(",")) = "" Then
            MsgBox("Please select Any One Value", MsgBoxStyle.Critical, "Order Status for Fabric")
        Else
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds the fabric columns for the current cmbWise index, then applies the selection saved
    ''' under either the style key or the plain key. This order ensures a saved layout is applied
    ''' only after the list it refers to exists.
    ''' </summary>
    Private Sub chkStyle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStyle.CheckedChanged
        FabricFieldSelector()
        If chkStyle.Checked = True Then
            XmlSet.ReadXml("StyleFabricStatus", FldColumn)
        Else
            XmlSet.ReadXml("FabricStatus", FldColumn)
        End If
    End Sub

    ''' <summary>
    ''' Closes the field selector only when at least one field is selected. It then saves the
    ''' selection under a key chosen from the form Tag and the cmbWise index. A tag or index not
    ''' listed here closes the panel without saving anything.
    ''' </summary>
    Private Sub CmdExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdExit.Click
        Try
            Dim Tmp As String = FldColumn.GetSelectedTagAsString(",")
            If Trim(Tmp) = "" Then
                MsgBox("Please select Any One Value", MsgBoxStyle.Critical, "Order Status")
            Else
                PnlFieldSelector.SendToBack()
                PnlFieldSelector.Visible = False
                ' Each report keeps a separate saved layout per grouping index, so a key written
                ' here must match the one read when that layout is restored.
                If Me.Tag = "OrdFabStatus" Then
                    Select Case cmbWise.SelectedIndex
                        Case 0
                            XmlSet.WriteXml("FabricStatus", FldColumn)
                        Case 1
                            XmlSet.WriteXml("StyleFabricStatus", FldColumn)
                        Case 2
                            XmlSet.WriteXml("StyleIpoNoFabricStatus", FldColumn)
                        Case 3
                            XmlSet.WriteXml("ItemWiseFabricStatus", FldColumn)
                    End Select
                ElseIf Me.Tag = "OrdTrimStatus" Then
                    ' The trim report has seven groupings, indexes 0 to 6, each saved under its
                    ' own key.
                    Select Case cmbWise.SelectedIndex
                        Case 0
                            XmlSet.WriteXml("TrimStatus", FldColumn)
                        Case 1
                            XmlSet.WriteXml("TrimStatusItemStyle", FldColumn)
                        Case 2
                            XmlSet.WriteXml("TrimStatusColor", FldColumn)
                        Case 3
                            XmlSet.WriteXml("TrimStatusSize", FldColumn)
                        Case 4
                            XmlSet.WriteXml("TrimStatusCS", FldColumn)
                        Case 5
                            XmlSet.WriteXml("TrimStatusStyle", FldColumn)
                        Case 6
                            XmlSet.WriteXml("TrimStatusItem", FldColumn)
                    End Select
                End If
            End If
        Catch Ex As Exception
            ' Errors from reading or saving the selection are reported with the fixed "Order
            ' Status" title, and the panel stays in whatever state it had reached.
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "Order Status")
        End Try
    End Sub

    Private Sub butClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butClear.Click
        ClearControls()
    End Sub

    ''' <summary>
    ''' Resets the filter fields to their empty state. Each Tag holds a selected id, with 0 or an
    ''' empty string meaning no selection, while the company fields are refilled from gblCompDet
    ''' rather than cleared. Setting SelectedIndex to 0 requires each combo box to hold at least one
    ''' item; otherwise it throws.
    ''' </summary>
    Private Function ClearControls()
        txtCompany.Text = Trim(gblCompDet.Company) : txtCompany.Tag = Val(gblCompDet.CompanyId)
        txtBuyer.Tag = 0 : txtBuyer.Text = ""
        txtGarment.Tag = 0 : txtGarment.Text = ""
        txtIPONO.Tag = "" : txtIPONO.Text = ""
        txtSeason.Tag = 0 : txtSeason.Text = ""
        txtStyle.Tag = "" : txtStyle.Text = ""
        txtItem.Text = "" : txtItem.Tag = ""
        txtType.Text = "" : txtType.Tag = ""
        txtunit.Text = "" : txtunit.Tag = 0
        CboDiv.SelectedIndex = 0
        cboIL.SelectedIndex = 0
        cmbgartype.SelectedIndex = 0
        cmbWise.SelectedIndex = 0
        dtdselc.SelectedIndex = 0
        cboType.SelectedIndex = 0
        CboUnit.SelectedIndex = 0
        ' Both ends of the date range start at today, giving a one-day window until the user
        ' changes them.
        frmdt.Value = Today
        todt.Value = Today
    End Function

    Private Sub butExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles butExit.Click
        Me.Close()
    End Sub

End Class
