' Builds a printable Proposed Fabric Specification page for one order, and loads and reads the
' global parameter and user settings. PropFabricPrint calls the HPropFabPrint procedure through
' the WovenService web service and turns the returned XML into a DataSet with cnvtToDs. It then
' writes the header, assort grid, fabric lines and signature block as HTML into Report.html under
' Application.CommonAppDataPath and opens that file in a frmReports window. RetParmeter fills
' gblConfigDs, which gblParameterValue then scans by company, so it must run first for any real
' value to be found. RetUser resets and then fills gblUserDet from tblUserMst, and SQlDtFormat
' turns a Date into digit-only year, month, day text.
Option Strict Off
Option Explicit On

Imports System.IO
Imports System.Net
Partial Public Module modCommon
    Public Function PropFabricPrint(ByVal OrderId As Long)
        Dim strMain As String
        Dim strProc As String
        Dim lngTotQty As Long
        Dim SrvWoven As New WovenServ.WovenService
        Dim ParaOrderId As New WovenServ.SqlParameter
        Dim OrderDs As New DataSet
        Dim XmlDoc As New Xml.XmlDocument
        Dim sPara() As WovenServ.SqlParameter
        Dim PoRate As Double
        Try
            ' The single parameter is sent as an Int64; Val turns the Long into a Double, which
            ' the property setter accepts under Option Strict Off.
            ParaOrderId.ParameterName = "@OrderID" : ParaOrderId.DbType = WovenServ.DbType.Int64
            ParaOrderId.Value = Val(OrderId)
            sPara = New WovenServ.SqlParameter() {ParaOrderId}
            ' The result node's OuterXml is reparsed into XmlDoc so that cnvtToDs can build a
            ' DataSet. As used below, table 0 holds the order header, 1 the fabric lines, 2 the
            ' colour-by-size quantities, 3 the size list and 4 the per-size totals.
            Dim strXml As String = SrvWoven.FillDatasetFromProcedure("HPropFabPrint", sPara).OuterXml
            XmlDoc.LoadXml(strXml)
            OrderDs = cnvtToDs(XmlDoc)
        Catch ex As Exception
            ' On any service or conversion error the cursor is reset and GoTo NoRecs skips the
            ' report, so an existing Report.html is neither deleted nor shown.
            Form.ActiveForm.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
            GoTo NoRecs
        End Try
        Dim objdt As New DataTable
        Dim ds As New DataSet
        Dim row As DataRow
        ' The old page is removed before the new one is created. Any delete or create error falls
        ' to the outer catch.
        If Len(Dir$(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If
        Try
            ' The file is created before the data is checked. If the DataSet has no tables,
            ' strMain stays Nothing, so an empty file is written and still opened.
            Dim fs As New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            Dim sw As New StreamWriter(fs)
            Dim Item As String
            Item = ""
            Dim i As Integer
            Dim k As Integer
            Dim j As Integer
            Dim TTotQty As Long
            Try
                ' This only checks that tables exist. Table 0 must also hold a row, or the Rows(0)
                ' read throws and the catch below shows the error and opens no page.
                If OrderDs.Tables.Count <> 0 Then
                    row = OrderDs.Tables(0).Rows(0)
                    ' strMain starts as Nothing, and & treats Nothing as an empty string, so the
                    ' first append needs no initialisation.
                    strMain = strMain & "<HTML><BODY><P Align=Center> <font Size=4 Color=black><b> Proposed Fabric Specification </P>"
                    ' Each header row pairs two label cells with two value cells. Values are
                    ' trimmed and HtmlEncoded so database text shows as text rather than markup; a
                    ' DBNull field makes Trim throw, and that goes to the inner catch.
                    strMain = strMain & "<TABLE  border=1 cellspacing=0 width=750>" &
                                        "<TR><TD Align = left Width = 100><Font Face=verdana color=black size=1><B>Company</B></Font></TD>" &
                                        "<TD Align = left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("Company"))) & "</Font></TD>" &
                                        "<TD Align = Left Width = 100><Font Face=verdana color=black size=1><B>Buyer</B></Font></TD>" &
                                        "<TD Align = Left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("Buyer"))) & "</Font></TD>"
                    strMain = strMain & "<TR><TD Align = left Width = 100><Font Face=verdana color=black size=1><B>Order No</B></Font></TD>" &
                                        "<TD Align = left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("OrderNo"))) & "</Font></TD>" &
                                        "<TD Align = left Width = 100><Font Face=verdana color=black size=1><B>Style</B></Font></TD>" &
                                        "<TD Align = left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("Style"))) & "</Font></TD>"
                    strMain = strMain & "<TR><TD Align = Left Width = 100><Font Face=verdana color=black size=1><B>Art No</B></Font></TD>" &
                                        "<TD Align = Left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("ArtNo"))) & "</Font></TD>" &
                                        "<TD Align = left Width = 100><Font Face=verdana color=black size=1><B>IPO NO</B></Font></TD>" &
                                        "<TD Align = left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("IpoNo"))) & "</Font></TD>"
                    strMain = strMain & "<TR><TD Align = left Width = 100><Font Face=verdana color=black size=1><B>IPO Date</B></Font></TD>" &
                                        "<TD Align = left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("IpoDt"))) & "</Font></TD>" &
                                        "<TD Align = Left Width = 100><Font Face=verdana color=black size=1><B>Season</B></Font></TD>" &
                                        "<TD Align = Left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("Season"))) & "</Font></TD>"
                    strMain = strMain & "<TR><TD Align = left Width = 100><Font Face=verdana color=black size=1><B>Order Date</B></Font></TD>" &
                                       "<TD Align = left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("OrderDt"))) & "</Font></TD>" &
                                       "<TD Align = left Width = 100><Font Face=verdana color=black size=1><B>Ship Date</B></Font></TD>" &
                                       "<TD Align = left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("ShipDt"))) & "</Font></TD>"
                    strMain = strMain & "<TR><TD Align = Left Width = 100><Font Face=verdana color=black size=1><B>Garment</B></Font></TD>" &
                                        "<TD Align = Left Width = 300><Font face=Verdana Size=2 Color= black>" & WebUtility.HtmlEncode(Trim(row("Garment"))) & "</Font></TD>" &
                                        "<TD Align = left Width = 100><Font Face=verdana color=black size=1><B>Qty</B></Font></TD>" &
                                        "<TD Align = left Width = 300><Font face=Verdana Size=2 Color= black>" & Val(row("Qty")) & "</Font></TD>"
                    strMain = strMain & "</TABLE><Br>"
                    row = Nothing
                    'Assort Details
                    strProc = strProc & "<P> <font Color=Black><b> Assort Details </P>"
                    strProc = strProc & "<TABLE border=1 cellspacing = 0 height =5 width=700 bordercolordark=white bordercolorlight=gray>"
                    strProc = strProc & "<TR> <TD> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> "
                    ' Each row of table 3 adds one size column header, so the grid has one column
                    ' per size plus a final Qty column.
                    For i = 0 To OrderDs.Tables(3).Rows.Count - 1
                        strProc = strProc & "<TD Align=Center><Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(OrderDs.Tables(3).Rows(i)("Asize"))) & "</Font></TD>"
                    Next
                    strProc = strProc & "<TD Align=Center><Font Face=Verdana size=1 color=Black>Qty</font></TD>"
                    Dim Total As Long
                    Dim lngColorQty As Integer
                    Dim Unit As String
                    j = 0
                    ' Table 2 must hold one row per colour and size, grouped by colour with sizes
                    ' in table 3's order. The colour count is the row ratio, e.g. 12 rows over 4
                    ' sizes gives 3 colour rows. An empty table 3 makes the limit infinite or NaN,
                    ' and converting it to Integer throws.
                    For k = 1 To OrderDs.Tables(2).Rows.Count / OrderDs.Tables(3).Rows.Count
                        ' j is not reset per colour, so for colour k and size i it points at row
                        ' (k-1)*sizes+(i-1). The colour name is taken from the first of those
                        ' rows.
                        strProc = strProc & "<TR><TD><Font Face=Verdana size=1 color=Black>" & WebUtility.HtmlEncode(Trim(OrderDs.Tables(2).Rows(j)("Color"))) & "</Font></TD> "
                        lngColorQty = 0
                        For i = 1 To OrderDs.Tables(3).Rows.Count
                            strProc = strProc & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(OrderDs.Tables(2).Rows(j)("Qty")) & "</font></TD>"
                            ' The row total adds the Val of each size cell, e.g. 10, 20 and 30
                            ' give 60 in the Qty column. It is held in an Integer, so a sum beyond
                            ' that range throws.
                            lngColorQty = lngColorQty + Val(OrderDs.Tables(2).Rows(j)("Qty"))
                            If k <= OrderDs.Tables(1).Rows.Count Then Unit = Trim(OrderDs.Tables(1).Rows(k - 1)("Unit"))
                            j = j + 1
                        Next
                        strProc = strProc & "<TD Align=Right><Font Face=Verdana size=1 color=Black>" & Val(lngColorQty) & "</font></TD>"
                    Next
                    strProc = strProc & "<TR><TD><B><Font Face=Verdana size=1 color=Black>Grand Total</font></B></TD>"
                    For i = 0 To OrderDs.Tables(3).Rows.Count - 1
                        ' Grand totals come from table 4 rather than being summed from the grid,
                        ' one row per size index, so table 4 needs at least as many rows as table
                        ' 3. lngTotQty starts at 0 and adds these into the overall total.
                        strProc = strProc & "<TD Align=Right><B><Font Face=Verdana size=1 color=Black>" & Val(OrderDs.Tables(4).Rows(i)("RowQty")) & "</font></B></TD>"
                        lngTotQty = lngTotQty + Val(OrderDs.Tables(4).Rows(i)("RowQty"))
                    Next
                    strProc = strProc & "<TD Align=Right><B><Font Face=Verdana size=1 color=Black> " & Val(lngTotQty) & "</font></B></TD>"
                    strProc = strProc & " </Table><P></P>"
                    strMain = strMain & strProc
                    'Main Details
                    strMain = strMain & "<P> <font Color=Black><b> Fabric Details </P>"
                    strMain = strMain & "<TABLE  border=1 cellspacing=0 width=750>"
                    ' Header cells are opened as TD and closed as TH; the page is handed as-is to
                    ' the report window.
                    strMain = strMain & "<TR><TD Align = left Width = 275><Font face=Verdana Size=1 Color= Black>Description</Font></TH>" &
                                        "<TD Align = left Width = 100><Font face=Verdana Size=1 Color= Black>Gar Color</Font></TH>" &
                                        "<TD Align = left Width = 75><Font face=Verdana Size=1 Color= Black>Qty</Font></TH>" &
                                        "<TD Align = left Width = 75><Font face=Verdana Size=1 Color= Black>Consp</Font></TH>" &
                                        "<TD Align = left Width = 75><Font face=Verdana Size=1 Color= Black>Estd Qty</Font></TH>" &
                                        "<TD Align = left><Font face=Verdana Size=1 Color= Black>Unit</Font></TH>" &
                                        "<TD Align = left Width = 100><Font face=Verdana Size=1 Color= Black>Process</Font></TH>" &
                                        "<TD Align = left Width = 100><Font face=Verdana Size=1 Color= Black>Remarks</Font></TH></TR>"
                    Dim lstq As Integer
                    ' Table 1 gives one fabric line per row. Every column is trimmed and encoded,
                    ' so a DBNull in any of them throws and the page is not shown.
                    For lstq = 0 To OrderDs.Tables(1).Rows.Count - 1
                        With OrderDs.Tables(1).Rows(lstq)
                            strMain = strMain & "<TR><TD Align = left><Font face=Verdana Size=1 Color= black>" & WebUtility.HtmlEncode(Trim(.Item("Description"))) & "</Font></TD>" &
                                      "<TD Align = Left><Font face=Verdana Size=1 Color= black>" & WebUtility.HtmlEncode(Trim(.Item("GrColor"))) & "</Font></TD>" &
                                      "<TD Align = right><Font face=Verdana Size=1 Color= black>" & WebUtility.HtmlEncode(Trim(.Item("QtyPcs"))) & "</Font></TD>" &
                                      "<TD Align = right><Font face=Verdana Size=1 Color= black>" & WebUtility.HtmlEncode(Trim(.Item("Cons"))) & "</Font></TD>" &
                                      "<TD Align = right><Font face=Verdana Size=1 Color= black>" & WebUtility.HtmlEncode(Trim(.Item("EstQty"))) & "</Font></TD>" &
                                      "<TD Align = center><Font face=Verdana Size=1 Color= black>" & WebUtility.HtmlEncode(Trim(.Item("Unit"))) & "</Font></TD>" &
                                      "<TD Align = left><Font face=Verdana Size=1 Color= black>" & WebUtility.HtmlEncode(Trim(.Item("ProcessText"))) & "</Font></TD>" &
                                       "<TD Align = left><Font face=Verdana Size=1 Color= black>" & WebUtility.HtmlEncode(Trim(.Item("Remarks"))) & "</Font></TD></TR>"
                        End With
                    Next
                    strMain = strMain & "</TABLE><Br>"
                    ' The signature block repeats the company name from the first header row next
                    ' to an Administrator label.
                    strMain = strMain & "<Table  Width=750><Br><TD><Font face=Verdana Size=1 Color= black>Signature of Merchandiser</Font></TD><TD Align=Right><Font face=Verdana Size=1 Color= black>Signature of Fabric Manager</Font></TD>"
                    strMain = strMain & "</Table>"
                    strMain = strMain & "</Table><Br><Br><Table  Width=750>" &
                                        "<TD Align = ><Font face=Verdana Size=1 Color= black>Administrator</TD><TD ALIGN=rIGHT><Font face=Verdana Size=1 Color= black>" & WebUtility.HtmlEncode(Trim(OrderDs.Tables(0).Rows(0).Item("Company"))) & " </Font></TD>" &
                                        "<TD Align = ></TD>" &
                                        "<TD Align = ></TD></TR>"
                    ' The empty cells and row ends only add vertical space before the Authorised
                    ' Signatory line.
                    strMain = strMain & "<TD Align = ></TD>" &
                                        "<TD Align = ></TD></TR>" &
                                        "<TD Align = ></TD>" &
                                        "<TD Align = ></TD></TR>" &
                                        "<TD Align = ></TD>" &
                                        "<TD Align = ></TD></TR>"
                    strMain = strMain & "<TD Align = ></TD>" &
                                        "<TD Align = ></TD></TR>" &
                                        "<TD Align = ></TD>" &
                                        "<TD Align = ></TD></TR>"
                    strMain = strMain & "<TD Align = ></TD>" &
                                        "<TD ALIGN=RIGHT><Font face=Verdana Size=1 Color= black>Authorised Signatory</Font></TD></TR>"
                    strMain = strMain & "</Table>"
                    strMain = strMain & "</Body></HTML>"
                End If
            Catch ex As Exception
                ' Closing both streams here leaves the newly created Report.html empty. The
                ' message is shown and GoTo NoRecs skips opening the window.
                sw.Close()
                fs.Close()
                MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
                GoTo NoRecs
            End Try
            ' The whole page is written in a single call only after it is fully built.
            ' StreamWriter over a stream uses UTF-8 by default.
            sw.Write(strMain)
            ' Closing the writer flushes it, so the file is complete before the report window
            ' loads it by path.
            sw.Close()
            fs.Close()
            Dim objfrm As frmReports
            objfrm = New frmReports
            objfrm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            objfrm.Show()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
        End Try
NoRecs:
    End Function
    ''' <summary>
    ''' Replaces gblConfigDs with every row of tblParameters, ordered by CompanyId; the DataSet
    ''' created first is discarded when ExecuateQuery's result is assigned.
    ''' </summary>
    Public Sub RetParmeter(Optional ByVal lngCompanyId As Long = 0)
        ' A NullReferenceException is swallowed silently, while any other error is shown with its
        ' full text.
        Try
            Dim Xmldoc As New Xml.XmlDocument
            gblConfigDs = New DataSet("ParaMeters")
            gblConfigDs = ExecuateQuery("Select * From tblParameters Order by CompanyId")
        Catch c As NullReferenceException
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Parameters Configuration")
        End Try
    End Sub
    ''' <summary>
    ''' Defaults are set before the lookup, so a failed query or an unknown id leaves a user named
    ''' "None" with buyer list "(0)", empty code, department and mail, and every flag False.
    ''' </summary>
    Public Sub RetUser(ByVal lngUserId As Long)
        Dim DsTmp As New DataSet
        gblUserDet.strUserCode = ""
        gblUserDet.strUserName = ""
        gblUserDet.strBuyerIds = ""
        gblUserDet.strUserName = "None"
        gblUserDet.strBuyerIds = "(0)"
        gblUserDet.PatDept = False
        gblUserDet.SampleDept = False
        gblUserDet.Dept = ""
        gblUserDet.blnBuyerlog = False
        gblUserDet.blnAdvOpts = False
        gblUserDet.EMAIL = ""
        Try
            Dim Xmldoc As New Xml.XmlDocument
            DsTmp = New DataSet("User")
            ' lngUserId is a Long, so only digits are joined into the SQL. isnull maps missing
            ' PatDept, SampDept and BuyerLog to 'N' and missing AdvOpts to 'Y', so AdvOpts is on
            ' unless it is set to something else.
            DsTmp = ExecuateQuery("Select isnull(UserCode,'') as UserCode,isnull(UserName,'') as UserName,isnull(PatDept,'N') as PatDept,Isnull(SampDept,'N') as SampDept,Isnull(Dept,'') as Dept,Isnull(BuyerLog,'N') as BuyerLog,Isnull(AdvOpts,'Y') as AdvOpts,MailId From tblUserMst Where UserId=" & lngUserId)
            If DsTmp.Tables.Count = 0 Then
                Exit Sub
            End If
            If DsTmp.Tables(0).Rows.Count = 0 Then
                Exit Sub
            End If
            With DsTmp.Tables(0).Rows(0)
                gblUserDet.strUserCode = Trim(.Item("UserCode")).ToString
                gblUserDet.strUserName = Trim(CStr(.Item("UserName"))).ToString
                ' The comparison with "Y" runs before Trim, so Trim works on the Boolean's text
                ' and IIf converts that back to True or False. The stored flag is True only when
                ' the field equals "Y".
                gblUserDet.PatDept = IIf(Trim(.Item("PatDept") = "Y"), True, False)
                gblUserDet.SampleDept = IIf(Trim(.Item("SampDept") = "Y"), True, False)
                gblUserDet.Dept = Trim(CStr(.Item("Dept"))).ToString
                gblUserDet.blnBuyerlog = IIf(Trim(.Item("BuyerLog") = "Y"), True, False)
                gblUserDet.blnAdvOpts = IIf(Trim(.Item("AdvOpts") = "Y"), True, False)
                ' The buyer list comes from concatenateBuyerIds instead of this query, replacing
                ' the "(0)" default.
                gblUserDet.strBuyerIds = concatenateBuyerIds(lngUserId)
                ' MailId has no isnull in the query, but calling ToString on a DBNull value gives
                ' an empty string, so a missing address stores "".
                gblUserDet.EMAIL = Trim(.Item("MailId").ToString)
            End With
            DsTmp = Nothing
        Catch c As NullReferenceException
            DsTmp = Nothing
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "User Reterival")
            DsTmp = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns the trimmed text of one tblParameters column for a company from the rows that
    ''' RetParmeter loaded. A name not in the list, an empty table set or a zero company id gives
    ''' "0", while no matching company or any error gives Nothing.
    ''' </summary>
    Public Function gblParameterValue(ByVal FldName As String, ByVal StrCompanyId As String) As String
        Dim i As Long
        Dim strFlds As String
        Try
            ' This list is searched with InStr, a substring test, so a fragment such as "Code"
            ' also passes. Names joined without a comma across the appended pieces are still
            ' found.
            strFlds = "CompanyId,FabPoDays,FabFstDays,FabFstDays,FabSndDays,TrimPoDays,TrimFstDays,TrimSndDays,TrimSndDays,"
            strFlds = strFlds & "FabCode,TrimCode,PackCode,OtherCode,FabApp,TrimApp,FabPoAllow,TrimPoAllow"
            strFlds = strFlds & "FabRecAllow,TrimRecAllow,FabIssAllow,TrimIssAllow,OtherIssAllow,FabBuyCode,TrimBuyCode,"
            strFlds = strFlds & "InvCode,ProCode,SampCode,FabLockDays,TrimLockDays,FabPoLockDays,TrimPoLockDays,TAutoT,FAutoT,FSecStock,TSecStock,ProcApp,PreCostApp,BudgetApp,"
            strFlds = strFlds & "ProdSeq,FinYear,FRecDays,TRecDays,Pcs_UomId"
            ' An unknown name is reported in a message box. A name that passes the list but is not
            ' a real column makes .Item throw, and the catch shows that error.
            If InStr(strFlds, FldName) = 0 Then
                MsgBox("< " & FldName & " > Parameter not Found", MsgBoxStyle.Information, "Read Parameters")
                gblParameterValue = "0"
                Exit Function
            Else
                ' Or evaluates both sides, so if gblConfigDs has never been set the Tables read
                ' throws and falls to the catch. Val reads only the leading number of the id, so
                ' "" or "A1" gives 0.
                If gblConfigDs.Tables.Count = 0 Or Val(StrCompanyId) = 0 Then
                    gblParameterValue = "0"
                    Exit Function
                Else
                    ' The scan is linear and the first row whose CompanyId matches wins. Both
                    ' sides go through Val, so "007" matches a stored 7.
                    For i = 0 To gblConfigDs.Tables(0).Rows.Count - 1
                        With gblConfigDs.Tables(0).Rows(i)
                            If Val(StrCompanyId) = Val(.Item("CompanyId")) Then
                                gblParameterValue = Trim(.Item(FldName).ToString)
                                Exit Function
                            End If
                        End With
                    Next
                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Read Parameters")
        End Try
    End Function
    ''' <summary>
    ''' Builds sortable digit-only text with four-or-fewer-digit year, two-digit month and two-digit
    ''' day; Dt is typed Date, so the value always reaches the build step.
    ''' </summary>
    Public Function SQlDtFormat(ByVal Dt As Date) As String
        Dim StrTmp As String
        If IsDate(Dt) = False Then
            Exit Function
        Else
            ' Month and day below 10 get a leading zero, so month 3 and day 5 become 03 and 05,
            ' placed straight after the year. The year is not padded.
            StrTmp = Year(Dt) & IIf(Month(Dt) < 10, "0" & Month(Dt), Month(Dt)) & IIf(Day(Dt) < 10, "0" & Day(Dt), Day(Dt))
        End If
        SQlDtFormat = StrTmp
    End Function

End Module
