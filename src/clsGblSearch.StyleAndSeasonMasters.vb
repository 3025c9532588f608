Partial Public Class clsGblSearch

    ''' <summary>
    ''' Sets the grid columns and HelpQry, opens frmHelp, then copies the first row of HelpDT into
    ''' the result. Every lookup below repeats this sequence and differs only in its columns, query
    ''' and read-back. The column arrays and HelpQry are set before the dialog is created.
    ''' </summary>
    Public Function StylishMaster(Optional ByVal strDefText As String = "") As StylishType
        Dim Ret As StylishType
        Dim _Tran As String


        ' ReDim with an upper bound of 1 gives two slots per array, one for each selected column.
        ' Index 0 holds the ID and index 1 the description, the same positions that are read back
        ' from HelpDT below.
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "StylishId"
        StrColName(1) = "StylishDesc"
        StrColCap(0) = "StylishId"
        StrColCap(1) = "Stylish Description"
        StrColWidth(0) = 0
        StrColWidth(1) = 520

        HelpQry = " Select StylishId, StylishDesc From  TblStylishMst  " & _
                 " Order by StylishDesc "


        Dim _Help As New frmHelp

        ' ShowDialog runs only when PopulateControls returns True. HelpDT is read below in either
        ' case, so whatever it holds at that point decides the result.
        If _Help.PopulateControls(1, "Stylish Help", 1, Trim(strDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            ' Only row 0 is used. Val turns the ID into a number, Trim strips padding from the
            ' description, and Ret.Ret True marks a completed pick.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.StylishId = Val(HelpDT.Rows(0)(0))
                Ret.StylishDesc = Trim(HelpDT.Rows(0)(1))
            Else
                Ret.Ret = False
            End If
        Catch ex As Exception
            ' Exceptions are shown and swallowed. Fields assigned before the failure keep their
            ' values, so Ret.Ret may already be True when Ret is returned.
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
    Public Function FabRecStyle(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "") As FabRecStyleType
        Dim Ret As FabRecStyleType


        ' Three slots are sized, but only indices 0 and 1 are filled, matching the two selected
        ' columns.
        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
        StrColName(0) = "FabRecDtlid"
        StrColName(1) = "Style"

        StrColCap(0) = "FabRecDtlid"
        StrColCap(1) = "Style"

        StrColWidth(0) = 0
        StrColWidth(1) = 520

        ' The where 1=1 keeps the query valid with no filter and lets strCond always begin with a
        ' connective. For example, " and H.FabRecid=5" yields "... where 1=1  and H.FabRecid=5
        ' Order by Style asc". The left outer join keeps detail rows that have no header, and
        ' their H columns are null.
        HelpQry = " select FabRecDtlid,Style from tblFabricRecDtl as D " & _
                          " Left Outer Join tblFabricRechdr as H on D.FabRecid=H.FabRecid" & _
                          " where 1=1 "


        ' strCond is appended verbatim. An empty string leaves every detail row in the list.
        If Len(strCond) > 0 Then
            HelpQry += strCond
        End If
        HelpQry += " Order by Style asc"


        Dim _Help As New frmHelp

        If _Help.PopulateControls(1, "FabRec Stylish Help", 1, Trim(strDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.FabRecDtlid = Val(HelpDT.Rows(0)(0))
                Ret.Style = Trim(HelpDT.Rows(0)(1))

            Else
                Ret.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
    ''' <summary>
    ''' This follows the same pattern as StylishMaster, over tblSeasonMst and ordered by season
    ''' name.
    ''' </summary>
    Public Function SeasonMaster(Optional ByVal strDefText As String = "") As SeasonType
        Dim Ret As SeasonType
        Dim _Tran As String


        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "SeasonId"
        StrColName(1) = "Season"
        StrColCap(0) = "SeasonId"
        StrColCap(1) = "Season"
        StrColWidth(0) = 0
        StrColWidth(1) = 520

        HelpQry = " Select SeasonId, Season From  tblSeasonMst  " & _
                 " Order by Season "


        Dim _Help As New frmHelp

        If _Help.PopulateControls(1, "Season Selection", 1, Trim(strDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.SeasonId = Val(HelpDT.Rows(0)(0))
                Ret.Season = Trim(HelpDT.Rows(0)(1))
            Else
                Ret.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
    ''' <summary>
    ''' strType is used twice. It chooses the captions, and when blnWithType is True it is pasted
    ''' inside an IN list, so it may carry several quoted codes.
    ''' </summary>
    Public Function ItemTypeMaster(Optional ByVal StrDefText As String = "", Optional ByVal blnWithType As Boolean = False, Optional ByVal strType As String = "F", Optional ByVal blnActive As Boolean = True) As ItemType
        Dim Ret As ItemType
        Dim strYn, strCond, strCap As String


        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
        StrColName(0) = "TypeId"
        StrColName(1) = "ItemType"
        StrColName(2) = "Type"
        StrColCap(0) = "TypeId"
        ' A strType that matches none of these cases leaves StrColCap(1) unassigned after the
        ' ReDim.
        Select Case strType
            Case "F", "Y"
                StrColCap(1) = "Fabric Type"
            ' These cases match the exact multi-code strings, spacing included. For example,
            ' "T','P" with no space would match no case.
            Case "T", "T', 'P", "T','O','P"
                StrColCap(1) = "Trim Type"
            Case "P", "O"
                StrColCap(1) = "Item Desc"
            Case "W"
                StrColCap(1) = "Weaven Type"
        End Select


        StrColCap(2) = "Type"
        StrColWidth(0) = 0
        StrColWidth(1) = 520
        StrColWidth(2) = 0
        ' When blnActive is False, only rows marked 'N' are listed, not active and inactive rows
        ' together.
        If blnActive Then strYn = "Y" Else strYn = "N"
        ' Worked example: strType "T', 'P" gives " and Type in ('T', 'P')", with the outer quotes
        ' added here closing the fragments inside strType. When blnWithType is False, strCond
        ' stays Nothing and concatenates as empty text.
        If blnWithType Then strCond = " and Type in ('" & Trim(strType) & "')"
        Select Case strType
            Case "F"
                strCap = "Fabric Quality"
            Case "T"
                strCap = "Trim Type"
            Case "O"
                strCap = "Item Description Master"
            Case "T', 'P"
                strCap = "Item Description Master"
            Case "T','O','P"
                strCap = "Item Description Master"
            Case "Y"
                strCap = "Yarn Type"
            Case "P"
                strCap = "Item Description Master"
            Case "W"
                strCap = "Weaven Type"
            ' Case Else leaves strCap Nothing, and that value is passed to the dialog as its
            ' caption.
            Case Else
        End Select
        HelpQry = " Select TypeId, ItemType,Type From  tblTypeMst  Where Active='" & Trim(strYn) & "'" & strCond & " Order by ItemType "


        Dim _Help As New frmHelp
        If _Help.PopulateControls(1, strCap, 1, Trim(StrDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            ' There is no Else branch, so Ret.Ret keeps its default of False when HelpDT is empty.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.TypeId = Val(HelpDT.Rows(0)(0))
                Ret.ItemType = Trim(HelpDT.Rows(0)(1))
                Ret.Type = Trim(HelpDT.Rows(0)(2))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' strType only chooses captions: "F" gives the UOM captions and any other value gives the
    ''' RateUOM ones. The query is the same either way.
    ''' </summary>
    Public Function UOMMaster(Optional ByVal StrDefText As String = "", Optional ByVal blnWithType As Boolean = False, Optional ByVal strType As String = "F", Optional ByVal blnActive As Boolean = True) As UOMCode
        Dim Ret As UOMCode
        Dim _Tran, strCond, strCap As String


        ReDim StrColName(2), StrColCap(2), StrColWidth(2)
        StrColName(0) = "UOMID"
        StrColName(1) = "UOMCode"
        StrColName(2) = "UOMDesc"
        StrColCap(0) = "UOMID"
        If strType = "F" Then
            StrColCap(1) = "UOM Code"
            StrColCap(2) = "UOM Desc"
        Else
            StrColCap(1) = "RateUOM Code"
            StrColCap(2) = "RateUOM Description"
        End If
        StrColWidth(0) = 0
        StrColWidth(1) = 520
        StrColWidth(2) = 0
        If strType = "F" Then
            strCap = "UOM Code"
        Else
            strCap = "RateUOM Code"
        End If
        ' The 1=1 carries no filter, so every row of TblUOMmst is listed in code order.
        HelpQry = " Select UOMId,UOMCode,UOMDesc From  TblUOMmst Where 1=1 Order by UOMCode "

        Dim _Help As New frmHelp
        If _Help.PopulateControls(1, strCap, 1, Trim(StrDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.UOMId = Val(HelpDT.Rows(0)(0))
                Ret.UOMCode = Trim(HelpDT.Rows(0)(1))
                ' All three values are read by position, so they must follow the select order of
                ' UOMId, UOMCode and UOMDesc.
                Ret.UOMDesc = Trim(HelpDT.Rows(0)(2))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    ''' <summary>
    ''' StrCond is required and is appended right after the Active test. It must be empty or begin
    ''' with a connective, and it can filter on the M, T, O or S aliases.
    ''' </summary>
    Public Function OrderItemType(ByVal StrCond As String, ByVal strDefText As String, Optional ByVal blnActive As Boolean = True) As ItemType
        Dim Ret As ItemType
        Dim strCap, strYn As String
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "Ids"
        StrColName(1) = "Trims"
        StrColCap(0) = "Type Id"
        StrColCap(1) = "Trim Type"
        StrColWidth(0) = 0
        StrColWidth(1) = 520
        strCap = "Trim Type"

        If blnActive Then strYn = "Y" Else strYn = "N"
        ' The four-way join yields one row per trim spec, so without Distinct a type used by
        ' several trims or orders would be listed repeatedly. The Active flag is tested on the
        ' trim master M, not on the type row T.
        HelpQry = " Select Distinct T.TypeId as Ids, T.ItemType as Trims From  tblTrimMst M, tblTypeMst T, tblOrderDtl O, tblTrimSpec S " & _
                   " Where M.TrimId = S.TrimId And O.OrderId = S.OrderId And  T.TypeId = M.TypeId and M.Active='" & Trim(strYn) & "'" & _
                   StrCond & " Order By T.ItemType "

        Dim _Help As New frmHelp
        If _Help.PopulateControls(1, strCap, 1, Trim(strDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            ' Values are read by the aliases Ids and Trims rather than by position, so these names
            ' must stay in step with the select list.
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.TypeId = Val(HelpDT.Rows(0)("Ids"))
                Ret.ItemType = Trim(HelpDT.Rows(0)("Trims"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
    Public Function ContentMaster(Optional ByVal StrDefText As String = "", Optional ByVal blnWithType As Boolean = False, Optional ByVal strType As String = "F", Optional ByVal blnActive As Boolean = True) As ContentType
        Dim Ret As ContentType
        Dim strCond, strYn As String

        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "ContentId"
        StrColName(1) = "Content"
        StrColCap(0) = "Content Id"
        StrColCap(1) = "Content"
        StrColWidth(0) = 0
        StrColWidth(1) = 520

        If blnActive Then strYn = "Y" Else strYn = "N"
        ' strCond supplies its own Where, unlike the lookups that append to where 1=1. When
        ' blnActive is False, only inactive contents are listed.
        strCond = " Where Active='" & Trim(strYn) & "'"
        If blnWithType Then
        End If


        HelpQry = " Select ContentId, Content From  tblContentMst  " & _
                   strCond & " Order by Content "
        Dim _Help As New frmHelp

        If _Help.PopulateControls(1, "Content ", 1, Trim(StrDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.ContentId = Val(HelpDT.Rows(0)(0))
                Ret.Content = Trim(HelpDT.Rows(0)(1))
            Else
                Ret.Ret = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    Public Function ProcessHelp(Optional ByVal StrDefText As String = "", Optional ByVal strProcessID As String = "", Optional ByVal StrSerCond As String = "") As ProcessType
        Dim Ret As ProcessType
        ReDim StrColName(1), StrColCap(1), StrColWidth(1)
        StrColName(0) = "ProcessID"
        StrColName(1) = "Process"
        StrColCap(0) = "Process Id"
        StrColCap(1) = "Process"
        StrColWidth(0) = 0
        StrColWidth(1) = 520
        ' IDs 1, 2 and 3 are always excluded. For example, strProcessID "4, 7" adds And ProcessId
        ' Not in (4, 7), while a blank or whitespace-only value adds nothing. StrSerCond follows
        ' these exclusions, so it must begin with a connective.
        Dim _StrCond As String = " Where ProcessId Not in (1, 2, 3) "
        If Trim(strProcessID) <> "" Then
            _StrCond = _StrCond + " And ProcessId Not in (" & Trim(strProcessID) & ")"
        End If
        _StrCond += StrSerCond
        ' The list is sorted by ProcessID rather than alphabetically by process name.
        HelpQry = " Select ProcessId, Process From  tblProcessMst  " & _StrCond & " Order by ProcessID "

        Dim _Help As New frmHelp
        If _Help.PopulateControls(1, "Process Help", 1, Trim(StrDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.ProcessID = Val(HelpDT.Rows(0)(0))
                Ret.Process = Trim(HelpDT.Rows(0)(1))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

    Public Function GarmentMaster(Optional ByVal strDefText As String = "", Optional ByVal blnWithType As Boolean = False, Optional ByVal strType As String = "", Optional ByVal StrCond As String = "") As GarmentType
        Dim Ret As GarmentType

        ' Seven slots cover indices 0 to 6. Widths 5 and 6 are not assigned here and keep the
        ' ReDim default.
        ReDim StrColName(6), StrColCap(6), StrColWidth(6)
        StrColName(0) = "GarmentId"
        StrColName(1) = "Garment"
        StrColName(2) = "T.Type"
        StrColName(3) = "T.TypeName"
        StrColName(4) = "Gender"
        StrColName(5) = "Division"
        StrColName(6) = "DivID"
        StrColCap(0) = "Garment Id"
        StrColCap(1) = "Garment"
        StrColCap(2) = "Type"
        StrColCap(3) = "Garment Type"
        StrColCap(4) = "Gender"
        StrColCap(5) = "Division"
        StrColCap(6) = "DivID"
        StrColWidth(0) = 0
        StrColWidth(1) = 360
        StrColWidth(2) = 0
        StrColWidth(3) = 180
        StrColWidth(4) = 0

        ' blnWithType limits the list to type 'K', widens the garment column to 520 and sets the
        ' garment-type width to 0. strType is appended after this verbatim, so it acts as an extra
        ' condition such as " And Gender='M'".
        If blnWithType Then
            StrCond += " And T.Type ='K'"
            StrColWidth(3) = 0
            StrColWidth(1) = 520
        End If
        StrCond += strType

        ' The where clause joins the garment rows to the type view on Type and to the division
        ' table on DivID. A garment with no matching type or division row is left out of the list.
        HelpQry = " Select GarmentId, Garment,T.Type, T.TypeName,Gender,Division,G.divID  From  tblGarmentMst G, GarmentTypeView T,tblDivMst D Where" & _
                  "  T.Type = G.Type And d.DivID=G.DivID " & StrCond & " Order by Garment "


        Dim _Help As New frmHelp
        If _Help.PopulateControls(1, "Garment Master", 1, Trim(strDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.GarmentId = Val(HelpDT.Rows(0)(0))
                Ret.Garment = Trim(HelpDT.Rows(0)(1))
                Ret.Type = Trim(HelpDT.Rows(0)(2))
                Ret.TypeName = Trim(HelpDT.Rows(0)(3))
                Ret.Gender = Trim(HelpDT.Rows(0)(4))
                Ret.division = Trim(HelpDT.Rows(0)(5))
                ' DivId comes from G.divID, the seventh selected column, and is read by position
                ' like the fields above it.
                Ret.DivId = Val(HelpDT.Rows(0)(6))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function
    Public Function YarnITemCode(Optional ByVal strDefText As String = "", Optional ByVal strCond As String = "") As YarnItemType
        Dim Ret As YarnItemType

        ' Thirteen slots are sized, and indices 0 to 11 are filled.
        ReDim StrColName(12), StrColCap(12), StrColWidth(12)
        StrColName(0) = "ItemCode"
        StrColName(1) = "YarnID"
        StrColName(2) = "YarnType"
        StrColName(3) = "YarnTypeID"
        StrColName(4) = "Content"
        StrColName(5) = "ContentID"
        StrColName(6) = "Color"
        StrColName(7) = "YarnName"
        StrColName(8) = "Counts"
        StrColName(9) = "CountId"
        StrColName(10) = "Rate"
        StrColName(11) = "Pattern"
        StrColCap(0) = "ItemCode"
        StrColCap(1) = "YarnID"
        StrColCap(2) = "YarnType"
        StrColCap(3) = "YarnTypeId"
        StrColCap(4) = "Content"
        StrColCap(5) = "ContentID"
        StrColCap(6) = "Color"
        StrColCap(7) = "Description"
        StrColCap(8) = "CntCns"
        StrColCap(9) = "CountId"
        StrColCap(10) = "Rate"
        StrColCap(11) = "Pattern"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 0
        StrColWidth(10) = 100
        StrColWidth(11) = 100
        ' strCond follows the last join predicate directly, so it must begin with a connective
        ' such as " and ". No Order By is added, so the row order is left to the server.
        HelpQry = " Select ItemCode,YarnID,ItemType,F.TypeId,C.Content,C.ContentId, " & _
                  " F.Color,F.YarnName,Ct.Counts,Ct.CountId,F.Rate from  tblYarnMst F,tblContentMst C,tblTypeMst M,tblCountMst CT " & _
                  " Where M.TypeID =F.TypeID And C.ContentID = F.ContentID And F.CountId = CT.CountID" & strCond

        Dim _Help As New frmHelp
        If _Help.PopulateControls(0, "Yarn Master", 1, Trim(strDefText), True) Then
            _Help.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                Ret.Ret = True
                Ret.ItemCode = Trim(HelpDT.Rows(0)(0))
                Ret.YarnId = Val(HelpDT.Rows(0)(1))
                Ret.YarnType = Trim(HelpDT.Rows(0)(2))
                Ret.YarnTypeID = Val(HelpDT.Rows(0)(3))
                Ret.Content = Trim(HelpDT.Rows(0)(4))
                Ret.ContentId = Val(HelpDT.Rows(0)(5))
                ' From here on, fields are read by column name instead of position: Counts,
                ' CountId, Color, YarnName and Rate.
                Ret.CntCns = Trim(HelpDT.Rows(0)("Counts"))
                Ret.CountId = Val(HelpDT.Rows(0)("CountId"))
                Ret.Color = Trim(HelpDT.Rows(0)("Color"))
                Ret.YarnName = Trim(HelpDT.Rows(0)("YarnName"))
                Ret.YarnRate = Trim(HelpDT.Rows(0)("Rate"))
            End If
        Catch ex As Exception
            ' Ret is forced to False on failure, but fields read before the exception keep their
            ' values.
            Ret.Ret = False
            MsgBox(ex.ToString)
        End Try
        Return Ret
    End Function

End Class
