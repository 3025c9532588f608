' Sets up a status-report form whose mode comes from the form's Tag string: fabric order status,
' trim order status, trim issue status or fabric issue status. On load it rearranges or hides
' controls for the mode and fills the grouping combo cmbWise. It then rebuilds the column list in
' FldColumn through a field-selector routine and calls XmlSet.ReadXml with a section name picked
' from the mode and the cmbWise index, using OrderStatus.xml beside the executable. Changing
' cmbWise repeats that selector-then-ReadXml pair, so FldColumn is rebuilt first and the section
' is applied to the new list. On closing, FldColumn is written back only for the two issue modes.
Partial Public Class frmStatus
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Everything that reads the XML depends on the file name set first. Company name and id come
    ''' from the global gblCompDet, and the remaining setup is chosen by the form's Tag.
    ''' </summary>
    Private Sub frmStatus_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        chkStyle.Visible = False
        PnlRadio.Visible = False
        ' Must be assigned before any ReadXml call below; every section name used in this form
        ' goes to this one file.
        XmlSet.FileName = Application.StartupPath & "\" & "OrderStatus.xml"
        cboType.SelectedIndex = 0
        cboIL.SelectedIndex = 0
        cmbgartype.SelectedIndex = 0
        txtCompany.Text = Trim(gblCompDet.Company)
        ' Val gives 0 when the company id text is not numeric, so the Tag can hold 0.
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        ' Tag is trimmed and lower-cased before matching. A value outside the four cases skips the
        ' mode setup, so the heading and caption keep their designer text.
        Select Case LCase(Trim(Tag))
            Case "ordfabstatus"
                hidecontrols()
                lblHeading.Text = "Order Status for Fabric"
                ' LoadCombo clears cmbWise and sets index 0, which raises
                ' cmbWise_SelectedIndexChanged. That handler already runs the field selector and
                ' reads the index-0 section, so the lines below repeat that work.
                LoadCombo(Tag)
                FabricFieldSelector()
                ' Right after LoadCombo the index is 0, so at load only the first case runs here.
                Select Case cmbWise.SelectedIndex
                    Case 0
                        XmlSet.ReadXml("FabricStatus", FldColumn)
                    Case 1
                        XmlSet.ReadXml("StyleFabricStatus", FldColumn)
                    Case 2
                        XmlSet.ReadXml("StyleIpoNoFabricStatus", FldColumn)
                    Case 3
                        XmlSet.ReadXml("ItemWiseFabricStatus", FldColumn)
                End Select
            Case "ordtrimstatus"
                hidecontrols()
                ' Trim order status has no graph, so the graph button is hidden, not just
                ' disabled.
                BtnGraph.Visible = False
                lblHeading.Text = "Order Status for Trims"
                LoadCombo(Tag)
                TrimsFieldSelector()
                Select Case cmbWise.SelectedIndex
                    Case 0
                        XmlSet.ReadXml("TrimStatus", FldColumn)
                    Case 1
                        XmlSet.ReadXml("TrimStatusItemStyle", FldColumn)
                    Case 2
                        XmlSet.ReadXml("TrimStatusColor", FldColumn)
                    Case 3
                        XmlSet.ReadXml("TrimStatusSize", FldColumn)
                    Case 4
                        XmlSet.ReadXml("TrimStatusCS", FldColumn)
                    Case 5
                        XmlSet.ReadXml("TrimStatusStyle", FldColumn)
                    Case 6
                        XmlSet.ReadXml("TrimStatusItem", FldColumn)
                End Select
            ' The issue modes skip hidecontrols and LoadCombo, so cmbWise keeps its designer
            ' items. Only three indexes are mapped to XML sections for these modes.
            Case "trimissstatus"
                chkOrdered.Visible = False
                chkPending.Visible = False
                chpendingissue.Visible = False
                PnlRadio.Visible = True
                RbtnNone.Checked = True
                lblHeading.Text = "Trim Issue Status"
                dtdselc.SelectedIndex = 0
                ' If this changes the index, the change handler already rebuilds the trim-issue
                ' fields and reads a section before the explicit calls below.
                cmbWise.SelectedIndex = 0
                CboUnit.SelectedIndex = 0
                TrimIssuFieldselector()
                Select Case cmbWise.SelectedIndex
                    Case 0
                        XmlSet.ReadXml("TrimStatusIssu", FldColumn)
                    Case 1
                        XmlSet.ReadXml("TrimStatusIssuStyle", FldColumn)
                    Case 2
                        XmlSet.ReadXml("TrimStatusIssuItem", FldColumn)
                End Select
                ' With the graph button hidden, the other two buttons shift over to fill its slot.
                ' butClear must take butShow's location before butShow is moved, or both would
                ' land in the same place.
                BtnGraph.Visible = False
                butClear.Location = butShow.Location
                butShow.Location = BtnGraph.Location
            Case "fabricissstatus"
                chkOrdered.Visible = False
                chkPending.Visible = False
                chpendingissue.Visible = False
                PnlRadio.Visible = True
                RbtnNone.Checked = True
                lblHeading.Text = "Fabric Issue Status"
                dtdselc.SelectedIndex = 0
                cmbWise.SelectedIndex = 0
                CboUnit.SelectedIndex = 0
                FabricIssuFieldselector()
                Select Case cmbWise.SelectedIndex
                    Case 0
                        XmlSet.ReadXml("FabricStatusIssu", FldColumn)
                    Case 1
                        XmlSet.ReadXml("FabricStatusIssuStyle", FldColumn)
                    Case 2
                        XmlSet.ReadXml("FabricStatusIssuItem", FldColumn)
                End Select
                BtnGraph.Visible = False
                butClear.Location = butShow.Location
                butShow.Location = BtnGraph.Location
        End Select
        ' The window caption always matches the heading, including for an unmatched Tag.
        Me.Text = lblHeading.Text
        ' Selecting index 0 on an empty combo would throw ArgumentOutOfRangeException, so the
        ' first division is selected only when GetGenderRecords loaded at least one item.
        GetGenderRecords(CboDiv)
        If CboDiv.Items.Count > 0 Then CboDiv.SelectedIndex = 0
    End Sub
    ''' <summary>
    ''' Declared as a Function with no return type, so it returns Nothing, and callers ignore it. It
    ''' hides the unit and date controls and moves the rest up one row into the freed space.
    ''' </summary>
    Public Function hidecontrols()
        lblunit.Visible = False
        CboUnit.Visible = False
        txtunit.Visible = False
        dtdselc.Visible = False
        frmdt.Visible = False
        Label5.Visible = False
        Label6.Visible = False
        todt.Visible = False
        ' Each control takes a position read from another control before that control moves. For
        ' example, btnColumn takes cmbWise's row, then cmbWise drops to chkSuppress's row, then
        ' chkSuppress moves to Label2's row.
        btnColumn.Location = New System.Drawing.Point(btnColumn.Location.X, cmbWise.Location.Y)
        cmbWise.Location = New System.Drawing.Point(cmbWise.Location.X, chkSuppress.Location.Y)
        BtnGraph.Location = New System.Drawing.Point(BtnGraph.Location.X, chkSuppress.Location.Y)
        butShow.Location = New System.Drawing.Point(butShow.Location.X, chkSuppress.Location.Y)
        butClear.Location = New System.Drawing.Point(butClear.Location.X, chkSuppress.Location.Y)
        chkSuppress.Location = New System.Drawing.Point(chkSuppress.Location.X, Label2.Location.Y)
        chkPending.Location = New System.Drawing.Point(chkPending.Location.X, Label2.Location.Y)
        chkOrdered.Location = New System.Drawing.Point(chkOrdered.Location.X, Label2.Location.Y)
        chpendingissue.Location = New System.Drawing.Point(chpendingissue.Location.X, Label2.Location.Y)
        ' Label2 and txtItem take the type row, then the type controls take the unit row.
        ' Reversing these pairs would stack controls on the same spot.
        Label2.Location = lblType.Location
        txtItem.Location = txtType.Location
        lblType.Location = lblunit.Location
        txtType.Location = CboUnit.Location

    End Function
    ''' <summary>
    ''' The Tag parameter shadows the form's Tag. Tags other than the two order-status modes leave
    ''' cmbWise untouched. Item positions must match the index-to-section cases in Load and
    ''' cmbWise_SelectedIndexChanged.
    ''' </summary>
    Private Sub LoadCombo(ByVal Tag As String)
        Select Case LCase(Trim(Tag))
            Case "ordfabstatus"
                With Me.cmbWise
                    .Items.Clear()
                    .Items.Add("None")
                    .Items.Add("IpoNo")
                    .Items.Add("Style")
                    .Items.Add("ItemWise")
                    .SelectedIndex = 0
                End With
            ' Seven items, indexes 0 to 6, one for each case of the trim order-status selects.
            Case "ordtrimstatus"
                With Me.cmbWise
                    .Items.Clear()
                    .Items.Add("None")
                    .Items.Add("ItemWise(Style)")
                    .Items.Add("ColorWise")
                    .Items.Add("SizeWise")
                    .Items.Add("Color & SizeWise")
                    .Items.Add("StyleWise")
                    .Items.Add("ItemWise")
                    .SelectedIndex = 0
                End With
        End Select
    End Sub
    ''' <summary>
    ''' Clears FldColumn and refills it with caption and SQL-expression pairs, then calls Show.
    ''' Index 0 gives one row per record with raw expressions, and any other index gives aggregated
    ''' expressions. Callers must run this before ReadXml, since CLEAR drops whatever was applied
    ''' earlier.
    ''' </summary>
    Private Sub TrimsFieldSelector()
        With FldColumn
            .CLEAR()
            .MaxRows = 10
            ' The ungrouped case selects the detail columns, including order, article, colour,
            ' size, style and item.
            If cmbWise.SelectedIndex = 0 Then
                .AddField("OrderNo", "O.OrderNo", True)
                .AddField("ArtNo", "O.ArtNo", True)
                .AddField("ItColor", "T.ItColor", True)
                .AddField("ItSize", " T.ItSize", True)
                .AddField("ItStyle", " T.ItStyle", True)
                .AddField("ItemCode", " T.ItemCode", True)
                .AddField("GarQty", "GarQty", True)
                .AddField("Cons", "Cons", True)
                .AddField("Estimate", " cast(Estimate as numeric(18,2)) as Estimate", True)
                .AddField("Ordered", " Cast(Ordered as numeric(18,2)) as Ordered", True)
                .AddField("Received", "Cast(Received as numeric(18,2)) as Received", True)
                ' Negative balances are clamped to zero. Ordered 100 with received 120 gives -20,
                ' shown as 0.00, while received 80 gives 20.00.
                .AddField("BalQty", " Case When   (ordered -Received) < 0 then 0.00" & _
                                    "   else  Cast((ordered - Received) as Numeric(10,2))  End as BalQty", True)
                ' ExcessQty mirrors BalQty. Received 120 against ordered 100 gives 20.00, and any
                ' shortfall gives 0.00.
                .AddField("ExcessQty", "Case When   (Received -Ordered) < 0 then 0.00" & _
                                        "  else  Cast((Received -ordered) as Numeric(10,2))  End as ExcessQty", True)
                ' Guards against division by zero. Ordered 0 gives 0, and ordered 100 with
                ' received 120 gives (20/100)*100 = 20. When nothing is over-received the result
                ' is 0.
                .AddField("ExcessPer", " Case When  Ordered = 0 " & _
                                        " then 0 " & _
                                        " Else " & _
                                        "   Case When (Received -Ordered) > 0 " & _
                                        "then  ((Received -Ordered)/Ordered) * 100 else 0  End  End as ExcessPer", True)
                .AddField("Reject", " Cast(Reject as numeric(10,2)) as Reject", False)
                .AddField("Shortage", " Cast(Damage as numeric(10,2)) as Shortage", False)
                .AddField("QcPass", "Cast(QcPass as numeric(10,2)) as QcPass", False)
                .AddField("Issued", "Cast(Issued as numeric(10,2)) as Issued", False)
                .AddField("UnitRetQty", "Cast(UnitRetQty as numeric(10,2)) as UnitRetQty", False)
                .AddField("Excess/Short", "(Estimate-issued) as ExorShort", False)
                ' Zero when QcPass is 0 or does not exceed Estimate. QcPass 150 against Estimate
                ' 120 gives 30.00.
                .AddField("Excess/Avail", " Case When  QcPass= 0 " & _
                                             " then 0 " & _
                                             " Else " & _
                                             "   Case When (QcPass-Estimate) > 0 " & _
                                             "then  Convert(Numeric(18,2),(QcPass-Estimate)) else 0  End  End as ExcessAvail", False)
                .AddField("Balance", "Cast((QcPass-Issued) as numeric(10,2)) as Balance", False)
                ' These columns return the literal 0 for every row.
                .AddField("PoNo_Date", "0 as PoNo_Date", True)
                .AddField("DelDate", "0 as DelDate", True)
                .AddField("Supplier", "0 as Supplier", True)
                .AddField("Unit", "S.Unit", True)
                .AddField("AvailPhyStock", "(NetStock) as AvailPhyStock", True)
                ' These columns return a single blank string for every row.
                .AddField("ExcessStock", "' ' as ExcessStock", True)

                .AddField("ActOrderQty", "' ' as ActOrderQty", True)
                .AddField("ToOrderQty", "' ' as ToOrderQty", True)
                .AddField("Remarks", "' 'as Remarks", True)

            Else
                ' Adds the grouping key columns for the chosen index. Cases 1 and 5 add none here,
                ' so those views start directly with the summed columns.
                Select Case cmbWise.SelectedIndex
                    Case 1

                    Case 2
                        .AddField("ItColor", "T.ItColor", True)
                        .AddField("ItStyle", " T.ItStyle", True)
                    Case 3
                        .AddField("ItSize", " T.ItSize", True)
                        .AddField("ItStyle", " T.ItStyle", True)
                    Case 4
                        .AddField("ItColor", "T.ItColor", True)
                        .AddField("ItSize", " T.ItSize", True)
                        .AddField("ItStyle", " T.ItStyle", True)
                    Case 5

                    Case 6
                        .AddField("ItColor", "T.ItColor", True)
                        .AddField("ItSize", " T.ItSize", True)
                        .AddField("ItStyle", " T.ItStyle", True)
                        .AddField("ItemCode", " T.ItemCode", True)

                End Select
                ' From here the measures are SUM-based for every grouped index.
                .AddField("GarQty", "sum(GarQty) as GarQty", True)
                .AddField("Estimate", " cast(sum(Estimate) as numeric(18,2)) as Estimate", True)
                .AddField("Ordered", " Cast(sum(Ordered) as numeric(18,2)) as Ordered", True)
                .AddField("Received", "Cast(sum(Received) as numeric(18,2)) as Received", True)
                ' Clamping applies to the group total, not each row. Rows 100/120 and 100/60 give
                ' sum(ordered-received) = -20 + 40 = 20, shown as 20.00.
                .AddField("BalQty", " Case When   sum(ordered -Received) < 0 then 0.00" & _
                                    "   else  Cast(sum(ordered - Received) as Numeric(10,2))  End as BalQty", True)
                .AddField("ExcessQty", "Case When   sum(Received -Ordered) < 0 then 0.00" & _
                                        "  else  Cast(sum(Received -ordered) as Numeric(10,2))  End as ExcessQty", True)
                ' Uses group totals. Sum(Ordered) 200 with sum(Received-Ordered) 20 gives
                ' (20/200)*100 = 10, and a zero total gives 0.
                .AddField("ExcessPer", " Case When  sum(Ordered) = 0 " & _
                                        " then 0 " & _
                                        " Else " & _
                                        "   Case When sum(Received -Ordered) > 0 " & _
                                        "then  (sum(Received -Ordered)/sum(Ordered)) * 100 else 0  End  End as ExcessPer", True)
                .AddField("Reject", " Cast(sum(Reject) as numeric(10,2)) as Reject", False)
                .AddField("Shortage", " Cast(sum(Damage) as numeric(10,2)) as Shortage", False)
                .AddField("QcPass", "Cast(sum(QcPass) as numeric(10,2)) as QcPass", False)
                .AddField("Issued", "Cast(sum(Issued) as numeric(10,2)) as Issued", False)
                .AddField("UnitRetQty", "Cast(sum(UnitRetQty) as numeric(10,2)) as UnitRetQty", False)

                .AddField("Excess/Short", " (Sum(Estimate)-Sum(issued)) as ExorShort", False)
                .AddField("Excess/Avail", " Case When  Sum(QcPass)= 0 " & _
                                             " then 0 " & _
                                             " Else " & _
                                             "   Case When Sum(QcPass)-Sum(Estimate) > 0 " & _
                                             "then  Convert(Numeric(18,2),Sum(QcPass)-Sum(Estimate)) else 0  End  End as ExcessAvail", True)
                .AddField("Balance", "Cast((sum(QcPass) - sum(Issued)) as numeric(10,2)) as Balance", False)
                .AddField("Unit", "S.Unit", True)
                ' NetStock is not summed here; Max yields a single stock value for each group.
                .AddField("AvailPhyStock", "Max(NetStock) as AvailPhyStock", True)
                .AddField("ExcessStock", "' ' as ExcessStock", True)

                .AddField("ActOrderQty", "' ' as ActOrderQty", True)
                .AddField("ToOrderQty", "' ' as ToOrderQty", True)
                .AddField("Remarks", "' 'as Remarks", True)

                .AddField("PoNo_Date", "0 as PoNo_Date", True)
                .AddField("DelDate", "0 as DelDate", True)
                .AddField("Supplier", "0 as Supplier", True)

            End If
            ' Called only after every field has been added for the current index.
            .Show()
        End With

    End Sub

    ''' <summary>
    ''' Saves FldColumn for the two issue modes only, under the section matching the current cmbWise
    ''' index. Fabric and trim order status write nothing on closing.
    ''' </summary>
    Private Sub frmStatus_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Select Case LCase(Trim(Tag))
            Case "trimissstatus"
                Select Case cmbWise.SelectedIndex
                    Case 0
                        XmlSet.WriteXml("TrimStatusIssu", FldColumn)
                    Case 1
                        XmlSet.WriteXml("TrimStatusIssuStyle", FldColumn)
                    Case 2
                        XmlSet.WriteXml("TrimStatusIssuItem", FldColumn)
                End Select
            Case "fabricissstatus"
                Select Case cmbWise.SelectedIndex
                    Case 0
                        XmlSet.WriteXml("FabricStatusIssu", FldColumn)
                    Case 1
                        XmlSet.WriteXml("FabricStatusIssuStyle", FldColumn)
                    Case 2
                        XmlSet.WriteXml("FabricStatusIssuItem", FldColumn)
                End Select
        End Select
    End Sub

    ''' <summary>
    ''' Tag is only lower-cased here, not trimmed as in Load. A padded tag therefore falls through
    ''' to the Else branch.
    ''' </summary>
    Private Sub cmbWise_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbWise.SelectedIndexChanged
        If LCase(Tag) = "ordfabstatus" Then
            FabricFieldSelector()
            Select Case cmbWise.SelectedIndex
                Case 0
                    XmlSet.ReadXml("FabricStatus", FldColumn)
                    ' The graph button is enabled for indexes 0 and 1 and disabled for 2 and 3 in
                    ' fabric order status.
                    BtnGraph.Enabled = True
                Case 1
                    XmlSet.ReadXml("StyleFabricStatus", FldColumn)
                    BtnGraph.Enabled = True
                Case 2
                    XmlSet.ReadXml("StyleIpoNoFabricStatus", FldColumn)
                    BtnGraph.Enabled = False
                Case 3
                    XmlSet.ReadXml("ItemWiseFabricStatus", FldColumn)
                    BtnGraph.Enabled = False
            End Select
        ElseIf LCase(Tag) = "trimissstatus" Then
            TrimIssuFieldselector()
            Select Case cmbWise.SelectedIndex
                Case 0
                    XmlSet.ReadXml("TrimStatusIssu", FldColumn)
                Case 1
                    XmlSet.ReadXml("TrimStatusIssuStyle", FldColumn)
                Case 2
                    XmlSet.ReadXml("TrimStatusIssuItem", FldColumn)
            End Select
        ElseIf LCase(Tag) = "fabricissstatus" Then
            FabricIssuFieldselector()
            Select Case cmbWise.SelectedIndex
                Case 0
                    XmlSet.ReadXml("FabricStatusIssu", FldColumn)
                Case 1
                    XmlSet.ReadXml("FabricStatusIssuStyle", FldColumn)
                Case 2
                    XmlSet.ReadXml("FabricStatusIssuItem", FldColumn)
            End Select
        Else
            ' The Else branch handles trim order status and any Tag not matched above, using the
            ' seven trim sections.
            TrimsFieldSelector()
            Select Case cmbWise.SelectedIndex
                Case 0
                    XmlSet.ReadXml("TrimStatus", FldColumn)
                Case 1
                    XmlSet.ReadXml("TrimStatusItemStyle", FldColumn)
                Case 2
                    XmlSet.ReadXml("TrimStatusColor", FldColumn)
                Case 3
                    XmlSet.ReadXml("TrimStatusSize", FldColumn)
                Case 4
                    XmlSet.ReadXml("TrimStatusCS", FldColumn)
                Case 5
                    XmlSet.ReadXml("TrimStatusStyle", FldColumn)
                Case 6
                    XmlSet.ReadXml("TrimStatusItem", FldColumn)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Clicking the label sends a fabricated F2 key press to txtItem_KeyDown, passing the label as
    ''' sender, so the click acts like pressing F2 in the item box.
    ''' </summary>
    Private Sub Label2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label2.Click
        Dim eKey As New KeyEventArgs(Keys.F2)
        txtItem_KeyDown(sender, eKey)
    End Sub

End Class
