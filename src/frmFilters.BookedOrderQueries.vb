' Builds the column list, filter and sort text for booked-order print queries from the form's
' checked columns and its BOR or BORC tag, sends them to the WovenServ web service, and turns the
' XML reply into a DataSet. Each builder takes a Cond filter and OrderBy text from its caller,
' rewrites user column names into qualified or formatted SQL expressions, and passes the three
' strings as @Field, @Cond and @OrderBy. Three builders start from GetSelect, while the style-only
' variant reads ChkLstCol itself and also builds a Group by clause. Replies are parsed into an
' XmlDocument and converted with cnvtToDs, after which result tables are named QTY, WOQTY and
' FABRIC by position and first column name. The projected-profit query instead takes the service's
' DataSet directly, with a single @StrCond.
Imports System.Web
Imports System.Web.Mail

Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds an aggregated query. Each checked plain column goes into both the select list
    ''' (arrSelected) and the group list (WoNo). Quantity choices add SUM expressions that stay out
    ''' of the grouping. Date choices show formatted text but group on the raw column. Returns
    ''' Nothing after a message when nothing is selected.
    ''' </summary>
    Private Function GetBookedDSStyleOnly(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim Ds As New DataSet
        Dim Card As WovenServ.SqlParameter
        Dim Fcard As WovenServ.SqlParameter
        Dim OrdBy As WovenServ.SqlParameter
        Dim sqlParam(2) As WovenServ.SqlParameter
        Dim arrSelected As String
        Dim WoNo As String
        Dim Result As String
        Dim Serv As WovenServ.WovenService
        Dim XmlDoc As New Xml.XmlDocument

        WoNo = ""
        arrSelected = ""
        ' Items are visited in list order, so the select list follows the order of the checked
        ' boxes.
        If Me.ChkLstCol.CheckedIndices.Count > 0 Then
            For I As Integer = 0 To Me.ChkLstCol.Items.Count - 1
                If Me.ChkLstCol.GetItemChecked(I) Then
                    Select Case Trim(Me.ChkLstCol.Items.Item(I).ToString)
                        Case "Company", "Ipono", "Style", "ShipMode", "Unit", "Merchant", "Fabric"
                            arrSelected = arrSelected & Trim(Me.ChkLstCol.Items.Item(I).ToString) & ","
                            WoNo = WoNo & Trim(Me.ChkLstCol.Items.Item(I).ToString) & ","
                        ' Buyer selects the short code plus O.BuyerId but groups only on BShCode.
                        ' The BuyerId entry is moved to the end and added to the grouping further
                        ' down.
                        Case "Buyer"
                            arrSelected = arrSelected & "BShCode,O.BuyerId,"
                            WoNo = WoNo & "BShCode,"
                        Case "ShipDt"
                            ' Sum(O.Qty) as Qty is added once, by whichever of ShipDt, FacDelDt or
                            ' a quantity column is met first. InStr returning 0 means it is not
                            ' yet present.
                            If InStr(arrSelected, "Sum(O.Qty)", CompareMethod.Text) = 0 Then
                                arrSelected = arrSelected & " Sum(O.Qty) as Qty,"
                            End If
                            ' Style 103 renders dd/mm/yyyy. The select shows that text while the
                            ' group list holds the raw O.ShipDt.
                            arrSelected = arrSelected & " Convert(Varchar(10),O.ShipDt,103) as ShipDate,"
                            WoNo = WoNo & "O.ShipDt,"
                        Case "FacDelDt"
                            If InStr(arrSelected, "Sum(O.Qty)", CompareMethod.Text) = 0 Then
                                arrSelected = arrSelected & " Sum(O.Qty) as Qty,"
                            End If
                            arrSelected = arrSelected & " Convert(Varchar(10),O.FacDelDt,103) as FacDelDt,"
                            WoNo = WoNo & "O.FacDelDt,"
                        Case "CancelQty", "HoldQty", "ShipQty"
                            If InStr(arrSelected, "Sum(O.Qty)", CompareMethod.Text) = 0 Then
                                arrSelected = arrSelected & " Sum(O.Qty) as Qty,"
                            End If
                            ' Produces, for example, Sum(CancelQty) as CancelQty, appended to what
                            ' was built so far. Quantity columns are never added to the group
                            ' list.
                            Dim strArr() As String = {arrSelected, "Sum(", Me.ChkLstCol.Items.Item(I).ToString, ") as ", Me.ChkLstCol.Items.Item(I).ToString, ","}
                            arrSelected = String.Concat(strArr)
                    End Select
                End If
            Next
        End If

        ' When Buyer was chosen or suppression is checked, O.Buyerid is moved to the end of the
        ' select list and added to the grouping, so the sort prefix added below names a grouped
        ' column. Example: Company, Buyer and ShipDt give select Company,BShCode, Sum(O.Qty) as
        ' Qty, Convert(...) as ShipDate,O.Buyerid and group Company,BShCode,O.ShipDt,O.Buyerid.
        If InStr(arrSelected, "O.BuyerId") > 0 Or chkSuppress.Checked Then
            arrSelected = arrSelected.Replace("O.BuyerId,", "")
            arrSelected = arrSelected & "O.Buyerid"
            WoNo = WoNo & "O.Buyerid,"
        End If

        ' With no columns and no suppression the list is empty; the user is told and Nothing is
        ' returned. Because O.Buyerid is appended without a trailing comma, one is added here
        ' before the balance expression.
        If arrSelected.Length = 0 Then
            MsgBox("Select atleast one column to print.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        ElseIf Microsoft.VisualBasic.Right(arrSelected, 1) <> "," Then
            arrSelected = arrSelected & ","
        End If

        ' String.Replace is case-sensitive and rewrites every occurrence, qualifying these names
        ' with O in the select list.
        arrSelected = arrSelected.Replace("Ipono", "O.Ipono")
        arrSelected = arrSelected.Replace("Style", "O.Style")
        ' Balance per group is ordered minus cancelled and shipped, e.g. 1000 - (100 + 300) = 600.
        arrSelected = arrSelected & "(Sum(O.Qty)-(Sum(O.CancelQty)+Sum(O.ShipQty))) as BalQty"

        Serv = New WovenServ.WovenService
        Card = New WovenServ.SqlParameter()
        Card.ParameterName = "@Field"
        Card.DbType = WovenServ.DbType.String
        Card.Value = arrSelected

        ' The group list always ends in a comma, so its last character is cut before it is
        ' appended to the condition. With only quantity columns checked, the list is empty and no
        ' Group by is added.
        If Len(WoNo) > 0 Then
            Cond = Cond + " Group by " + WoNo.Substring(0, WoNo.Length - 1) + " "
        End If

        Fcard = New WovenServ.SqlParameter()
        Fcard.ParameterName = "@Cond"
        Fcard.DbType = WovenServ.DbType.String
        Fcard.Value = Cond

        OrdBy = New WovenServ.SqlParameter()
        OrdBy.ParameterName = "@OrderBy"
        OrdBy.DbType = WovenServ.DbType.String

        ' Trims one leading and one trailing comma from the caller's order list, e.g. ,Style,
        ' becomes Style.
        If OrderBy.EndsWith(",") Then
            OrderBy = OrderBy.Substring(0, OrderBy.Length - 1)
        End If
        If OrderBy.StartsWith(",") Then
            OrderBy = OrderBy.Substring(1, OrderBy.Length - 1)
        End If

        ' Suppression makes the buyer id the first sort key.
        If chkSuppress.Checked Then
            OrderBy = "  O.Buyerid," + OrderBy
        End If

        OrdBy.Value = OrderBy
        sqlParam.SetValue(Card, 0)
        sqlParam.SetValue(Fcard, 1)
        sqlParam.SetValue(OrdBy, 2)

        ' The procedure name and the three values go to BookedOrderPrint as plain strings. The
        ' returned node's OuterXml is parsed and converted.
        Result = Serv.BookedOrderPrint("SH_BookedOrderStyleOnly", CStr(Card.Value), CStr(Fcard.Value), CStr(OrdBy.Value)).OuterXml
        XmlDoc.LoadXml(Result)
        Ds = cnvtToDs(XmlDoc)
        ' When the reply holds any table, the first is named QTY.
        If Ds.Tables.Count > 0 Then
            Ds.Tables(0).TableName = "QTY"
        End If
        Return Ds
    End Function


    ''' <summary>
    ''' Per-order style query. It starts from GetSelect's list and rewrites names into qualified and
    ''' formatted columns. It then adds quantity, balance, value and date columns whose shape
    ''' depends on the form's Tag (BOR or BORC). Returns Nothing after a message when no column is
    ''' chosen.
    ''' </summary>
    Private Function GetBookedDSStyle(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim Ds As New DataSet
        Dim Card As WovenServ.SqlParameter
        Dim Fcard As WovenServ.SqlParameter
        Dim OrdBy As WovenServ.SqlParameter
        Dim sqlParam(2) As WovenServ.SqlParameter
        Dim arrSelected As String
        Dim WoNo As String
        Dim Result As String
        Dim Serv As WovenServ.WovenService
        Dim XmlDoc As New Xml.XmlDocument

        WoNo = ""
        arrSelected = ""
        ' The result is handled as a comma-joined list: later replacements find entries by their
        ' leading comma.
        arrSelected = GetSelect()
        If arrSelected.Length = 0 Then
            MsgBox("Select atleast one column to print.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        ElseIf Microsoft.VisualBasic.Right(arrSelected, 1) <> "," Then
            arrSelected = arrSelected & ","
        End If

        ' For BOR, ShipDt is appended as a marker. The BOR branch later strips it and appends a
        ' formatted ShipDate.
        If Me.Tag = "BOR" Then
            arrSelected = arrSelected & "ShipDt"
        End If

        ' Patterns with a leading comma only match entries after the first. WoNo and Factory are
        ' removed from the select list.
        arrSelected = arrSelected.Replace(",Buyer", ",BShCode")
        arrSelected = arrSelected.Replace(",WoNo", "")
        arrSelected = arrSelected.Replace(",Factory", "")

        arrSelected = arrSelected.Replace("Ipono", "O.Ipono")
        arrSelected = arrSelected.Replace("OrderNo", "O.OrderNo")
        arrSelected = arrSelected.Replace("ShipQty", "O.ShipQty")
        arrSelected = arrSelected.Replace("Style", "O.Style")
        ' OrderDt is shown as dd/mm/yyyy text (style 103) under its own name.
        arrSelected = arrSelected.Replace("OrderDt", "Convert(Varchar(10),OrderDt,103) as OrderDt")

        Select Case Me.Tag
            Case "BOR"

                ' When ShipQty was chosen, it expands into order, shipped and balance quantities,
                ' and Rate adds the rate and the value of order less cancelled. Example:
                ' Style,ShipQty,Rate becomes O.Style,O.Qty,O.ShipQty,(...) as BalQty,O.Rate,(...)
                ' as TotalValue,ShipDt. With Qty 1000, CancelQty 100 and Rate 2, the value is
                ' 1800.
                If InStr(arrSelected, "Rate", CompareMethod.Text) > 0 Then
                    arrSelected = arrSelected.Replace(",Rate", "")
                    arrSelected = arrSelected.Replace("O.ShipQty", "O.Qty,O.ShipQty,(O.Qty-(O.CancelQty+O.ShipQty)) as BalQty,O.Rate,((O.Qty-O.CancelQty)*O.Rate) as TotalValue")
                Else
                    arrSelected = arrSelected.Replace("O.ShipQty", "O.Qty,O.ShipQty,(O.Qty-(O.CancelQty+O.ShipQty))as BalQty")
                End If

                ' Without ShipQty, O.Qty is still required. It goes just before O.Curr if currency
                ' was chosen, otherwise at the end.
                If InStr(arrSelected, "ShipQty", CompareMethod.Text) = 0 Then
                    If InStr(arrSelected, "Curr", CompareMethod.Text) > 0 Then
                        arrSelected = arrSelected.Replace(",Curr", ",O.Qty,O.Curr")
                    Else
                        arrSelected = arrSelected & ",O.Qty"
                    End If

                End If

                ' Cancel and hold columns are moved to sit right after the first O.Qty. IndexOf
                ' searches from position 1, and adding 5 (the length of O.Qty) points just past
                ' it. Example: O.Style,O.Qty,CancelQty becomes O.Style,O.Qty,O.CancelQty.
                If InStr(arrSelected, ",CancelQty", CompareMethod.Text) > 0 Then
                    If InStr(arrSelected, ",HoldQty", CompareMethod.Text) > 0 Then
                        arrSelected = arrSelected.Replace(",CancelQty,HoldQty", "")
                        arrSelected = arrSelected.Insert(arrSelected.IndexOf("O.Qty", 1) + 5, ",O.CancelQty,O.HoldQty")
                    Else
                        arrSelected = arrSelected.Replace(",CancelQty", "")
                        arrSelected = arrSelected.Insert(arrSelected.IndexOf("O.Qty", 1) + 5, ",O.CancelQty")
                    End If
                ElseIf InStr(arrSelected, ",HoldQty", CompareMethod.Text) > 0 Then
                    arrSelected = arrSelected.Replace(",HoldQty", "")
                    arrSelected = arrSelected.Insert(arrSelected.IndexOf("O.Qty", 1) + 5, ",O.HoldQty")
                End If

                ' Both paths drop the ShipDt marker and append the formatted ShipDate. With
                ' FacDelDt chosen, that name is also removed, so the BOR style list carries no
                ' factory delivery column.
                If InStr(arrSelected, "FacDelDt", CompareMethod.Text) > 0 Then
                    arrSelected = arrSelected.Replace(",FacDelDt", "")
                    arrSelected = arrSelected.Replace(",ShipDt", "")
                    arrSelected = arrSelected & ",convert(varchar(10),O.ShipDt,103) as ShipDate"
                Else
                    arrSelected = arrSelected.Replace(",ShipDt", "")
                    arrSelected = arrSelected & ",convert(varchar(10),O.ShipDt,103) as ShipDate"
                End If
                ' Buyer and order ids close every BOR list.
                arrSelected = arrSelected & ",O.BuyerId,O.OrderId"
            ' BORC always yields O.Qty followed by O.Curr, then optional cancel and hold columns,
            ' a delivery date from DelDt and the ids.
            Case "BORC"
                If InStr(arrSelected, "Rate", CompareMethod.Text) > 0 Then
                    arrSelected = arrSelected.Replace(",Rate", "")
                    arrSelected = arrSelected.Replace("O.ShipQty", "O.Qty,O.ShipQty,(O.Qty-(O.CancelQty+O.ShipQty)) as BalQty,O.Rate,((O.Qty-O.CancelQty)*O.Rate) as TotalValue")
                Else
                    arrSelected = arrSelected.Replace("O.ShipQty", "O.Qty,O.ShipQty,(O.Qty-(O.CancelQty+O.ShipQty))as BalQty")
                End If

                ' Both branches add O.Qty only when it is absent. It is appended without a
                ' separator, relying on the trailing comma kept by the earlier check.
                If InStr(arrSelected, "O.ShipQty", CompareMethod.Text) = 0 Then
                    If InStr(arrSelected, "O.Qty", CompareMethod.Text) = 0 Then
                        arrSelected = arrSelected & "O.Qty"
                    End If
                ElseIf InStr(arrSelected, "O.Qty", CompareMethod.Text) = 0 Then
                    arrSelected = arrSelected & "O.Qty"
                End If

                ' O.Curr is always placed right after O.Qty. When the user chose Curr, that entry
                ' is removed first so the column is not listed twice.
                If InStr(arrSelected, "Curr", CompareMethod.Text) = 0 Then
                    arrSelected = arrSelected.Replace(",O.Qty", ",O.Qty,O.Curr")
                Else
                    arrSelected = arrSelected.Replace(",Curr", "")
                    arrSelected = arrSelected.Replace(",O.Qty", ",O.Qty,O.Curr")
                End If

                If InStr(arrSelected, ",CancelQty", CompareMethod.Text) > 0 Then
                    If InStr(arrSelected, ",HoldQty", CompareMethod.Text) > 0 Then
                        arrSelected = arrSelected.Replace(",CancelQty,HoldQty", "")
                        arrSelected = arrSelected.Insert(arrSelected.IndexOf("O.Qty", 1) + 5, ",O.CancelQty,O.HoldQty")
                    Else
                        arrSelected = arrSelected.Replace(",CancelQty", "")
                        arrSelected = arrSelected.Insert(arrSelected.IndexOf("O.Qty", 1) + 5, ",O.CancelQty")
                    End If
                ElseIf InStr(arrSelected, ",HoldQty", CompareMethod.Text) > 0 Then
                    arrSelected = arrSelected.Replace(",HoldQty", "")
                    arrSelected = arrSelected.Insert(arrSelected.IndexOf("O.Qty", 1) + 5, ",O.HoldQty")
                End If

                ' Separators are checked before each append because earlier steps may or may not
                ' leave a trailing comma.
                If Microsoft.VisualBasic.Right(arrSelected, 1) <> "," Then
                    arrSelected = arrSelected & ","
                End If

                ' BORC shows DelDt as FACDELDT in dd/mm/yyyy form.
                arrSelected = arrSelected & "Convert(varchar(10),DelDt,103) as FACDELDT"
                If Microsoft.VisualBasic.Right(arrSelected, 1) <> "," Then
                    arrSelected = arrSelected & ","
                End If

                arrSelected = arrSelected & "O.BuyerId,O.OrderId"


        End Select

        Serv = New WovenServ.WovenService
        Card = New WovenServ.SqlParameter()
        Card.ParameterName = "@Field"
        Card.DbType = WovenServ.DbType.String
        Card.Value = arrSelected

        Fcard = New WovenServ.SqlParameter()
        Fcard.ParameterName = "@Cond"
        Fcard.DbType = WovenServ.DbType.String
        Fcard.Value = Cond

        OrdBy = New WovenServ.SqlParameter()
        OrdBy.ParameterName = "@OrderBy"
        OrdBy.DbType = WovenServ.DbType.String

        ' Only a leading comma is trimmed here.
        If OrderBy.StartsWith(",") Then
            OrderBy = OrderBy.Substring(1, OrderBy.Length - 1)
        End If

        ' Suppression puts BuyerId first in the order list for both tags.
        If (Me.Tag = "BOR" Or Me.Tag = "BORC") And chkSuppress.Checked Then
            OrderBy = "BuyerId," + OrderBy
        End If

        OrdBy.Value = OrderBy
        sqlParam.SetValue(Card, 0)
        sqlParam.SetValue(Fcard, 1)
        sqlParam.SetValue(OrdBy, 2)
        ' BOR passes the strings straight to BookedOrderPrint. BORC sends the parameter array, in
        ' @Field, @Cond, @OrderBy order, to FillDatasetFromProcedure.
        If Me.Tag = "BOR" Then
            Result = Serv.BookedOrderPrint("SH_BookedOrderStyle", arrSelected, Cond, OrderBy).OuterXml
        Else
            Result = Serv.FillDatasetFromProcedure("SH_BookedCnryOrderStyle", sqlParam).OuterXml
        End If
        XmlDoc.LoadXml(Result)
        Ds = cnvtToDs(XmlDoc)
        If Ds.Tables.Count > 0 Then
            Ds.Tables(0).TableName = "QTY"
        End If
        ' Extra tables are named by shape. A second table whose first column is exactly wono
        ' (case-sensitive) becomes WOQTY, and a third, if present, becomes FABRIC. Otherwise the
        ' second table is FABRIC.
        If Ds.Tables.Count > 1 Then
            If Ds.Tables(1).Columns(0).ColumnName = "wono" Then
                Ds.Tables(1).TableName = "WOQTY"

                If Ds.Tables.Count = 3 Then
                    Ds.Tables(2).TableName = "FABRIC"
                End If
            Else
                Ds.Tables(1).TableName = "FABRIC"
            End If
        End If
        Return Ds
    End Function

    ''' <summary>
    ''' Size-level query. Unlike the style query, it always appends ShipDt and adds color and size
    ''' columns from A. An empty selection shows a message and returns Nothing.
    ''' </summary>
    Private Function GetBookedDSSize(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim Ds As New DataSet
        Dim Card As WovenServ.SqlParameter
        Dim Fcard As WovenServ.SqlParameter
        Dim OrdBy As WovenServ.SqlParameter
        Dim sqlParam(2) As WovenServ.SqlParameter
        Dim arrSelected As String
        Dim WoNo As String
        Dim Result As String
        Dim Serv As WovenServ.WovenService
        Dim XmlDoc As New Xml.XmlDocument

        WoNo = ""
        arrSelected = ""
        arrSelected = GetSelect()
        If arrSelected.Length = 0 Then
            MsgBox("Select atleast one column to print.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        Else
            arrSelected = arrSelected & ",ShipDt"
        End If
        ' Buyer becomes BShCode, and Fabric, Counts, WoNo, Factory and ShipQty are removed. Each
        ' pattern starts with a comma, so only entries after the first are matched.
        arrSelected = arrSelected.Replace(",Buyer", ",BShCode")
        arrSelected = arrSelected.Replace(",Fabric", "")
        arrSelected = arrSelected.Replace(",Counts", "")
        arrSelected = arrSelected.Replace(",WoNo", "")
        arrSelected = arrSelected.Replace(",Factory", "")
        arrSelected = arrSelected.Replace(",ShipQty", "")
        ' Remaining names are qualified with O, and OrderDt becomes dd/mm/yyyy text.
        arrSelected = arrSelected.Replace("Ipono", "O.Ipono")
        arrSelected = arrSelected.Replace("Style", "O.Style")
        arrSelected = arrSelected.Replace("OrderNo", "O.OrderNo")
        arrSelected = arrSelected.Replace("ShipQty", "O.ShipQty")
        arrSelected = arrSelected.Replace("CancelQty", "O.CancelQty")
        arrSelected = arrSelected.Replace("HoldQty", "O.HoldQty")
        arrSelected = arrSelected.Replace("OrderDt", "Convert(Varchar(10),OrderDt,103) as OrderDt")
        ' BOR formats ShipDt and FacDelDt from the O columns. Other tags take the date from DelDt
        ' but keep the ShipDate name.
        If Me.Tag = "BOR" Then
            arrSelected = arrSelected.Replace("ShipDt", "convert(varchar(10),O.ShipDt,103) as ShipDate")
            arrSelected = arrSelected.Replace("FacDelDt", "convert(varchar(10),O.FacDelDt,103) as FacDelDt")
        Else
            arrSelected = arrSelected.Replace("ShipDt", "convert(varchar(10),DelDt,103) as ShipDate")
        End If
        ' Color, size and quantity columns for each size row, plus the ids, always close the list.
        arrSelected = arrSelected & ",A.Color,A.OrderAQty,O.Qty,O.Sizes,O.BuyerId,A.Asize,O.OrderId"

        Serv = New WovenServ.WovenService
        Card = New WovenServ.SqlParameter()
        Card.ParameterName = "@Field"
        Card.DbType = WovenServ.DbType.String
        Card.Value = arrSelected

        Fcard = New WovenServ.SqlParameter()
        Fcard.ParameterName = "@Cond"
        Fcard.DbType = WovenServ.DbType.String
        Fcard.Value = Cond

        OrdBy = New WovenServ.SqlParameter()
        OrdBy.ParameterName = "@OrderBy"
        OrdBy.DbType = WovenServ.DbType.String
        OrdBy.Value = OrderBy
        sqlParam.SetValue(Card, 0)
        sqlParam.SetValue(Fcard, 1)
        sqlParam.SetValue(OrdBy, 2)

        ' Same dispatch as the style query: BOR uses string arguments, other tags use the
        ' parameter array.
        If Me.Tag = "BOR" Then
            Result = Serv.BookedOrderPrint("SH_bookedordersize", CStr(Card.Value), CStr(Fcard.Value), CStr(OrdBy.Value)).OuterXml
        Else
            Result = Serv.FillDatasetFromProcedure("SH_bookedorderCnrysize", sqlParam).OuterXml
        End If
        XmlDoc.LoadXml(Result)
        Ds = cnvtToDs(XmlDoc)

        ' A first table without a SizCount column counts as no size data. All tables are dropped
        ' and an empty DataSet, not Nothing, is returned.
        If Ds.Tables.Count > 0 Then
            If Not Ds.Tables(0).Columns.Contains("SizCount") Then
                Ds.Tables.Clear()
                Ds.AcceptChanges()
                Return Ds
            End If
            Ds.Tables(0).TableName = "QTY"
        End If

        ' Extra tables are named by the same wono rule as in the style query.
        If Ds.Tables.Count > 1 Then
            If Ds.Tables(1).Columns(0).ColumnName = "wono" Then
                Ds.Tables(1).TableName = "WOQTY"

                If Ds.Tables.Count = 3 Then
                    Ds.Tables(2).TableName = "FABRIC"
                End If
            Else
                Ds.Tables(1).TableName = "FABRIC"
            End If
        End If

        Return Ds
    End Function

    Private Function GetProjectedProfitDS(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim Serv As New WovenServ.WovenService
        Dim Card As WovenServ.SqlParameter
        Dim Fcard As WovenServ.SqlParameter
        Dim sqlParam(0) As WovenServ.SqlParameter
        Dim Result As String
        Dim XmlDoc As New System.Xml.XmlDataDocument
        Dim DS As New DataSet

        Card = New WovenServ.SqlParameter()
        Fcard = New WovenServ.SqlParameter()

        Card.ParameterName = "@StrCond"
        Card.DbType = WovenServ.DbType.String
        If Cond Is Nothing Then
            Card.Value = ""
        Else
            Card.Value = Cond
        End If

        Try
            sqlParam.SetValue(Card, 0)
            DS = Serv.ReturnDatasetFromProcedure("ProjectedProfitReport", sqlParam)
            Return DS
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Projected Profit Report")
        End Try

    End Function


    ''' <summary>
    ''' Color-level query. It starts from GetSelect, qualifies shipped, cancelled, held and color
    ''' columns with A and the rest with O, then appends order and balance quantities and the ids.
    ''' </summary>
    Private Function GetBookedDS(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim Ds As New DataSet
        Dim Card As WovenServ.SqlParameter
        Dim Fcard As WovenServ.SqlParameter
        Dim OrdBy As WovenServ.SqlParameter
        Dim sqlParam(2) As WovenServ.SqlParameter
        Dim arrSelected As String
        Dim WoNo As String
        Dim Result As String
        Dim Serv As WovenServ.WovenService
        Dim XmlDoc As New Xml.XmlDocument

        WoNo = ""
        arrSelected = ""
        arrSelected = GetSelect()
        If arrSelected.Length = 0 Then
            MsgBox("Select atleast one column to print.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        Else
            ' O.ShipDt is appended already qualified, so the date replacement below rewrites the
            ' whole token.
            arrSelected = arrSelected & ",O.ShipDt"
        End If
        arrSelected = arrSelected.Replace(",Buyer", ",BShCode")
        arrSelected = arrSelected.Replace(",WoNo", "")
        arrSelected = arrSelected.Replace(",Factory", "")
        arrSelected = arrSelected.Replace("Ipono", "O.Ipono")
        arrSelected = arrSelected.Replace("Style", "O.Style")
        arrSelected = arrSelected.Replace("OrderNo", "O.OrderNo")
        arrSelected = arrSelected.Replace("ShipQty", "A.ShipQty")
        arrSelected = arrSelected.Replace("OrderDt", "Convert(Varchar(10),OrderDt,103) as OrderDt")
        ' BOR shows ShipDate and FacDelDt from O. Other tags show DelDt as FACDELDT.
        If Me.Tag = "BOR" Then
            arrSelected = arrSelected.Replace("O.ShipDt", "convert(varchar(10),O.ShipDt,103) as ShipDate")
            arrSelected = arrSelected.Replace("FacDelDt", "convert(varchar(10),O.FacDelDt,103) as FacDelDt")
        Else
            arrSelected = arrSelected.Replace("O.ShipDt", "convert(varchar(10),DelDt,103) as FACDELDT")
            If InStr(arrSelected, "O.Ipono", CompareMethod.Text) = 0 Then
                arrSelected = arrSelected.Replace("Ipono", "O.Ipono")
            End If
        End If

        ' Cancel and hold figures come from A here, while the size query reads them from O.
        arrSelected = arrSelected.Replace("O.Color", "A.Color")
        arrSelected = arrSelected.Replace("CancelQty", "A.CancelQty")
        arrSelected = arrSelected.Replace("HoldQty", "A.HoldQty")
        ' Qty is A's order quantity, and BalQty is what remains after cancels and shipments: 500 -
        ' (50 + 200) = 250.
        arrSelected = arrSelected & ",A.OrderQty as Qty,(A.OrderQty-(A.CancelQty+A.ShipQty)) as BalQty,O.BuyerId,O.OrderId"


        Serv = New WovenServ.WovenService
        Card = New WovenServ.SqlParameter()
        Card.ParameterName = "@Field"
        Card.DbType = WovenServ.DbType.String
        Card.Value = arrSelected

        Fcard = New WovenServ.SqlParameter()
        Fcard.ParameterName = "@Cond"
        Fcard.DbType = WovenServ.DbType.String
        Fcard.Value = Cond

        OrdBy = New WovenServ.SqlParameter()
        OrdBy.ParameterName = "@OrderBy"
        OrdBy.DbType = WovenServ.DbType.String
        OrdBy.Value = OrderBy
        sqlParam.SetValue(Card, 0)
        sqlParam.SetValue(Fcard, 1)
        sqlParam.SetValue(OrdBy, 2)
        ' BOR uses BookedOrderPrint with strings; other tags send the parameter array to
        ' FillDatasetFromProcedure.
        If Me.Tag = "BOR" Then
            Result = Serv.BookedOrderPrint("SH_BookedOrder", CStr(Card.Value), CStr(Fcard.Value), CStr(OrdBy.Value)).OuterXml
        Else
            Result = Serv.FillDatasetFromProcedure("SH_BookedOrderCnryColor", sqlParam).OuterXml
        End If
        XmlDoc.LoadXml(Result)
        Ds = cnvtToDs(XmlDoc)
        ' A first table holding a WONO or WeavenType column is rejected. The tables are cleared
        ' and the function exits, so the caller receives Nothing rather than the DataSet.
        If Ds.Tables.Count > 0 Then
            If Ds.Tables(0).Columns.Contains("WONO") Then
                Ds.Tables.Clear()
                Exit Function
            ElseIf Ds.Tables(0).Columns.Contains("WeavenType") Then
                Ds.Tables.Clear()
                Exit Function
            End If
            Ds.Tables(0).TableName = "QTY"
        End If

        ' Remaining tables are named as in the style query: WOQTY when the second table's first
        ' column is wono, FABRIC otherwise or for a third table.
        If Ds.Tables.Count > 1 Then
            If Ds.Tables(1).Columns(0).ColumnName = "wono" Then
                Ds.Tables(1).TableName = "WOQTY"

                If Ds.Tables.Count = 3 Then
                    Ds.Tables(2).TableName = "FABRIC"
                End If
            Else
                Ds.Tables(1).TableName = "FABRIC"
            End If
        End If
        Return Ds
    End Function

End Class
