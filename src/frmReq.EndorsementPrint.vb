' Builds the printable endorsement form for one document request as an HTML file and opens it in a
' report window. EndorsPrint gets the request as XML from the web service and turns it into a
' DataSet with cnvtToDs. The first row of table 0 fills a header table, and each row of table 1
' becomes an order block. The rows of table 2 whose OrderId matches that order fill a
' colour-by-size quantity grid with totals. The HTML is streamed to Report.html in the
' application's common data folder, replaced on every call, and the file is closed before
' frmReports navigates to it.
Imports System.Math
Imports System.IO
Imports System.Web.Mail
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports Microsoft.Win32
Imports System.Xml
Imports System.Data
Partial Public Class frmReq
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the document request number, writes its endorsement form to disk and shows it. Any
    ''' failure along the way, from the service call to a missing column, ends in the Catch block
    ''' with a message box and is not passed to the caller.
    ''' </summary>
    Private Sub EndorsPrint(ByVal lngDocNo As Integer)
        Dim myStr As String, dblAmount As Double
        ' Per-column running totals for the size grid. It is redimensioned for each order so that
        ' it holds one slot per size, plus a total-quantity slot and an amount slot.
        Dim arrSum() As Double
        Dim mrows() As DataRow
        Dim lngCtr As Integer, lngNextCtr As Integer, lngInnerCtr As Integer, lngIndx As Integer
        Dim ctr As Long
        Dim FromDtArr(3) As String, FrmDt As String, DtArr As String
        ' The stream and writer are declared outside the Try so the Catch block can close them if
        ' writing fails partway through.
        Dim Reader As System.IO.FileStream
        Dim objWrite As StreamWriter
        Dim objPrint As Target.WovenServ.WovenService
        Dim ob As frmReports
        Try
            Dim doc As XmlDocument
            objPrint = New Target.WovenServ.WovenService
            doc = New System.Xml.XmlDocument
            ' Val converts the number for the service call. The returned node is serialised with
            ' OuterXml and reloaded into a fresh XmlDocument before it is converted to a DataSet.
            doc.LoadXml(objPrint.bEndorsReqRpt(Val(lngDocNo)).OuterXml)
            Dim dst As DataSet
            dst = New DataSet
            dst = cnvtToDs(doc)
            ' Table 0 (header) and table 1 (orders) are both read without further checks below, so
            ' fewer than two tables counts as no data and nothing is written or shown.
            If dst.Tables.Count < 2 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' Any report left from a previous call is deleted first. Len of the Dir result is
            ' non-zero only when the file exists, and that number is read as True.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then Kill(Application.CommonAppDataPath & "\Report.html")
            ' FileMode.Create starts the file empty, and everything after this point is appended
            ' to it through objWrite.
            Reader = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            objWrite = New StreamWriter(Reader)
            myStr = myStr & " <Html><Body>"
            myStr = myStr & "<H4 Align=Center > <Font Face=Verdana> ENDORSMENT FORM</Font></H4>"

            ' The page is written in small chunks: each table row is built in myStr, written out,
            ' and myStr is cleared, so the string holds at most one row at a time.
            objWrite.Write(myStr)
            myStr = ""
            ' Only the first row of table 0 feeds the header. Each HTML row pairs two label/value
            ' cells. Text values are trimmed and passed through HtmlText, while numeric fields go
            ' through Val, so a blank or non-numeric field prints as 0.
            With dst.Tables(0).Rows(0)

                myStr = "<TABLE Border=1 CellSpacing=0 Size=0.1Cm Height=5 Width=675 bordercolordark=white bordercolorlight=gray>"
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black  ><B>Doc Req.No</B></Font></TD>"
                myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black ><B>" & Val(.Item("DocId")) & "&nbsp;</B></Font></TD>"
                myStr = myStr & "<TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Doc Req.Dt</Font></TD>"
                myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("DcDt"))) & "&nbsp;</Font></TD></TR>"

                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width 150 > <Font Face=Verdana Size=0.1CM Color=Black ><B>Company</B></Font></TD>"
                myStr = myStr & "<TD Width=175 > <Font Face=Verdana Size=0.1CM Color=Black ><B>" & HtmlText(Trim(.Item("Company"))) & "&nbsp;</B></Font></TD>"
                myStr = myStr & "<TD Width=150 > <Font Face=Verdana Size=0.1CM Color=Black ><B>Buyer</B></Font></TD>"
                myStr = myStr & "<TD Width=175 > <Font Face=Verdana Size=0.1CM Color=Black ><B>" & HtmlText(Trim(.Item("Buyer"))) & "&nbsp;</B></Font></TD></TR>"
                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Consignee</Font></TD>"
                myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Consignee"))) & "&nbsp;</Font></TD>"
                myStr = myStr & "<TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Notify</Font></TD>"
                myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Notify"))) & "&nbsp;</Font></TD></TR>"
                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Goods Ready On</Font></TD>"
                myStr = myStr & "<TD Width=175 > <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("ReadyDt"))) & "&nbsp;</Font></TD>"
                myStr = myStr & "<TD Width=150 > <Font Face=Verdana Size=0.1CM Color=Black >Source</Font></TD>"
                myStr = myStr & "<TD Width=175 > <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Source"))) & "&nbsp;</Font></TD></TR>"
                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150 > <Font Face=Verdana Size=0.1CM Color=Black >Factory Ship Date</Font></TD>"
                myStr = myStr & "<TD Width=175 > <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Shipdt"))) & "&nbsp;</Font></TD>"
                myStr = myStr & "<TD Width=150 > <Font Face=Verdana Size=0.1CM Color=Black >Total Qty</Font></TD>"
                myStr = myStr & "<TD Width=175 Align=Right> <Font Face=Verdana Size=0.1CM Color=Black >" & Val(.Item("TotalQty")) & "&nbsp;</Font></TD></TR>"
                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Vessel Date</Font></TD>"
                myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Vesseldt"))) & "&nbsp;</Font></TD>"
                myStr = myStr & "<TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Total Cartons</Font></TD>"
                myStr = myStr & "<TD Width=175 Align=Right> <Font Face=Verdana Size=0.1CM Color=Black >" & Val(.Item("TotalCart")) & "&nbsp;</Font></TD></TR>"
                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Net Weight</Font></TD>"
                ' Weights print with three decimals, so 12.5 becomes 12.500; Commission below uses
                ' two.
                myStr = myStr & "<TD Width=175 Align=Right> <Font Face=Verdana Size=0.1CM Color=Black >" & Format(Val(.Item("NetWgt")), "#0.000") & "&nbsp;</Font></TD>"
                myStr = myStr & "<TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Carton Dim.</Font></TD>"
                myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("CartDim"))) & "&nbsp;</Font></TD></TR>"
                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Gross Weight</Font></TD>"
                myStr = myStr & "<TD Width=175 Align=Right> <Font Face=Verdana Size=0.1CM Color=Black >" & Format(Val(.Item("GrossWgt")), "#0.000") & "&nbsp;</Font></TD>"
                myStr = myStr & "<TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Commission</Font></TD>"
                myStr = myStr & "<TD Width=175 Align=Right> <Font Face=Verdana Size=0.1CM Color=Black >" & Format(Val(.Item("Commission")), "#0.00") & "&nbsp;</Font></TD></TR>"
                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Content</Font></TD>"
                myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Content"))) & "&nbsp;</Font></TD>"
                myStr = myStr & "<TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Payment Terms</Font></TD>"
                myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Payterms"))) & "&nbsp;</Font></TD></TR>"
                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Hanger Cost</Font></TD>"
                myStr = myStr & "<TD Width=175 Align=Right> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("HangerInv"))) & "&nbsp;</Font></TD>"
                myStr = myStr & "<TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Remarks</Font></TD>"
                myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >"
                ' Remarks are rebuilt one character at a time so that each line feed (code 10)
                ' becomes an HTML line break. Every other character, including a carriage return,
                ' goes through HtmlText on its own. For A, line feed, B the cell gets A and B
                ' through HtmlText with a <br> between them.
                Dim strComp As String = ""
                For lngCtr = 0 To Trim(.Item("Remarks")).Length - 1
                    If AscW(Trim(.Item("Remarks")).Substring(lngCtr, 1)) = 10 Then
                        strComp = strComp & "<br>"
                    Else
                        strComp = strComp & HtmlText(Trim(.Item("Remarks")).Substring(lngCtr, 1))
                    End If
                Next
                myStr = myStr & strComp & "&nbsp;</Font></TD></TR>"
                objWrite.Write(myStr)
                myStr = ""
                myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Order Details</Font></TD>"
                ' Order details span the remaining three columns, and this row closes the header
                ' table.
                myStr = myStr & "<TD  Align=left colspan=3> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("OrderDtls"))) & "&nbsp;</Font></TD></TR></Table>"
                objWrite.Write(myStr)
                myStr = ""
            End With
            myStr = "<Br>"
            objWrite.Write(myStr)
            myStr = ""
            ' Each order row in table 1 produces a four-row details table. When table 2 has
            ' matching lines, the size grid for that order follows it.
            For ctr = 0 To dst.Tables(1).Rows.Count - 1
                With dst.Tables(1).Rows(ctr)
                    myStr = "<TABLE Border=1 CellSpacing=0 Size=0.1Cm Height=5 Width=675 bordercolordark=white bordercolorlight=gray>"
                    myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black  >Ipono</Font></TD>"
                    myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & Val(.Item("Ipono")) & "&nbsp;</Font></TD>"
                    myStr = myStr & "<TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Order No.</Font></TD>"
                    myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("OrderNo"))) & "&nbsp;</Font></TD></TR>"
                    objWrite.Write(myStr)
                    myStr = ""
                    myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width 150 > <Font Face=Verdana Size=0.1CM Color=Black ><B>Style</B></Font></TD>"
                    myStr = myStr & "<TD Width=175 > <Font Face=Verdana Size=0.1CM Color=Black ><B>" & HtmlText(Trim(.Item("Style"))) & "&nbsp;</B></Font></TD>"
                    myStr = myStr & "<TD Width=150 > <Font Face=Verdana Size=0.1CM Color=Black ><B>Art No.</B></Font></TD>"
                    myStr = myStr & "<TD Width=175 > <Font Face=Verdana Size=0.1CM Color=Black ><B>" & HtmlText(Trim(.Item("ArtNo"))) & "&nbsp;</B></Font></TD></TR>"
                    objWrite.Write(myStr)
                    myStr = ""
                    myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Garment</Font></TD>"
                    myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Garment"))) & "&nbsp;</Font></TD>"
                    myStr = myStr & "<TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Season</Font></TD>"
                    myStr = myStr & "<TD Width=175> <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Season"))) & "&nbsp;</Font></TD></TR>"
                    objWrite.Write(myStr)
                    myStr = ""
                    myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150> <Font Face=Verdana Size=0.1CM Color=Black >Order Date</Font></TD>"
                    myStr = myStr & "<TD Width=175 > <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("OrderDt"))) & "&nbsp;</Font></TD>"
                    myStr = myStr & "<TD Width=150 > <Font Face=Verdana Size=0.1CM Color=Black >Currency</Font></TD>"
                    myStr = myStr & "<TD Width=175 > <Font Face=Verdana Size=0.1CM Color=Black >" & HtmlText(Trim(.Item("Curr"))) & "&nbsp;</Font></TD></TR>"
                    objWrite.Write(myStr)
                    myStr = ""
                    myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD Width=150 > <Font Face=Verdana Size=0.1CM Color=Black ><B>Total Order Qty</B></Font></TD>"
                    myStr = myStr & "<TD Width=175 Align=Right > <Font Face=Verdana Size=0.1CM Color=Black ><B>" & Val(.Item("OrdQty")) & "&nbsp;</B></Font></TD>"
                    myStr = myStr & "<TD Width=150 > <Font Face=Verdana Size=0.1CM Color=Black ><B>Endorsment Qty</B></Font></TD>"
                    myStr = myStr & "<TD Width=175 Align=Right> <Font Face=Verdana Size=0.1CM Color=Black ><B>" & Val(.Item("EndQty")) & "&nbsp;</B></Font></TD></TR></Table>"
                    objWrite.Write(myStr)
                    myStr = ""
                    ' Builds the filter for this order's lines in table 2. The id goes through
                    ' Val, so the expression is a plain numeric comparison with no quoting.
                    DtArr = " OrderId =" & Val(.Item("Orderid"))
                End With
                ' When the service returns only two tables there are no grid lines, and the empty
                ' array makes every order skip its grid.
                If dst.Tables.Count > 2 Then mrows = dst.Tables(2).Select(DtArr) Else mrows = New DataRow() {}
                If mrows.Length <> 0 Then
                    myStr = "<TABLE Border=1 CellSpacing=0 Size=0.1Cm Height=5 Width=675 bordercolordark=white bordercolorlight=gray>"
                    myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD> <Font Face=Verdana Size=0.1CM Color=Black ><B>Color</B></Font></TD>"
                    ' The grid columns come from the leading run of rows that share the first
                    ' row's RowNo, one column per ASize. After the loop lngCtr is the number of
                    ' sizes; rows for S, M and L with RowNo 1 give lngCtr = 3.
                    lngCtr = 0
                    lngIndx = Val(mrows(lngCtr).Item("RowNo"))
                    Do While lngCtr < mrows.Length
                        If lngIndx <> Val(mrows(lngCtr).Item("RowNo")) Then Exit Do
                        myStr = myStr & "<TD align = center> <Font Face=Verdana Size=0.1CM Color=Black ><B>" & HtmlText(Trim(mrows(lngCtr).Item("ASize"))) & "</B></Font></TD>"
                        lngCtr = lngCtr + 1
                    Loop
                    ' arrSum gets indices 0 to lngCtr + 1. Slots 0 to lngCtr - 1 total each size
                    ' column, lngCtr (UBound - 1) totals Totqty, and lngCtr + 1 (UBound) totals
                    ' the amount. With 3 sizes that is 5 slots, with 3 and 4 holding the quantity
                    ' and amount totals. ReDim without Preserve also clears the previous order's
                    ' sums.
                    ReDim arrSum(lngCtr + 1)
                    myStr = myStr & "<TD width =35> <Font Face=Verdana Size=0.1CM Color=Black ><B>Total Qty</B></Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black ><B>Rate</B></Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black ><B>Amount</B></Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black ><B>Mode</B></Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black ><B>Dest.</B></Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black ><B>Country</B></Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black ><B>PcsPerCtns</B></Font></TD></TR>"
                    objWrite.Write(myStr)
                    myStr = ""
                    ' Each pass writes one colour row and consumes lngCtr consecutive rows of
                    ' mrows, one per size column. The cells line up under the header only when the
                    ' rows come grouped by colour, in the same size order as the header run, with
                    ' exactly lngCtr rows per group.
                    lngInnerCtr = 0
                    Do While lngInnerCtr < mrows.Length

                        ' The colour name is taken from the first row of the group.
                        myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD> <Font Face=Verdana Size=0.1CM Color=Black > " & HtmlText(Trim(mrows(lngInnerCtr).Item("Color"))) & "</Font></TD>"
                        For lngNextCtr = 0 To lngCtr - 1
                            ' Each size cell shows that row's Qty and adds it to the matching
                            ' column total in arrSum.
                            myStr = myStr & "<TD Align=Right> <Font Face=Verdana Size=0.1CM Color=Black > " & Val(mrows(lngInnerCtr).Item("Qty")) & "</Font></TD>"
                            arrSum(lngNextCtr) = arrSum(lngNextCtr) + Val(mrows(lngInnerCtr).Item("Qty"))
                            lngInnerCtr = lngInnerCtr + 1
                        Next
                        ' Steps back onto the last row of the group so that Totqty, Rate,
                        ' ShipMode, Dest, Country and NoOfCtn are read from it. The increment at
                        ' the end of the row then moves on to the next colour's first row.
                        lngInnerCtr = lngInnerCtr - 1
                        myStr = myStr & "<TD Align=Right> <Font Face=Verdana Size=0.1CM Color=Black > " & Val(mrows(lngInnerCtr).Item("Totqty")) & "</Font></TD>"
                        ' The colour's Totqty is taken as given from the row, not summed from the
                        ' size cells, and is added to the total-quantity slot.
                        arrSum(UBound(arrSum) - 1) = arrSum(UBound(arrSum) - 1) + Val(mrows(lngInnerCtr).Item("Totqty"))
                        myStr = myStr & "<TD Align=Right> <Font Face=Verdana Size=0.1CM Color=Black > " & Format(Val(mrows(lngInnerCtr).Item("Rate")), "#0.00") & "</Font></TD>"
                        ' Amount is computed here rather than read: Totqty times Rate, so 120 at
                        ' 2.50 gives 300.00. It is added to the amount slot before it is
                        ' displayed.
                        dblAmount = Val(mrows(lngInnerCtr).Item("Totqty")) * Val(mrows(lngInnerCtr).Item("Rate"))
                        arrSum(UBound(arrSum)) = arrSum(UBound(arrSum)) + Val(dblAmount)
                        myStr = myStr & "<TD Align=Right> <Font Face=Verdana Size=0.1CM Color=Black > " & Format(Val(dblAmount), "#0.00") & "</Font></TD>"
                        myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black > " & HtmlText(Trim(mrows(lngInnerCtr).Item("ShipMode"))) & "&nbsp;</Font></TD>"
                        myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black > " & HtmlText(Trim(mrows(lngInnerCtr).Item("Dest"))) & "&nbsp;</Font></TD>"
                        myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black > " & HtmlText(Trim(mrows(lngInnerCtr).Item("Country"))) & "&nbsp;</Font></TD>"
                        myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black > " & HtmlText(Trim(mrows(lngInnerCtr).Item("NoOfCtn"))) & "&nbsp;</Font></TD></TR>"
                        lngInnerCtr = lngInnerCtr + 1
                        objWrite.Write(myStr)
                        myStr = ""
                    Loop
                    ' The closing row of the grid shows per-size totals and the total quantity in
                    ' the "#" format with no decimals, and the amount total with two decimals.
                    ' Blank cells under Rate, Mode, Dest., Country and PcsPerCtns keep the columns
                    ' aligned.
                    myStr = myStr & "<TR bordercolordark=White  bordercolorlight=Gray bordercolordark=White  bordercolorlight=Gray><TD> <Font Face=Verdana Size=0.1CM Color=Black > Total Qty</Font></TD>"
                    For lngNextCtr = 0 To lngCtr - 1
                        myStr = myStr & "<TD Align=Right> <Font Face=Verdana Size=0.1CM Color=Black ><B> " & Format(Val(arrSum(lngNextCtr)), "#") & "</B></Font></TD>"
                    Next
                    myStr = myStr & "<TD Align=Right> <Font Face=Verdana Size=0.1CM Color=Black ><B> " & Format(Val(arrSum(UBound(arrSum) - 1)), "#") & "</B></Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black >&nbsp;</Font></TD>"
                    myStr = myStr & "<TD Align=Right> <Font Face=Verdana Size=0.1CM Color=Black ><B> " & Format(Val(arrSum(UBound(arrSum))), "#0.00") & "</B></Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black >&nbsp;</Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black >&nbsp;</Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black >&nbsp;</Font></TD>"
                    myStr = myStr & "<TD> <Font Face=Verdana Size=0.1CM Color=Black >&nbsp;</Font></TD></TR></Table>"
                    objWrite.Write(myStr)
                    myStr = ""
                    ' A line break separates this order's grid from the next order block.
                    myStr = "<Br>"
                    objWrite.Write(myStr)
                    myStr = ""
                End If
            Next
            FrmDt = "</Body></Html>"
            objWrite.Write(FrmDt)
            ' The writer and stream are closed before the report window opens, so all buffered
            ' HTML is on disk when the page loads.
            objWrite.Close()
            Reader.Close()
            ob = New frmReports
            ' The new frmReports window loads the finished file from the same fixed path it was
            ' written to.
            ob.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            ob.Show()
        Catch Exp As Exception
            ' Resets the cursor, closes whichever of the writer and stream were opened, and shows
            ' the exception text. A partly written Report.html stays on disk until the next call
            ' deletes it.
            Me.Cursor = Cursors.Default
            If objWrite IsNot Nothing Then objWrite.Close()
            If Reader IsNot Nothing Then Reader.Close()
            MsgBox(Exp.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
End Class
