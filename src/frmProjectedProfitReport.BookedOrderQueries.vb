Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds a grouped, style-level quantity dataset from the columns ticked in ChkLstCol and
    ''' returns it with its first table named QTY. Each ticked column feeds two lists: Field, the
    ''' select list, and GField, the group-by list. Quantity columns go only into Field, as Sum(...)
    ''' aggregates. The group-by list is folded into Cond, so Cond must end where a Group by clause
    ''' may follow. When nothing usable is ticked, it shows a message and returns Nothing.
    ''' </summary>
    Private Function GetBookedDSStyleOnly(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim Field, SQry, GField As String
        Dim oDs As New DataSet
        Dim oParam() As WovenServ.SqlParameter
        Dim P1 As New WovenServ.SqlParameter, P2 As New WovenServ.SqlParameter
        Dim P3 As New WovenServ.SqlParameter
        Dim oXmlDoc As New Xml.XmlDocument
        P1.ParameterName = "@Field"
        P1.DbType = WovenServ.DbType.String
        P2.ParameterName = "@Cond"
        P2.DbType = WovenServ.DbType.String
        P3.ParameterName = "@OrderBy"
        P3.DbType = WovenServ.DbType.String
        Field = ""
        ' Ticked items not named in the cases below add nothing to either list.
        If ChkLstCol.CheckedIndices.Count > 0 Then
            For i As Integer = 0 To ChkLstCol.Items.Count - 1
                If ChkLstCol.GetItemChecked(i) = True Then
                    Select Case Trim(ChkLstCol.Items(i).ToString)
                        Case "Company", "Ipono", "Style", "ShipMode", "Unit", "Merchant", "Fabric"
                            Field = Field & Trim(ChkLstCol.Items(i).ToString) & ","
                            GField = GField & Trim(ChkLstCol.Items(i).ToString) & ","
                        Case "Buyer"
                            ' Buyer selects both the short code and O.BuyerId but groups only by
                            ' BShCode; the block after the loop moves O.BuyerId and adds it to the
                            ' grouping.
                            Field = Field & "BShCode,O.BuyerId" & ","
                            GField = GField & "BShCode" & ","
                        Case "ShipDt"
                            ' Sum(O.Qty) is added once, by whichever date or quantity column comes
                            ' first; the InStr check keeps a second copy out when several of these
                            ' are ticked.
                            If InStr(Field, "Sum(O.Qty)", CompareMethod.Text) = 0 Then Field = Field & " Sum(O.Qty) as Qty,"
                            ' Convert style 103 gives dd/mm/yyyy text, while the group-by uses the
                            ' raw O.ShipDt, so rows are grouped by the date itself.
                            Field = Field & " Convert(Varchar(10),O.ShipDt,103) as ShipDate,"
                            GField = GField & "O.ShipDt" & ","
                        Case "FacDelDt"
                            If InStr(Field, "Sum(O.Qty)", CompareMethod.Text) = 0 Then Field = Field & " Sum(O.Qty) as Qty,"
                            Field = Field & " Convert(Varchar(10),O.FacDelDt,103) as FacDelDt,"
                            GField = GField & "O.FacDelDt" & ","

                        ' These are summed under their own names and not grouped, e.g. HoldQty
                        ' becomes "Sum(HoldQty) as HoldQty,".
                        Case "CancelQty", "HoldQty", "ShipQty"
                            If InStr(Field, "Sum(O.Qty)", CompareMethod.Text) = 0 Then Field = Field & " Sum(O.Qty) as Qty,"
                            Field = Field & "Sum(" & ChkLstCol.Items(i).ToString & ") as " & ChkLstCol.Items(i).ToString & ","

                    End Select
                End If
            Next
        End If

        ' When Buyer was ticked or suppression is on, O.BuyerId is taken out of its place, put
        ' last in the select list and added to the group-by list, so the aggregate query still
        ' groups every plain column.
        If InStr(Field, "O.BuyerId") > 0 Or chkSuppress.Checked = True Then
            Field = Field.Replace("O.BuyerId,", "")
            Field = Field & "O.Buyerid"
            GField = GField & "O.Buyerid,"
        End If

        ' Field is empty here only when no listed column was ticked and suppression is off; Exit
        ' Function then yields Nothing.
        If Field.Length = 0 Then
            MsgBox("Select atleast one column to print.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        If Strings.Right(Field, 1) <> "," Then Field = Field & ","

        ' Replace acts on the whole string, so every occurrence of Ipono and Style gets the O
        ' alias.
        Field = Field.Replace("Ipono", "O.Ipono")
        Field = Field.Replace("Style", "O.Style")
        ' BalQty is ordered minus cancelled minus shipped, e.g. sums of 1000, 100 and 400 give
        ' 500; it is always the last selected column.
        Field = Field & "(Sum(O.Qty)-(Sum(O.CancelQty)+Sum(O.ShipQty))) as BalQty"

        Dim oGlobal As New WovenServ.WovenService
        oParam = New WovenServ.SqlParameter() {P1, P2, P3}

        P1.Value = Field
        ' A filled GField always ends in a comma, so dropping its last character leaves a clean
        ' list. Ticking Company, Style and ShipDt appends " Group by Company,Style,O.ShipDt " to
        ' Cond.
        If Len(GField) > 0 Then
            Cond = Cond & " Group by " & GField.Substring(0, GField.Length - 1) & " "
        End If

        P2.Value = Cond
        ' Stray leading and trailing commas are trimmed so OrderBy can follow ORDER BY; with
        ' suppression, O.Buyerid is put first so rows come out buyer by buyer.
        If OrderBy.EndsWith(",") Then OrderBy = OrderBy.Substring(0, OrderBy.Length - 1)

        If OrderBy.StartsWith(",") Then OrderBy = OrderBy.Substring(1, OrderBy.Length - 1)
        If chkSuppress.Checked Then OrderBy = "  O.Buyerid," & OrderBy

        P3.Value = OrderBy

        ' The three values go to BookedOrderPrint as plain strings, and its XML reply is loaded
        ' and converted by cnvtToDs.
        SQry = oGlobal.BookedOrderPrint("SH_BookedOrderStyleOnly", CStr(P1.Value), CStr(P2.Value), CStr(P3.Value)).OuterXml

        oXmlDoc.LoadXml(SQry)
        oDs = cnvtToDs(oXmlDoc)
        If oDs.Tables.Count > 0 Then oDs.Tables(0).TableName = "QTY"
        Return oDs
    End Function

    ''' <summary>
    ''' Builds the style-level dataset for the Booked Order (Tag "BOR") and country-wise (Tag
    ''' "BORC") reports. It rewrites the comma-separated list from GetSelect into SQL select
    ''' expressions. Each Replace works on substrings, so the order of the replacements matters: the
    ''' O. prefixes are added first, and the BOR and BORC blocks then search for "O.ShipQty" and
    ''' "O.Qty". When GetSelect yields nothing it shows a message and returns Nothing. Otherwise it
    ''' returns the reply with its tables named QTY, WOQTY and FABRIC as found.
    ''' </summary>
    Private Function GetBookedDSStyle(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim oDs As New DataSet
        Dim Field, SQry As String
        Dim oParam() As WovenServ.SqlParameter
        Dim P1 As New WovenServ.SqlParameter, P2 As New WovenServ.SqlParameter
        Dim P3 As New WovenServ.SqlParameter
        Dim oXmlDoc As New Xml.XmlDocument
        P1.ParameterName = "@Field"
        P1.DbType = WovenServ.DbType.String
        P2.ParameterName = "@Cond"
        P2.DbType = WovenServ.DbType.String
        P3.ParameterName = "@OrderBy"
        P3.DbType = WovenServ.DbType.String

        Field = ""
        Field = GetSelect()

        If Field.Length = 0 Then
            MsgBox("Select atleast one column to print.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If
        ' A trailing comma is ensured so ShipDt can be appended for BOR; the BOR block later
        ' removes ",ShipDt" again and puts a formatted ShipDate at the end.
        If Strings.Right(Field, 1) <> "," Then Field = Field & ","
        If Me.Tag = "BOR" Then Field = Field & "ShipDt"
        ' These replacements need a leading comma, so they only touch items that are not first in
        ' the list; WoNo and Factory are dropped.
        Field = Field.Replace(",Buyer", ",BShCode")
        Field = Field.Replace(",WoNo", "")
        Field = Field.Replace(",Factory", "")
        Field = Field.Replace("Ipono", "O.Ipono")
        Field = Field.Replace("OrderNo", "O.OrderNo")
        Field = Field.Replace("ShipQty", "O.ShipQty")
        Field = Field.Replace("Style", "O.Style")
        Field = Field.Replace("OrderDt", "Convert(Varchar(10),OrderDt,103) as OrderDt")
        Select Case Me.Tag
            Case "BOR"
                ' A selected ShipQty expands into Qty, ShipQty and a computed BalQty, plus Rate
                ' and TotalValue when Rate was chosen. Qty 1000, CancelQty 100, ShipQty 400 and
                ' Rate 2.5 give BalQty 500 and TotalValue (1000-100)*2.5 = 2250.
                If InStr(Field, "Rate", CompareMethod.Text) > 0 Then
                    Field = Field.Replace(",Rate", "")
                    Field = Field.Replace("O.ShipQty", "O.Qty,O.ShipQty,(O.Qty-(O.CancelQty+O.ShipQty)) as BalQty,O.Rate,((O.Qty-O.CancelQty)*O.Rate) as TotalValue")
                Else
                    Field = Field.Replace("O.ShipQty", "O.Qty,O.ShipQty,(O.Qty-(O.CancelQty+O.ShipQty))as BalQty")
                End If
                ' In a single-line If the Else binds to the inner If, so nothing happens when
                ' ShipQty is present. Otherwise O.Qty goes before O.Curr when Curr is listed, or
                ' at the end.
                If InStr(Field, "ShipQty", CompareMethod.Text) = 0 Then If InStr(Field, "Curr", CompareMethod.Text) > 0 Then Field = Field.Replace(",Curr", ",O.Qty,O.Curr") Else Field = Field & ",O.Qty"
                ' CancelQty and HoldQty are cut from where GetSelect put them and reinserted right
                ' after the first O.Qty found from index 1. IndexOf plus the five characters of
                ' "O.Qty" is the position just past it, so "...,O.Qty,O.ShipQty" becomes
                ' "...,O.Qty,O.CancelQty,O.ShipQty".
                If InStr(Field, ",CancelQty", CompareMethod.Text) > 0 Then
                    If InStr(Field, ",HoldQty", CompareMethod.Text) > 0 Then
                        Field = Field.Replace(",CancelQty,HoldQty", "")
                        Field = Field.Insert((Field.IndexOf("O.Qty", 1) + 5), ",O.CancelQty,O.HoldQty")
                    Else
                        Field = Field.Replace(",CancelQty", "")
                        Field = Field.Insert((Field.IndexOf("O.Qty", 1) + 5), ",O.CancelQty")
                    End If
                ElseIf InStr(Field, ",HoldQty", CompareMethod.Text) > 0 Then
                    Field = Field.Replace(",HoldQty", "")
                    Field = Field.Insert((Field.IndexOf("O.Qty", 1) + 5), ",O.HoldQty")
                End If
                ' Both branches drop the bare ShipDt and append a dd/mm/yyyy ShipDate; the
                ' FacDelDt branch also drops FacDelDt, so the BOR style query never selects it.
                If InStr(Field, "FacDelDt", CompareMethod.Text) > 0 Then
                    Field = Field.Replace(",FacDelDt", "")
                    Field = Field.Replace(",ShipDt", "")
                    Field = Field & ",convert(varchar(10),O.ShipDt,103) as ShipDate"
                Else
                    Field = Field.Replace(",ShipDt", "")
                    Field = Field & ",convert(varchar(10),O.ShipDt,103) as ShipDate"
                End If
                Field = Field & ",O.BuyerId,O.OrderId"
            Case "BORC"
                If InStr(Field, "Rate", CompareMethod.Text) > 0 Then
                    Field = Field.Replace(",Rate", "")
                    Field = Field.Replace("O.ShipQty", "O.Qty,O.ShipQty,(O.Qty-(O.CancelQty+O.ShipQty)) as BalQty,O.Rate,((O.Qty-O.CancelQty)*O.Rate) as TotalValue")
                Else
                    Field = Field.Replace("O.ShipQty", "O.Qty,O.ShipQty,(O.Qty-(O.CancelQty+O.ShipQty))as BalQty")
                End If
                If InStr(Field, "O.ShipQty", CompareMethod.Text) = 0 Then If InStr(Field, "O.Qty", CompareMethod.Text) = 0 Then Field = Field & "O.Qty"
                If InStr(Field, "O.Qty", CompareMethod.Text) = 0 Then Field = Field & "O.Qty"
                ' Either branch leaves O.Curr directly after O.Qty. It is added when Curr was not
                ' selected; otherwise the user's ",Curr" is removed first. All statements after
                ' ":" belong to the Else.
                If InStr(Field, "Curr", CompareMethod.Text) = 0 Then Field = Field.Replace(",O.Qty", ",O.Qty,O.Curr") Else Field = Field.Replace(",Curr", "") : Field = Field.Replace(",O.Qty", ",O.Qty,O.Curr")
                If InStr(Field, ",CancelQty", CompareMethod.Text) > 0 Then
                    If InStr(Field, ",HoldQty", CompareMethod.Text) > 0 Then
                        Field = Field.Replace(",CancelQty,HoldQty", "")
                        Field = Field.Insert((Field.IndexOf("O.Qty", 1) + 5), ",O.CancelQty,O.HoldQty")
                    Else
                        Field = Field.Replace(",CancelQty", "")
                        Field = Field.Insert((Field.IndexOf("O.Qty", 1) + 5), ",O.CancelQty")
                    End If
                ElseIf InStr(Field, ",HoldQty", CompareMethod.Text) > 0 Then
                    Field = Field.Replace(",HoldQty", "")
                    Field = Field.Insert((Field.IndexOf("O.Qty", 1) + 5), ",O.HoldQty")
                End If
                If Strings.Right(Field, 1) <> "," Then Field = Field & ","
                ' For BORC the delivery date comes from DelDt under the name FACDELDT, followed by
                ' BuyerId and OrderId.
                Field = Field & "Convert(varchar(10),DelDt,103) as FACDELDT"
                If Strings.Right(Field, 1) <> "," Then Field = Field & ","
                Field = Field & "O.BuyerId,O.OrderId"
        End Select
        Dim oGlobal As New WovenServ.WovenService
        oParam = New WovenServ.SqlParameter() {P1, P2, P3}

        P1.Value = Field

        P2.Value = Cond
        If OrderBy.StartsWith(",") Then OrderBy = OrderBy.Substring(1, OrderBy.Length - 1)
        If (Me.Tag = "BOR" Or Me.Tag = "BORC") And chkSuppress.Checked Then OrderBy = "BuyerId," & OrderBy

        P3.Value = OrderBy

        ' BOR passes the strings straight to BookedOrderPrint. Any other tag calls the country
        ' procedure with the P1–P3 array, whose values were set just above.
        If Me.Tag = "BOR" Then
            SQry = oGlobal.BookedOrderPrint("SH_BookedOrderStyle", Field, Cond, OrderBy).OuterXml
        Else
            SQry = oGlobal.FillDatasetFromProcedure("SH_BookedCnryOrderStyle", oParam).OuterXml
        End If

        oXmlDoc.LoadXml(SQry)
        oDs = cnvtToDs(oXmlDoc)
        If oDs.Tables.Count > 0 Then oDs.Tables(0).TableName = "QTY"
        ' A second table is named WOQTY when its first column is wono, and a third is then FABRIC;
        ' otherwise the second table is FABRIC.
        If oDs.Tables.Count > 1 Then
            If oDs.Tables(1).Columns(0).ColumnName = "wono" Then
                oDs.Tables(1).TableName = "WOQTY"
                If oDs.Tables.Count = 3 Then oDs.Tables(2).TableName = "FABRIC"
            Else
                oDs.Tables(1).TableName = "FABRIC"
            End If
        End If
        Return oDs
    End Function

    ''' <summary>
    ''' Builds the size-level dataset. It strips the GetSelect list of Fabric, Counts, WoNo, Factory
    ''' and ShipQty, adds the O alias and appends colour and size columns from A. BOR calls
    ''' SH_bookedordersize through BookedOrderPrint; other tags call the country procedure with
    ''' P1–P3. A reply whose first table lacks SizCount comes back as an empty DataSet.
    ''' </summary>
    Private Function GetBookedDSSize(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim oDs As New DataSet
        Dim Field, SQry As String
        Dim oParam() As WovenServ.SqlParameter
        Dim P1 As New WovenServ.SqlParameter, P2 As New WovenServ.SqlParameter
        Dim P3 As New WovenServ.SqlParameter
        Dim oXmlDoc As New Xml.XmlDocument
        P1.ParameterName = "@Field"
        P1.DbType = WovenServ.DbType.String
        P2.ParameterName = "@Cond"
        P2.DbType = WovenServ.DbType.String
        P3.ParameterName = "@OrderBy"
        P3.DbType = WovenServ.DbType.String

        Field = ""
        Field = GetSelect()

        If Field.Length = 0 Then
            MsgBox("Select atleast one column to print.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If

        ' ShipDt is appended with its own leading comma and turned into a formatted ShipDate
        ' below.
        Field = Field & ",ShipDt"
        Field = Field.Replace(",Buyer", ",BShCode")
        Field = Field.Replace(",Fabric", "")
        Field = Field.Replace(",Counts", "")
        Field = Field.Replace(",WoNo", "")
        Field = Field.Replace(",Factory", "")
        Field = Field.Replace(",ShipQty", "")
        Field = Field.Replace("Ipono", "O.Ipono")
        Field = Field.Replace("Style", "O.Style")
        Field = Field.Replace("OrderNo", "O.OrderNo")
        Field = Field.Replace("ShipQty", "O.ShipQty")
        Field = Field.Replace("CancelQty", "O.CancelQty")
        Field = Field.Replace("HoldQty", "O.HoldQty")
        Field = Field.Replace("OrderDt", "Convert(Varchar(10),OrderDt,103) as OrderDt")
        ' BOR formats O.ShipDt and O.FacDelDt as dd/mm/yyyy; other tags read DelDt but still label
        ' it ShipDate.
        If Me.Tag = "BOR" Then
            Field = Field.Replace("ShipDt", "convert(varchar(10),O.ShipDt,103) as ShipDate")
            Field = Field.Replace("FacDelDt", "convert(varchar(10),O.FacDelDt,103) as FacDelDt")
        Else
            Field = Field.Replace("ShipDt", "convert(varchar(10),DelDt,103) as ShipDate")
        End If
        Field = Field & ",A.Color,A.OrderAQty,O.Qty,O.Sizes,O.BuyerId,A.Asize,O.OrderId"

        Dim oGlobal As New WovenServ.WovenService
        oParam = New WovenServ.SqlParameter() {P1, P2, P3}

        P1.Value = Field

        P2.Value = Cond

        P3.Value = OrderBy

        If Me.Tag = "BOR" Then
            SQry = oGlobal.BookedOrderPrint("SH_bookedordersize", Field, Cond, OrderBy).OuterXml
        Else
            SQry = oGlobal.FillDatasetFromProcedure("SH_bookedorderCnrysize", oParam).OuterXml
        End If

        oXmlDoc.LoadXml(SQry)
        oDs = cnvtToDs(oXmlDoc)
        If oDs.Tables.Count > 0 Then
            ' Clearing the tables and accepting changes leaves an empty DataSet, so callers can
            ' test Tables.Count.
            If Not oDs.Tables(0).Columns.Contains("SizCount") Then
                oDs.Tables.Clear()
                oDs.AcceptChanges()
                Return oDs
            End If
            oDs.Tables(0).TableName = "QTY"
        End If
        If oDs.Tables.Count > 1 Then
            If oDs.Tables(1).Columns(0).ColumnName = "wono" Then
                oDs.Tables(1).TableName = "WOQTY"
                If oDs.Tables.Count = 3 Then oDs.Tables(2).TableName = "FABRIC"
            Else
                oDs.Tables(1).TableName = "FABRIC"
            End If
        End If
        Return oDs
    End Function

    Private Function GetProjectedProfitDS(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim oDs As New DataSet
        Dim oParam() As WovenServ.SqlParameter
        Dim P1 As New WovenServ.SqlParameter
        Dim oXmlDoc As New Xml.XmlDataDocument
        Dim oGlobal As New WovenServ.WovenService

        P1.ParameterName = "@StrCond"
        P1.DbType = WovenServ.DbType.String
        If Cond Is Nothing Then
            P1.Value = ""
        Else
            P1.Value = Cond
        End If

        Try
            oParam = New WovenServ.SqlParameter() {P1}
            oDs = oGlobal.ReturnDatasetFromProcedure("ProjectedProfitReport", oParam)
            Return oDs

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Projected Profit Report")
        End Try
    End Function

    ''' <summary>
    ''' Builds the colour-level dataset from the A quantities. BalQty is
    ''' A.OrderQty-(A.CancelQty+A.ShipQty), e.g. 500-(20+300) = 180. BOR uses SH_BookedOrder; other
    ''' tags use the country colour procedure with P1–P3. Returns Nothing after a message when
    ''' GetSelect is empty, and also when the first table has a WONO or WeavenType column.
    ''' </summary>
    Private Function GetBookedDS(ByVal Cond As String, ByVal OrderBy As String) As DataSet
        Dim oDs As New DataSet
        Dim Field, SQry As String
        Dim oParam() As WovenServ.SqlParameter
        Dim P1 As New WovenServ.SqlParameter, P2 As New WovenServ.SqlParameter
        Dim P3 As New WovenServ.SqlParameter
        Dim oXmlDoc As New Xml.XmlDocument
        P1.ParameterName = "@Field"
        P1.DbType = WovenServ.DbType.String
        P2.ParameterName = "@Cond"
        P2.DbType = WovenServ.DbType.String
        P3.ParameterName = "@OrderBy"
        P3.DbType = WovenServ.DbType.String

        Field = ""
        Field = GetSelect()

        If Field.Length = 0 Then
            MsgBox("Select atleast one column to print.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If

        ' O.ShipDt becomes a formatted ShipDate for BOR, or DelDt labelled FACDELDT for other
        ' tags.
        Field = Field & ",O.ShipDt"
        Field = Field.Replace(",Buyer", ",BShCode")
        Field = Field.Replace(",WoNo", "")
        Field = Field.Replace(",Factory", "")
        Field = Field.Replace("Ipono", "O.Ipono")
        Field = Field.Replace("Style", "O.Style")
        Field = Field.Replace("OrderNo", "O.OrderNo")
        Field = Field.Replace("ShipQty", "A.ShipQty")
        Field = Field.Replace("OrderDt", "Convert(Varchar(10),OrderDt,103) as OrderDt")
        If Me.Tag = "BOR" Then
            Field = Field.Replace("O.ShipDt", "convert(varchar(10),O.ShipDt,103) as ShipDate")
            Field = Field.Replace("FacDelDt", "convert(varchar(10),O.FacDelDt,103) as FacDelDt")
        Else
            Field = Field.Replace("O.ShipDt", "convert(varchar(10),DelDt,103) as FACDELDT")
            If InStr(Field, "O.Ipono", CompareMethod.Text) = 0 Then Field = Field.Replace("Ipono", "O.Ipono")
        End If

        ' Colour, CancelQty and HoldQty switch to A after the O prefixes are in place, so they
        ' come from the same rows as A.ShipQty.
        Field = Field.Replace("O.Color", "A.Color")
        Field = Field.Replace("CancelQty", "A.CancelQty")
        Field = Field.Replace("HoldQty", "A.HoldQty")
        Field = Field & ",A.OrderQty as Qty,(A.OrderQty-(A.CancelQty+A.ShipQty)) as BalQty,O.BuyerId,O.OrderId"

        Dim oGlobal As New WovenServ.WovenService

        oParam = New WovenServ.SqlParameter() {P1, P2, P3}

        P1.Value = Field

        P2.Value = Cond

        P3.Value = OrderBy

        If Me.Tag = "BOR" Then
            SQry = oGlobal.BookedOrderPrint("SH_BookedOrder", Field, Cond, OrderBy).OuterXml
        Else
            SQry = oGlobal.FillDatasetFromProcedure("SH_BookedOrderCnryColor", oParam).OuterXml
        End If

        oXmlDoc.LoadXml(SQry)
        oDs = cnvtToDs(oXmlDoc)
        If oDs.Tables.Count > 0 Then
            ' Exit Function after Clear returns Nothing, not the cleared dataset.
            If oDs.Tables(0).Columns.Contains("WONO") Then oDs.Tables.Clear() : Exit Function
            If oDs.Tables(0).Columns.Contains("WeavenType") Then oDs.Tables.Clear() : Exit Function
            oDs.Tables(0).TableName = "QTY"
        End If
        If oDs.Tables.Count > 1 Then
            If oDs.Tables(1).Columns(0).ColumnName = "wono" Then
                oDs.Tables(1).TableName = "WOQTY"
                If oDs.Tables.Count = 3 Then oDs.Tables(2).TableName = "FABRIC"
            Else
                oDs.Tables(1).TableName = "FABRIC"
            End If
        End If
        Return oDs
    End Function
End Class
