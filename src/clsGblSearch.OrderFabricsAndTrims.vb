Partial Public Class clsGblSearch
    ''' <summary>
    ''' Fills the shared column arrays and HelpQry, opens frmHelp and copies the first row of HelpDT
    ''' into a FabItemType. strCond is appended straight after "From", so the caller passes the
    ''' table or view name plus any Where clause, e.g. "tblFabricMst Where Active='Y'". When HelpDT
    ''' has no rows the returned structure keeps its default values, so Ret stays False. Callers
    ''' should test Ret before using the other fields.
    ''' </summary>
    Public Function FabHelpForOrd(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal strHelpHdr As String = "Used Fabric List") As FabItemType
        ' The arrays are rebuilt on every call because they are shared with the other lookups in
        ' this class, and each call defines its own grid layout in them.
        StrColName = New Object(7) {}
        StrColCap = New Object(7) {}
        StrColWidth = New Object(7) {}
        StrColName(0) = "ItemCode"
        StrColName(1) = "FabColor"
        StrColName(2) = "CntCns"
        StrColName(3) = "Width"
        StrColName(4) = "Fabid"
        StrColName(5) = "Weaven"
        StrColName(6) = "Content"
        StrColCap(0) = "ItemCode"
        StrColCap(1) = "Color/Pattern"
        StrColCap(2) = "CntCns"
        StrColCap(3) = "Width"
        StrColCap(4) = "Fabid"
        StrColCap(5) = "Weaven"
        StrColCap(6) = "Content"
        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        ' Fabid, Weaven and Content get width 0, but they are still selected and read back into
        ' the result below.
        StrColWidth(4) = 0
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        HelpQry = " Select Distinct ItemCode,FabColor,CntCns,Width,Fabid,Weaven,Content From " & strCond
        Dim frm As New frmHelp
        ' The first argument is the column index passed to the form (0 here, ItemCode). The dialog
        ' is shown only when PopulateControls returns True.
        Dim FillStatus As Boolean = frm.PopulateControls(0, strHelpHdr, 1, Trim(strDefText), True)
        If FillStatus = True Then
            frm.ShowDialog()
        End If
        Try
            ' HelpDT is shared state, read after the dialog closes, and only its first row is
            ' used. Any failure here, such as a missing column or a value Trim cannot convert, is
            ' shown in a message box and the partly filled structure is returned.
            If HelpDT.Rows.Count <> 0 Then
                FabHelpForOrd.Ret = True
                FabHelpForOrd.Content = Trim(HelpDT.Rows(0)("Content"))
                FabHelpForOrd.ItemCode = Trim(HelpDT.Rows(0)("ItemCode"))
                FabHelpForOrd.FabWeaveType = Trim(HelpDT.Rows(0)("Weaven"))
                ' Val turns the id into a number, while the text fields go through Trim.
                FabHelpForOrd.FabId = Val(HelpDT.Rows(0)("FabId"))
                FabHelpForOrd.CntCns = Trim(HelpDT.Rows(0)("CntCns"))
                FabHelpForOrd.Color = Trim(HelpDT.Rows(0)("FabColor"))
                FabHelpForOrd.Width = Trim(HelpDT.Rows(0)("Width"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Follows the same flow as FabHelpForOrd, with a Reference column added and two query shapes.
    ''' HlpType "Item" selects from a source whose columns are named Color, Counts and WeavenType,
    ''' without Distinct. Any other value uses FabColor, CntCns and Weaven with Distinct. Captions
    ''' are identical in both cases, so the grid looks the same either way.
    ''' </summary>
    Public Function FabHelpForOrdStk(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal HlpType As String = "") As FabItemType
        StrColName = New Object(8) {}
        StrColCap = New Object(8) {}
        StrColWidth = New Object(8) {}
        StrColName(0) = "ItemCode"
        If HlpType = "Item" Then
            StrColName(1) = "Color"
        Else
            StrColName(1) = "FabColor"
        End If
        StrColName(2) = "Reference"
        If HlpType = "Item" Then
            StrColName(3) = "Counts"
        Else
            StrColName(3) = "CntCns"
        End If

        StrColName(4) = "Width"
        StrColName(5) = "Fabid"
        If HlpType = "Item" Then
            StrColName(6) = "WeavenType"
        Else
            StrColName(6) = "Weaven"
        End If
        StrColName(7) = "Content"

        StrColCap(0) = "ItemCode"
        StrColCap(1) = "Color/Pattern"
        StrColCap(2) = "Reference"
        StrColCap(3) = "CntCns"
        StrColCap(4) = "Width"
        StrColCap(5) = "Fabid"
        StrColCap(6) = "Weaven"
        StrColCap(7) = "Content"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 0
        StrColWidth(7) = 0
        ' Both queries end in an Order by over the same column set. So strCond must not contain
        ' its own Order by; it supplies only the source name and any Where clause.
        If HlpType = "Item" Then
            HelpQry = " Select  ItemCode,Color,Reference,Counts,Width,Fabid,WeavenType,Content From " & strCond
            HelpQry = HelpQry & " Order by Content,WeavenType,Counts,Color,Reference,Width"
        Else
            HelpQry = " Select Distinct ItemCode,FabColor,Reference,CntCns,Width,Fabid,Weaven,Content From " & strCond
            HelpQry = HelpQry & " Order by Content,Weaven,CntCns,FabColor,Reference,Width"
        End If

        Dim frm As New frmHelp
        Dim FillStatus As Boolean = frm.PopulateControls(0, "Used Fabric List", 1, Trim(strDefText), True)
        If FillStatus = True Then
            frm.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabHelpForOrdStk.Ret = True
                FabHelpForOrdStk.Content = Trim(HelpDT.Rows(0)("Content"))
                FabHelpForOrdStk.ItemCode = Trim(HelpDT.Rows(0)("ItemCode"))
                ' Weave type, counts and colour are read by position (6, 3, 1) rather than by
                ' name, because their column names differ between the two query shapes. Both
                ' Select lists keep them at the same positions, so reordering either list would
                ' change which value lands in these fields.
                FabHelpForOrdStk.FabWeaveType = Trim(HelpDT.Rows(0)(6))
                FabHelpForOrdStk.FabId = Val(HelpDT.Rows(0)("FabId"))
                FabHelpForOrdStk.CntCns = Trim(HelpDT.Rows(0)(3))
                FabHelpForOrdStk.Color = Trim(HelpDT.Rows(0)(1))
                FabHelpForOrdStk.Width = Trim(HelpDT.Rows(0)("Width"))
                ' FabRef is filled only by this lookup, since FabHelpForOrd selects no Reference
                ' column.
                FabHelpForOrdStk.FabRef = Trim(HelpDT.Rows(0)("Reference"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' A trim lookup using the same show-and-read pattern. Hlptype "Item" reads the trim type from
    ''' a column named Type and returns every matching row. Otherwise the column is TrimType and
    ''' Distinct removes duplicate rows. Title sets the dialog heading.
    ''' </summary>
    Public Function TrimHelpForOrd(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal Hlptype As String = "", Optional ByVal Title As String = "Used Trims List") As TrimCodeType
        StrColName = New Object(6) {}
        StrColCap = New Object(6) {}
        StrColWidth = New Object(6) {}
        StrColName(0) = "ItemCode"
        If Hlptype = "Item" Then
            StrColName(1) = "Type"
        Else
            StrColName(1) = "TrimType"
        End If
        StrColName(2) = "ItemDesc"
        StrColName(3) = "ItColor"
        StrColName(4) = "ItSize"
        StrColName(5) = "ItStyle"
        StrColName(6) = "TrimId"

        StrColCap(0) = "ItemCode"
        StrColCap(1) = "TrimType"
        StrColCap(2) = "ItemDesc"
        StrColCap(3) = "ItColor"
        StrColCap(4) = "ItSize"
        StrColCap(5) = "ItStyle"
        StrColCap(6) = "TrimId"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 80
        StrColWidth(4) = 80
        StrColWidth(5) = 80
        ' TrimId has zero width so the id can be returned without taking grid space.
        StrColWidth(6) = 0
        If Hlptype = "Item" Then
            HelpQry = " Select ItemCode,Type,ItemDesc,ItColor,ItSize,ItStyle,Trimid From " & strCond
            HelpQry = HelpQry & " Order by Type,ItemDesc,ItColor,ItSize,ItStyle"
        Else
            HelpQry = " Select Distinct ItemCode,TrimType,ItemDesc,ItColor,ItSize,ItStyle,Trimid From " & strCond
            HelpQry = HelpQry & " Order by TrimType,ItemDesc,ItColor,ItSize,ItStyle"
        End If


        Dim frm As New frmHelp
        Dim FillStatus As Boolean = frm.PopulateControls(0, Title, 1, Trim(strDefText), True)
        If FillStatus = True Then
            frm.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimHelpForOrd.Ret = True
                ' The trim type is read by position 1 because its column name depends on Hlptype.
                ' TrimId is read by name; DataTable column lookup ignores case, so "Trimid" in the
                ' Select still matches.
                TrimHelpForOrd.TrimID = Val(HelpDT.Rows(0)("TrimId"))
                TrimHelpForOrd.TrimType = Trim(HelpDT.Rows(0)(1))
                TrimHelpForOrd.TrimColor = Trim(HelpDT.Rows(0)("ItColor"))
                TrimHelpForOrd.TrimSize = Trim(HelpDT.Rows(0)("ItSize"))
                TrimHelpForOrd.TrimStyle = Trim(HelpDT.Rows(0)("ItStyle"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' A trim master lookup with three modes chosen by StrHType. "M" lists trims from tblTrimMst,
    ''' "C" joins the cost trim detail and adds CostNo, and "S" lists trims used by samples whose
    ''' style and season match order detail rows. blnActive chooses the Active flag ('Y' or 'N').
    ''' IntDefCol picks both the Order by column and the column index handed to the form.
    ''' </summary>
    Public Function TrimITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "", Optional ByVal IntDefCol As Integer = 0, Optional ByVal blnActive As Boolean = True, Optional ByVal StrHType As String = "M") As TrimCodeType
        Dim blnStatus As String
        ' The arrays hold 15 entries (0–14) for "M" and "S". Mode "C" reallocates them to 16 so
        ' that index 15 can carry CostNo.
        StrColName = New Object(14) {}
        StrColCap = New Object(14) {}
        StrColWidth = New Object(14) {}
        Select Case StrHType
            Case "C"
                StrColName = New Object(15) {}
                StrColCap = New Object(15) {}
                StrColWidth = New Object(15) {}
        End Select
        StrColName(0) = "TrimID"
        StrColName(1) = "ItemCode"
        StrColName(2) = "ItemDesc"
        StrColName(3) = "Stock"
        StrColName(4) = "Rate"
        ' This must run after the "C" reallocation, because index 15 would be out of range on the
        ' 15-entry arrays.
        Select Case StrHType
            Case "C"
                StrColName(15) = "CostNo"
                StrColCap(15) = "CostNO"
                StrColWidth(15) = 0
        End Select
        StrColCap(0) = "TrimID"
        StrColCap(1) = "ItemCode"
        StrColCap(2) = "ItemDesc"
        StrColCap(3) = "Stock"
        StrColCap(4) = "Rate"

        StrColWidth(0) = 50
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 100
        StrColWidth(11) = 0
        StrColWidth(12) = 0
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        If blnActive = True Then
            blnStatus = "Y"
        Else
            blnStatus = "N"
        End If
        ' The sort column is looked up by IntDefCol in StrColName, so IntDefCol must point at a
        ' named entry: 0–4, or 15 in mode "C". For example, IntDefCol 2 appends " Order by
        ' ItemDesc". Because strCond is placed after the fixed Where condition, any filter the
        ' caller passes must begin with " And".
        strCond = strCond & " Order by " & StrColName(IntDefCol)
        Select Case StrHType
            Case "M"
                ' SelectType, Tds and GuIdentity are shared across calls. Entering a mode from a
                ' different one clears Tds and sets GuIdentity to "T"; repeat calls in the same
                ' mode keep Tds.
                If SelectType <> "M" Then
                    Tds.Clear()
                    GuIdentity = "T"
                End If
                SelectType = "M"
                ' Stock is opening stock plus stock quantity; for example, OpStock 40 and StockQty
                ' 15 give 55.
                HelpQry = " SELECT TRIMID,ITEMCODE,ITEMDESC,(OPSTOCK + STOCKQTY) AS STOCK,RATE FROM TBLTRIMMST WHERE ACTIVE = '" & Trim(blnStatus) & "' " & strCond
            Case "C"
                If SelectType <> "C" Then
                    Tds.Clear()
                    GuIdentity = "T"
                End If
                SelectType = "C"
                HelpQry = " Select ItemCode,UserCode, T.TrimID,M.ItemType as ItemType,T.TypeID as TypeID,C.Content as Content, " & _
                " C.ContentID as ContentID,T.ItemDesc as ItemDesc,T.ITColor , " & _
                " T.ItSize as ITSize, T.ITStyle as ItStyle, (T.OpStock + T.StockQty) as Stock,T.Rate,T.Unit,T.StockReq,CT.CostNo " & _
                " From tblTrimMst T,tblContentMst C,tblTypeMSt M,tblCostTrimDtl as CT Where " & _
                " M.TypeID=T.TypeID And C.ContentID=T.ContentID And CT.Trimid=T.Trimid and T.Active='" & Trim(blnStatus) & "' " & strCond
            Case "S"
                ' Mode "S" compares against and stores "C", so moving between "C" and "S" does not
                ' clear Tds. Only a move to or from "M" does.
                If SelectType <> "C" Then
                    Tds.Clear()
                    GuIdentity = "T"
                End If
                SelectType = "C"
                HelpQry = " Select Distinct ItemCode,UserCode, T.TrimID,M.ItemType as ItemType,T.TypeID as TypeID,C.Content as Content, " & _
                " C.ContentID as ContentID,T.ItemDesc as ItemDesc,T.ITColor , " & _
                " T.ItSize as ITSize, T.ITStyle as ItStyle, (T.OpStock + T.StockQty) as Stock,T.Rate,T.Unit,T.StockReq " & _
                " From tblOrderDtl as O,tblSamplehdr H,tblSampleTrims S,tblTrimMst T,tblContentMst C,tblTypeMSt M Where " & _
                " O.Style=H.Style and O.SeasonId=H.SeasonId and H.SampNo=S.SampNo and T.TrimId=S.Trimid and" & _
                " M.TypeID=T.TypeID And C.ContentID=T.ContentID And T.Active='" & Trim(blnStatus) & "' " & strCond

        End Select
        Dim frm As New frmHelp
        Dim FillStatus As Boolean = frm.PopulateControls(IntDefCol, "Trim Master", 1, Trim(strDefText), True)
        If FillStatus = True Then
            ' HelpDT is checked before the dialog opens. When it holds exactly one row, the dialog
            ' is skipped and that row becomes the result; zero or several rows show the dialog.
            If HelpDT.Rows.Count <> 1 Then frm.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                TrimITemCode.Ret = True
                TrimITemCode.TrimID = Val(HelpDT.Rows(0)("TrimId"))
                TrimITemCode.ItemCode = Trim(HelpDT.Rows(0)("ItemCode"))
                TrimITemCode.TrimDesc = Trim(HelpDT.Rows(0)("ItemDesc"))
                ' Stock and rate pass through Val, so they come back as numbers.
                TrimITemCode.Stock = Val(HelpDT.Rows(0)("Stock"))
                TrimITemCode.TrimRate = Val(HelpDT.Rows(0)("Rate"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' A colour lookup over assortment headers. A positive lngOrderid limits the list to that
    ''' order's colours, while 0 or a negative id lists every distinct colour. The colour is
    ''' returned as stored, without Trim.
    ''' </summary>
    Public Function ColorHelp(Optional ByVal StrDeftext As String = "", Optional ByVal lngOrderid As Long = 0) As AColor
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}
        StrColName(0) = "Color"
        StrColCap(0) = "Color"
        StrColWidth(0) = 520
        If lngOrderid > 0 Then
            HelpQry = "Select Distinct Color From tblAssortHdr Where Orderid=" & Val(lngOrderid) & " Order by COlor"
        Else
            HelpQry = "Select Distinct Color From tblAssortHdr Order by COlor"
        End If

        Dim frm As New frmHelp
        Dim FillStatus As Boolean = frm.PopulateControls(0, "Color Selection", 1, Trim(StrDeftext), True)
        If FillStatus = True Then frm.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                ColorHelp.Color = HelpDT.Rows(0).Item("Color")
                ColorHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Lists distinct non-empty colours from the fabric master, where Len(Color)&lt;&gt;0 drops
    ''' empty strings. The result has the same shape as ColorHelp.
    ''' </summary>
    Public Function FabColorHelp(Optional ByVal StrDeftext As String = "") As AColor
        StrColName = New Object(1) {}
        StrColCap = New Object(1) {}
        StrColWidth = New Object(1) {}
        StrColName(0) = "Color"
        StrColCap(0) = "Color"
        StrColWidth(0) = 520
        HelpQry = "Select Distinct Color From tblFabricMst where Len(Color)<>0 Order by COlor"
        Dim frm As New frmHelp
        Dim FillStatus As Boolean = frm.PopulateControls(0, "Color Selection", 1, Trim(StrDeftext), True)
        If FillStatus = True Then frm.ShowDialog()
        Try
            If HelpDT.Rows.Count <> 0 Then
                FabColorHelp.Color = HelpDT.Rows(0).Item("Color")
                FabColorHelp.Ret = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' A unit lookup over the fabric master (Type "F") or the yarn master (Type "Y"). Any other
    ''' Type leaves the function before any query or dialog, returning the default UnitType with Ret
    ''' False.
    ''' </summary>
    Public Function UnitHelp(Optional ByVal strDefText As String = "", Optional ByVal Type As String = "") As UnitType
        Dim StrCond As String
        StrColName = New Object(0) {}
        StrColCap = New Object(0) {}
        StrColWidth = New Object(0) {}
        Dim frm As frmHelp
        StrColName(0) = "Unit"
        StrColCap(0) = "Unit"
        StrColWidth(0) = 520
        ' StrCond starts as Nothing, which VB concatenates as an empty string. So this yields "
        ' Where Len(Unit) <> 0", which skips empty units.
        StrCond = StrCond & " Where Len(Unit) <> 0"
        If Type = "F" Then
            HelpQry = "Select Distinct Unit from tblFabricMst " & StrCond
        ElseIf Type = "Y" Then
            HelpQry = "Select Distinct Unit from tblYarnMst " & StrCond
        Else
            Exit Function
        End If
        frm = New frmHelp
        If frm.PopulateControls(0, "Unit Help", 1, Trim(strDefText), True) = True Then
            frm.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                UnitHelp.Ret = True
                ' Item(0) is Unit, the only selected column.
                UnitHelp.Unit = Trim(HelpDT.Rows(0).Item(0))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' Lists distinct non-empty positions from tblFabSpec. Unlike the unit lookup, it sets Ret to
    ''' False explicitly when nothing is chosen.
    ''' </summary>
    Public Function PositionHelp(Optional ByVal strDefText As String = "", Optional ByVal Type As String = "") As PosType
        StrColName = New Object(0) {}
        StrColCap = New Object(0) {}
        StrColWidth = New Object(0) {}
        Dim frm As frmHelp
        Dim StrCond As String
        StrColName(0) = "Pos"
        StrColCap(0) = "Position"
        StrColWidth(0) = 520
        StrCond = StrCond & " where Len(Pos) <> 0 "
        HelpQry = "Select Distinct Pos from tblFabSpec " & StrCond
        frm = New frmHelp
        If frm.PopulateControls(0, "Position Help", 1, Trim(strDefText), True) = True Then
            frm.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                PositionHelp.Ret = True
                PositionHelp.Position = Trim(HelpDT.Rows(0).Item(0))
            Else
                PositionHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
    ''' <summary>
    ''' A reference lookup where "F" reads the fabric master and "Y" the yarn master. Any other Type
    ''' returns the default RefType at once with Ret False.
    ''' </summary>
    Public Function RefHelp(Optional ByVal strDefText As String = "", Optional ByVal Type As String = "") As RefType
        StrColName = New Object(0) {}
        StrColCap = New Object(0) {}
        StrColWidth = New Object(0) {}
        Dim frm As frmHelp
        Dim StrCond As String
        StrColName(0) = "Reference"
        StrColCap(0) = "Reference"
        StrColWidth(0) = 520
        StrCond = StrCond & " where Len(Reference) <> 0 "
        If Type = "F" Then
            HelpQry = "Select Distinct Reference from tblFabricMst " & StrCond
        ElseIf Type = "Y" Then
            HelpQry = "Select Distinct Reference from tblYarnMst " & StrCond
        Else
            Return RefHelp
        End If
        frm = New frmHelp
        If frm.PopulateControls(0, "Reference Help", 1, Trim(strDefText), True) = True Then
            frm.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                RefHelp.Ret = True
                RefHelp.Ref = Trim(HelpDT.Rows(0).Item(0))
            Else
                RefHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return RefHelp
    End Function
    ''' <summary>
    ''' A colour/pattern lookup where Type "F" or "Y" picks the fabric or yarn master. Other values
    ''' return the default with Ret False. The condition color &lt;&gt;'' keeps empty strings out of
    ''' the list.
    ''' </summary>
    Public Function ColPATHelp(Optional ByVal strDefText As String = "", Optional ByVal Type As String = "") As ColPattype
        StrColName = New Object(0) {}
        StrColCap = New Object(0) {}
        StrColWidth = New Object(0) {}
        Dim frm As frmHelp
        Dim StrCond As String
        StrColName(0) = "Color"
        StrColCap(0) = "Color/Pattern"
        StrColWidth(0) = 520
        If Type = "F" Then
            HelpQry = "Select Distinct Color from tblFabricMst where color <>''" & StrCond
        ElseIf Type = "Y" Then
            HelpQry = "Select Distinct Color from tblYarnMst where color <>''" & StrCond
        Else
            Return ColPATHelp
        End If
        frm = New frmHelp
        If frm.PopulateControls(0, "color Help", 1, Trim(strDefText), True) = True Then
            frm.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                ColPATHelp.Ret = True
                ColPATHelp.Col = Trim(HelpDT.Rows(0).Item(0))
            Else
                ColPATHelp.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return ColPATHelp
    End Function
End Class
