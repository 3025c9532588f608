Imports System.Web.Mail
Imports excel = Microsoft.Office.Interop.Excel
Imports System.IO
Imports System.Xml
Imports word = Microsoft.Office.Interop.Word

Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds one HTML report for the order kind in Me.Tag and shows it in a new frmReports window.
    ''' StrSel is the select list, and Strcond is appended after a fixed "Where 1 = 1" and may end
    ''' with an Order by clause. The steps run in order: query the rows, write a header row from the
    ''' column captions, then write body rows that blank repeated values and add up totals. Then
    ''' come a totals row and a per-currency summary, and finally everything is written to
    ''' Report.html and opened.
    ''' </summary>
    Private Sub BookedOrderReport(ByVal Strcond As String, ByVal StrCap As String, ByVal StrSel As String)

        Dim Totalshipval, TotalBalQty, TotalShipQty, TotalCancelQty, TotalColorQty As Double
        Dim TotalAmount, TotalHoldQty As Double
        Dim TotalShippedQty, TotalValueSum As Double
        Dim RsVerify As String
        Dim rowCount As Long
        Dim mloopCntr As Integer
        Dim PrevData As String
        Dim PrevOrderNo As Integer
        Dim PrevPohono As Integer
        Dim ToDate As String
        Dim SearchChar As String
        Dim Rate As Integer
        Dim PrevSupplierID, i1 As Integer
        Dim sCheck As String
        Dim arrsSearch() As String
        Dim sqldata, sprocdata As String
        Dim prestr, presup, preorder, prepono, prestyle, preorderno As String
        Dim DesignStr, PrintHeaderStr, PrintStr, BodyStr, DesignStr1 As String

        Dim GrabFields As New System.Xml.XmlDocument
        Dim ServData As New Target.WovenServ.WovenService
        Dim dsTemp As New DataSet

        i1 = 0
        Rate = 0
        Me.Cursor = Cursors.WaitCursor
        Try

            ' sqldata starts as Nothing, and + with a string yields just the string. SET
            ' DATEFORMAT dmy makes SQL Server read date literals in Strcond as day-month-year, so
            ' it is sent in the same batch as the select.
            sqldata = sqldata + "set DateFormat dmy"

            ' The tag is upper-cased for choosing the query; the title selection further down
            ' compares it as stored.
            Select Case UCase(Me.Tag)
                Case "BORC"
                    sqldata = sqldata + " Select " & StrSel & " From  QryCountryOrders Where 1 = 1 " & Strcond
                    ' DelvDt is renamed to FacDelDt anywhere in the statement, select list and
                    ' condition alike.
                    sqldata = sqldata.Replace("DelvDt", "FacDelDt")
                    ' Only BORC appends ",OrderId" to the finished text, so it extends whatever
                    ' Strcond ends with, such as an Order by list. sprocdata is what gets run.
                    sprocdata = sqldata & ",OrderId"
                Case "POR"
                    ' BalQty in the select list becomes an expression, e.g. Qty 1000, CancelQty
                    ' 100 and ShipQty 400 give 500.
                    StrSel = StrSel.Replace("BalQty", "(Qty-(CancelQty+ShipQty)) as BalQty")
                    sqldata = sqldata + " Select " & StrSel & " From  QryBookedOrders O Where 1 = 1 " & Strcond
                    sqldata = sqldata.Replace("DelvDt", "FacDelDt")
                    sprocdata = sqldata
                Case "SOR", "BOR"
                    StrSel = StrSel.Replace("BalQty", "(Qty-(CancelQty+ShipQty)) as BalQty")
                    sqldata = sqldata + " Select " & StrSel & " From  QryBookedOrders Where 1 = 1 " & Strcond
                    sqldata = sqldata.Replace("DelvDt", "FacDelDt")
                    sprocdata = sqldata
                Case "ASOR"
                    ' ASOR uses the O alias, so the O.BalQty form is the one replaced. Each order
                    ' is joined to its shipment detail and master rows, so an order appears once
                    ' per shipped colour line. With chkSuppress, OrderId is returned as the last
                    ' column, which the grouped layout below relies on.
                    StrSel = StrSel.Replace("O.BalQty", "(O.Qty-(O.CancelQty+O.ShipQty)) as BalQty")
                    If chkSuppress.Checked = True Then
                        sqldata = sqldata + " Select " & StrSel & " ,InvNo,convert(varchar(10),InvDt,103) as InvDt,D.Color,D.ShipQty as ColorQty,D.Rate as InvRate ,D.Amount,O.OrderId From  QryBookedOrders O,tblshipmentDtl D,tblShipmentMst H Where O.OrderId=D.OrderId And H.ShipNo=D.shipNo " & Strcond
                    Else
                        sqldata = sqldata + " Select " & StrSel & " ,InvNo,convert(varchar(10),InvDt,103) as InvDt,D.Color,D.ShipQty as ColorQty,D.Rate as InvRate ,D.Amount From  QryBookedOrders O,tblshipmentDtl D,tblShipmentMst H Where O.OrderId=D.OrderId And H.ShipNo=D.shipNo " & Strcond
                    End If
                    sqldata = sqldata.Replace("DelvDt", "FacDelDt")
                    sprocdata = sqldata
                Case "BOR"
                    sqldata = sqldata + " Select " & StrSel & " From  QryBookedOrders Where 1 = 1 " & Strcond
                    sqldata = sqldata.Replace("DelvDt", "FacDelDt")
                    sprocdata = sqldata
                ' Any other tag keeps DelvDt as written.
                Case Else
                    sqldata = sqldata + " Select " & StrSel & " From  QryBookedOrders  Where 1 = 1 " & Strcond
                    sprocdata = sqldata
            End Select

            ' The service returns XML, which is loaded and converted inside the Try so a failed
            ' query ends the method here.
            RsVerify = ServData.ExecuteQuery(sprocdata).OuterXml
            Dim dsTemp1 As New XmlDocument
            dsTemp1.LoadXml(RsVerify)
            dsTemp = cnvtToDs(dsTemp1)

        Catch exp As Exception
            ' On failure the cursor is restored and the method stops before any HTML is built.
            Me.Cursor = Cursors.Default
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' The dataset is rebuilt from the same XML by GetDataSet, and everything below reads this
        ' one.
        dsTemp = GetDataSet(RsVerify, "")
        Me.Cursor = Cursors.Default

        Try
            DesignStr = ""
            DesignStr = DesignStr + " <Html><Body>"
            ' An unlisted tag gets no title line.
            Select Case Me.Tag
                Case "BOR"
                    DesignStr = DesignStr + "<H4 Align=Center > <Font Face=Verdana> Booked Order Report</Font></H4>"
                Case "BORC"
                    DesignStr = DesignStr + "<H4 Align=Center > <Font Face=Verdana> Booked Order Report (CountryWise)</Font></H4>"
                Case "SOR"
                    DesignStr = DesignStr + "<H4 Align=Center > <Font Face=Verdana> Shipped Order Report</Font></H4>"
                Case "ASOR"
                    DesignStr = DesignStr + "<H4 Align=Center > <Font Face=Verdana> Shipped Order Report(ColorWise)</Font></H4>"
                Case "POR"
                    DesignStr = DesignStr + "<H4 Align=Center > <Font Face=Verdana> Pending Order Report</Font></H4>"
            End Select

            PrintHeaderStr = PrintHeader()

            ' BodyStr is still empty here, so PrintStr starts with the opening table tag and then
            ' receives the header row.
            PrintStr = BodyStr + "<TABLE border=1 cellspacing = 0 Cellpadding=0  height =5 width=675 bordercolordark=White  bordercolorlight=Gray> "
            Try
                If dsTemp.Tables.Count > 0 Then
                    PrintStr = PrintStr + "<TR bordercolordark=White  bordercolorlight=Gray>"
                    ' rowCount is still 0 here, so a first table with no rows raises on Rows(0)
                    ' and the inner catch shows the error; building then continues.
                    With dsTemp.Tables(0).Rows(rowCount)
                        For mloopCntr = 0 To dsTemp.Tables(0).Columns.Count - 1
                            ' Id columns and OrderId get no header cell, and FacDelDt is headed
                            ' DelDt. Company and Buyer are headed only when the matching text
                            ' box's Tag evaluates to 0 by Val, the same test the body rows use.
                            Select Case dsTemp.Tables(0).Columns(mloopCntr).Caption
                                Case "CompanyID", "BuyerId", "GarmentID", "SeasonID"
                                Case "CountryId"
                                Case "FacDelDt"
                                    PrintStr = PrintStr + "<TD Height=23 Align=center><Font Face=Verdana size=1 Color=Black>DelDt</FONT> </TD>"
                                Case "Company"
                                    If Val(txtCompany.Tag) = 0 Then
                                        PrintStr = PrintStr + "<TD Height=23 Align=center><Font Face=Verdana size=1 Color=Black>" & Trim(dsTemp.Tables(0).Columns(mloopCntr).Caption) & "&nbsp;</FONT> </TD>"
                                    End If
                                Case "Buyer"
                                    If Val(txtBuyer.Tag) = 0 Then
                                        PrintStr = PrintStr + "<TD Height=23 Align=center><Font Face=Verdana size=1 Color=Black>" & Trim(dsTemp.Tables(0).Columns(mloopCntr).Caption) & "&nbsp;</FONT> </TD>"
                                    End If
                                Case "OrderId"
                                Case Else
                                    PrintStr = PrintStr + "<TD Height=23 Align=center><Font Face=Verdana size=1 Color=Black>" & Trim(dsTemp.Tables(0).Columns(mloopCntr).Caption) & "&nbsp;</FONT> </TD>"
                            End Select
                        Next
                    End With
                    PrintStr = PrintStr + "</TR>"
                Else
                    ' With no tables, the message uses Me.Tag as its title and no file is written.
                    MsgBox("No Records Found", MsgBoxStyle.Information, Me.Tag)
                    Exit Sub
                End If

            Catch exp As Exception
                MsgBox(exp.ToString, MsgBoxStyle.Critical, "Orders")
            End Try

            Dim TotalRowStr As String
            Dim footer As String

            TotalRowStr = ""
            footer = ""
            BodyStr = ""
            Dim preorderid As Integer = 0
            Try

                ' Grouped layout for ASOR with chkSuppress. Rows are taken in query order, and
                ' only the first row of each run of equal OrderID values prints the order columns.
                ' The rows after it print blanks there and fill only the shipment columns.
                If UCase(Me.Tag) = "ASOR" And chkSuppress.Checked = True Then

                    i1 = 0

                    For rowCount = 0 To dsTemp.Tables(0).Rows.Count - 1
                        ' Every record opens its own table row in both layouts.
                        BodyStr = BodyStr + "<TR bordercolordark=White  bordercolorlight=Gray>"

                        ' i1 is 0 on the first row, so that row is compared with itself and
                        ' rowCount = 0 takes this branch anyway. From then on i1 is 1 and each row
                        ' is compared with the one before. OrderIDs 5, 5, 7 print full,
                        ' continuation, full. Or evaluates both sides, but rowCount - i1 never
                        ' goes below 0.
                        If Val(dsTemp.Tables(0).Rows(rowCount - i1)("OrderID")) <> Val(dsTemp.Tables(0).Rows(rowCount)("OrderID")) Or rowCount = 0 Then
                            i1 = 1
                            For mloopCntr = 0 To dsTemp.Tables(0).Columns.Count - 1
                                Select Case Trim(dsTemp.Tables(0).Columns(mloopCntr).Caption)
                                    Case "OrderId"
                                    Case "Company"
                                        If Val(txtCompany.Tag) = 0 Then
                                            ' prestr holds the last company printed; a repeat is
                                            ' blanked unless blnNoSuppress is set. Printed names
                                            ' are cut to 15 characters.
                                            If Trim(prestr) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Or blnNoSuppress = True Then
                                                BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)), 1, 15) & "&nbsp</font></TD>"
                                                prestr = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                            Else
                                                BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            End If
                                        End If
                                    Case "Buyer"
                                        If Val(txtBuyer.Tag) = 0 Then
                                        ' Buyer, Country and Style repeats follow the supress
                                        ' check box, which is separate from chkSuppress and
                                        ' blnNoSuppress; with it off, every value is printed.
                                        If supress.Checked = True Then
                                            If Trim(presup) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Then
                                                BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)), 1, 15) & "&nbsp</font></TD>"
                                                presup = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                            Else
                                                BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            End If
                                        Else
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                        End If
                                        End If
                                    Case "Country"
                                        If supress.Checked = True Then
                                            If Trim(preorder) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Then
                                                BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                                preorder = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                            Else
                                                BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            End If
                                        Else
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                        End If
                                    Case "OrderDt", "ShipDt", "FacDelDt"
                                        ' CDate turns the stored value into a date for display. A
                                        ' DBNull or unparseable value raises and jumps to the
                                        ' catch at the end of this block, leaving the body cut
                                        ' short.
                                        BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & CDate(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    Case "TotalFOB", "FoB"
                                        BodyStr = BodyStr + "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        ' TotalFOB and FoB values both add to Totalshipval.
                                        Totalshipval = Totalshipval + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Case "Qty"
                                        ' The ordered quantity is summed into TotalShipQty, and
                                        ' the totals row prints that sum under Qty.
                                        BodyStr = BodyStr + "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        TotalShipQty = TotalShipQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Case "CancelQty"

                                        ' Non-zero cancelled quantities are shown in red, and
                                        ' every value, zero included, is added to the total.
                                        If Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) > 0 Then
                                            BodyStr = BodyStr + "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Red>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        Else
                                            BodyStr = BodyStr + "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        End If
                                        TotalCancelQty = TotalCancelQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Case "HoldQty"
                                        If Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) > 0 Then
                                            BodyStr = BodyStr + "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Red>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        Else
                                            BodyStr = BodyStr + "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        End If
                                        TotalHoldQty = TotalHoldQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Case "ShipQty"
                                        BodyStr = BodyStr + "<TD Align=Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        TotalShippedQty = TotalShippedQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Case "InvNo"
                                        BodyStr = BodyStr + "<TD Nowrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    Case "InvDt"
                                        BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    Case "Color"
                                        BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    Case "Amount"
                                        BodyStr = BodyStr + "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                        TotalAmount = TotalAmount + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Case "ColorQty"
                                        BodyStr = BodyStr + "<TD Height=23 Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        TotalColorQty = TotalColorQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Case "InvRate"
                                        BodyStr = BodyStr + "<TD Height=23 Align=Right><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    Case "Ipono"
                                        ' The Ipono column index is kept in PrevPohono so the
                                        ' OrderNo case can read the previous row's Ipono. The
                                        ' Style and OrderNo indices are kept the same way in
                                        ' PrevOrderNo and PrevSupplierID.
                                        PrevPohono = mloopCntr
                                        If Trim(prepono) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Or blnNoSuppress = True Then
                                            BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                            prepono = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        Else
                                            BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    ' Rate is printed as text and has no total.
                                    Case "Rate"
                                        BodyStr = BodyStr + "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                    Case "BalQty"
                                        ' Only a positive balance is printed as is and added to
                                        ' TotalBalQty. Zero or a negative balance, e.g. -50,
                                        ' prints 0 and stays out of the total.
                                        If Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) > 0 Then
                                            BodyStr = BodyStr + "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                            TotalBalQty = TotalBalQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        Else
                                            BodyStr = BodyStr + "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & 0 & "&nbsp</font></TD>"
                                        End If
                                    ' Both value columns add to TotalValueSum, but the totals row
                                    ' shows it only under TotalValue.
                                    Case "TotalValue", "ShippedValue"
                                        BodyStr = BodyStr + "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        TotalValueSum = TotalValueSum + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Case "Style"
                                        PrevOrderNo = mloopCntr
                                        If supress.Checked = True Then
                                            If Trim(prestyle) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Then
                                                BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                                prestyle = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                            Else
                                                BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            End If
                                        Else
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                        End If

                                    Case "OrderNo"
                                        PrevSupplierID = mloopCntr

                                        ' With blnNoSuppress every OrderNo is printed and
                                        ' remembered.
                                        If blnNoSuppress = True Then
                                            BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                            preorderno = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        Else
                                            ' OrderNo is blanked when prepono, prestyle and
                                            ' preorderno all equal the previous row's Ipono, Style
                                            ' and OrderNo; row 0 compares with itself. The stored
                                            ' indices are current only when Ipono and Style come
                                            ' before OrderNo in the columns; until then they hold
                                            ' 0 or the previous row's values. prestyle changes
                                            ' only while supress is checked.
                                            If Trim(prepono) = Trim(dsTemp.Tables(0).Rows(IIf(Val(rowCount) = 0, 0, Val(rowCount - 1)))(PrevPohono)) And Trim(prestyle) = Trim(dsTemp.Tables(0).Rows(IIf(Val(rowCount) = 0, 0, Val(rowCount - 1)))(PrevOrderNo)) And Trim(preorderno) = Trim(dsTemp.Tables(0).Rows(IIf(Val(rowCount) = 0, 0, Val(rowCount - 1)))(PrevSupplierID)) Then
                                                BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                            Else
                                                BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                                preorderno = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                            End If
                                        End If

                                    Case Else
                                        BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"

                                End Select
                                preorderid = Val(dsTemp.Tables(0).Rows(rowCount)("OrderID"))
                            Next
                        Else
                            ' Continuation rows skip the last column, OrderId in this query. Only
                            ' indexes above Count - 8 get values: the six shipment columns InvNo,
                            ' InvDt, Color, ColorQty, InvRate and Amount. Every earlier column
                            ' gets an empty cell. With 15 columns, indexes 8 to 13 are filled, 0
                            ' to 7 are blank and 14 is skipped.
                            For mloopCntr = 0 To dsTemp.Tables(0).Columns.Count - 2
                                If mloopCntr > dsTemp.Tables(0).Columns.Count - 8 Then
                                    Select Case Trim(dsTemp.Tables(0).Columns(mloopCntr).Caption)

                                        Case "InvNo"
                                            BodyStr = BodyStr + "<TD Nowrap Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        Case "InvDt"
                                            BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        Case "Color"
                                            BodyStr = BodyStr + "<TD Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        Case "Amount"
                                            BodyStr = BodyStr + "<TD align  =  Right Height=23><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                            ' Amount and ColorQty still add to their totals on
                                            ' continuation rows, so those totals cover every
                                            ' shipment line.
                                            TotalAmount = TotalAmount + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        Case "ColorQty"
                                            BodyStr = BodyStr + "<TD Height=23 Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                            TotalColorQty = TotalColorQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        Case "InvRate"
                                            BodyStr = BodyStr + "<TD Height=23 Align=Right><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"

                                    End Select

                                Else
                                    BodyStr = BodyStr + "<TD Height=23 ><font Face=Verdana Size=1 Color=Black> &nbsp;</font></TD>"
                                End If

                            Next
                            preorderid = Val(dsTemp.Tables(0).Rows(rowCount)("OrderID"))
                        End If
                        BodyStr = BodyStr + "</TR>"
                    Next
                Else


                    ' Ungrouped layout for every other case. Each row prints all its columns under
                    ' the same per-column rules, including the repeat blanking for Company, Buyer,
                    ' Country, Ipono, Style and OrderNo.
                    For rowCount = 0 To dsTemp.Tables(0).Rows.Count - 1
                        BodyStr = BodyStr + "<TR bordercolordark=White  bordercolorlight=Gray>"

                        For mloopCntr = 0 To dsTemp.Tables(0).Columns.Count - 1
                            Select Case Trim(dsTemp.Tables(0).Columns(mloopCntr).Caption)

                                Case "Company"
                                    If Val(txtCompany.Tag) = 0 Then
                                        If Trim(prestr) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Or blnNoSuppress = True Then
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)), 1, 15) & "&nbsp</font></TD>"
                                            prestr = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        Else
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    End If
                                Case "Buyer"
                                    If Val(txtBuyer.Tag) = 0 Then
                                    If supress.Checked = True Then
                                        If Trim(presup) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Then
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Mid(Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)), 1, 15) & "&nbsp</font></TD>"
                                            presup = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        Else
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    Else
                                        BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                    End If
                                    End If

                                Case "Country"
                                    If supress.Checked = True Then
                                        If Trim(preorder) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Then
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                            preorder = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        Else
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    Else
                                        BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                    End If

                                Case "OrderDt", "ShipDt", "FacDelDt"
                                    BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>" & CDate(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                Case "TotalFOB", "FoB"
                                    BodyStr = BodyStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    Totalshipval = Totalshipval + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                Case "Qty"
                                    BodyStr = BodyStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    TotalShipQty = TotalShipQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                Case "CancelQty"
                                    If Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) > 0 Then
                                        BodyStr = BodyStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Red>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    Else
                                        BodyStr = BodyStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    End If
                                    TotalCancelQty = TotalCancelQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                Case "HoldQty"
                                    If Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) > 0 Then
                                        BodyStr = BodyStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Red>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    Else
                                        BodyStr = BodyStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    End If
                                    TotalHoldQty = TotalHoldQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                Case "ShipQty"
                                    BodyStr = BodyStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    TotalShippedQty = TotalShippedQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                Case "InvNo"
                                    BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                Case "InvDt"
                                    BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                Case "Color"
                                    BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                Case "Amount"
                                    BodyStr = BodyStr + "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                    TotalAmount = TotalAmount + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                Case "ColorQty"
                                    BodyStr = BodyStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    TotalColorQty = TotalColorQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                Case "InvRate"
                                    BodyStr = BodyStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                Case "Ipono"
                                    PrevPohono = mloopCntr
                                    If Trim(prepono) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Or blnNoSuppress = True Then
                                        BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        prepono = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Else
                                        BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                    End If
                                Case "Rate"
                                    BodyStr = BodyStr + "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                Case "BalQty"
                                    If Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) > 0 Then
                                        BodyStr = BodyStr + "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                        TotalBalQty = TotalBalQty + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Else
                                        BodyStr = BodyStr + "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & 0 & "&nbsp</font></TD>"
                                    End If
                                Case "TotalValue", "ShippedValue"
                                    BodyStr = BodyStr + "<TD align  =  Right><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "</font></TD>"
                                    TotalValueSum = TotalValueSum + Val(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                Case "Style"
                                    PrevOrderNo = mloopCntr
                                    If supress.Checked = True Then
                                        If Trim(prestyle) <> Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) Then
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                            prestyle = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        Else
                                            BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        End If
                                    Else
                                        BodyStr = BodyStr + "<TD Align=Left NoWrap><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                    End If
                                Case "OrderNo"
                                    PrevSupplierID = mloopCntr
                                    If blnNoSuppress = True Then
                                        BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                        preorderno = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                    Else
                                        If Trim(prepono) = Trim(dsTemp.Tables(0).Rows(IIf(Val(rowCount) = 0, 0, Val(rowCount - 1)))(PrevPohono)) And Trim(prestyle) = Trim(dsTemp.Tables(0).Rows(IIf(Val(rowCount) = 0, 0, Val(rowCount - 1)))(PrevOrderNo)) And Trim(preorderno) = Trim(dsTemp.Tables(0).Rows(IIf(Val(rowCount) = 0, 0, Val(rowCount - 1)))(PrevSupplierID)) Then
                                            BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                        Else
                                            BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                                            preorderno = Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr))
                                        End If
                                    End If

                                Case Else
                                    BodyStr = BodyStr + "<TD><font Face=Verdana Size=1 Color=Black>" & Trim(dsTemp.Tables(0).Rows(rowCount)(mloopCntr)) & "&nbsp</font></TD>"
                            End Select
                        Next
                        BodyStr = BodyStr + "</TR>"
                    Next
                End If

                ' The totals row has one cell per column except OrderId, matching the body's
                ' column order. Columns without a total get a blank cell.
                TotalRowStr = "<TR bordercolordark=White  bordercolorlight=Gray>"
                For mloopCntr = 0 To dsTemp.Tables(0).Columns.Count - 1
                    Select Case Trim(dsTemp.Tables(0).Columns(mloopCntr).Caption)
                        Case "ShipQty"
                            TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(TotalShippedQty) & "</font></TD>"
                        Case "ColorQty"
                            TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(TotalColorQty) & "</font></TD>"
                        Case "Amount"
                            TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(TotalAmount) & "</font></TD>"
                        Case "TotalValue"
                            ' A TotalValue sum of zero or less shows as a blank cell.
                            If Val(TotalValueSum) > 0 Then
                                TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(TotalValueSum) & "</font></TD>"
                            Else
                                TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black> &nbsp;</font></TD>"
                            End If
                        Case "BalQty"
                            TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(TotalBalQty) & "</font></TD>"
                        Case "Qty"
                            TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Val(TotalShipQty) & "</font></TD>"
                        Case "CancelQty"
                            TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Red>" & Val(TotalCancelQty) & "</font></TD>"
                        Case "HoldQty"
                            TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Red>" & Val(TotalHoldQty) & "</font></TD>"
                        Case "TotalFOB"
                            ' Only a TotalFOB column shows Totalshipval, with two decimals, so
                            ' 1234.5 prints as 1234.50; a FoB column gets a blank total.
                            TotalRowStr = TotalRowStr + "<TD Align=Right><font Face=Verdana Size=1 Color=Black>" & Format(Totalshipval, "#.00") & "</font></TD>"
                        Case "OrderId"
                        Case Else
                            TotalRowStr = TotalRowStr + "<TD>&nbsp;</TD>"
                    End Select
                Next
                TotalRowStr = TotalRowStr + "</TR>"

                ' The totals row is kept as footer and also appended to the body, so it appears
                ' once above the body rows and once below them.
                footer = TotalRowStr
                BodyStr = BodyStr + TotalRowStr
                BodyStr = BodyStr + "</Table><P></P>"

                SearchChar = InStr(1, Trim(Strcond), "O")
                ' The text before "Order by" is the filter reused for the currency summary. Split
                ' is case-sensitive by default, so only that exact spelling is cut; with no Order
                ' by, the whole Strcond is used.
                arrsSearch = Split(Strcond, "Order by")

                RsVerify = Nothing
                ' The service, XML document and dataset are replaced for the currency query; the
                ' order rows are no longer needed once their HTML is built.
                ServData = New Target.WovenServ.WovenService
                GrabFields = New XmlDocument
                dsTemp = New DataSet
                sqldata = ""
                Select Case UCase(Me.Tag)
                    Case "BORC"
                        ' Each tag totals Rate times a quantity per currency. BORC and the default
                        ' case, which includes BOR, use the ordered quantity. SOR and ASOR use the
                        ' shipped quantity. POR uses the open balance: Rate 2 with Qty 1000,
                        ' ShipQty 300 and CancelQty 100 gives 2 × 600 = 1200.
                        sqldata = "select Curr,sum((Rate * Qty)) as TotalAmount from qryCountryorders where 1=1 " & arrsSearch(0) & " group by Curr"
                    Case "SOR"
                        sqldata = "select Curr,sum((Rate * ShipQty)) as TotalAmount from qrybookedorders where 1=1 " & arrsSearch(0) & " group by Curr"
                    Case "ASOR"
                        ' For ASOR the filter sits inside the EXISTS subquery so it can refer to
                        ' the D and H aliases. Each order row is counted once, however many
                        ' shipment lines it has.
                        sqldata = "select O.Curr,sum((O.Rate * O.ShipQty)) as TotalAmount from qrybookedorders O where exists (select 1 from tblshipmentDtl D,tblShipmentMst H where O.OrderId=D.OrderId And H.ShipNo=D.shipNo " & arrsSearch(0) & ") group by Curr"
                    Case "POR"
                        sqldata = "select Curr,sum((Rate * (Qty-(ShipQty+CancelQty)))) as TotalAmount from qrybookedorders where 1=1 " & arrsSearch(0) & " group by Curr"
                        ' The POR query has no alias, so every "O." in the reused filter is
                        ' removed.
                        sqldata = sqldata.Replace("O.", "")
                    Case Else
                        sqldata = "select Curr,sum((Rate * Qty)) as TotalAmount from qrybookedorders where 1=1 " & arrsSearch(0) & " group by Curr"
                End Select
                RsVerify = ServData.ExecuteQuery(sqldata).OuterXml
                Dim dsTemp2 As New XmlDocument
                dsTemp2.LoadXml(RsVerify)
                dsTemp = cnvtToDs(dsTemp2)
                ' One summary row per currency returned; nothing is added when no table comes
                ' back.
                If dsTemp.Tables.Count > 0 Then
                    DesignStr1 = DesignStr1 + "<Align = Center><Table Width  = 30% border =1 CellSpacing = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>Currency Summary"
                    DesignStr1 = DesignStr1 + "<TR bordercolordark=White  bordercolorlight=Gray><TD width = 60%> Curr </TD>"
                    DesignStr1 = DesignStr1 + "<TD Width = 40%> Amount </TR>"
                    For rowCount = 0 To dsTemp.Tables(0).Rows.Count - 1
                        With dsTemp.Tables(0).Rows(rowCount)
                            DesignStr1 = DesignStr1 + "<TR bordercolordark=White  bordercolorlight=Gray><Td width = 60%> " & Trim(.Item("Curr")) & " </Td>"
                            DesignStr1 = DesignStr1 + "<Td width = 40%> " & Trim(.Item("TotalAmount")) & " </TR>"
                        End With
                    Next
                    DesignStr1 = DesignStr1 + "</Table></Table><P></P>"
                End If
            Catch exp As Exception
                MsgBox(exp.ToString, MsgBoxStyle.Critical, "Orders")
            End Try

            ' Dir returns an empty string when the file is absent, so only an existing report is
            ' deleted.
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If

            Dim oFile As System.IO.FileStream
            ' FileMode.Create creates the file or empties an existing one.
            oFile = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", System.IO.FileMode.Create)
            Dim oWrite As System.IO.StreamWriter
            oWrite = New System.IO.StreamWriter(oFile)
            ' The write order fixes the layout: title, PrintHeader output, table start with the
            ' header row, the totals row, then the body rows with totals and table end, and
            ' finally the currency summary.
            oWrite.Write(DesignStr)

            oWrite.Write(PrintHeaderStr)

            oWrite.Write(PrintStr)
            oWrite.Write(footer)
            oWrite.Write(BodyStr)
            oWrite.Write(DesignStr1)
            ' Closing the writer flushes the text before the file is opened for display.
            oWrite.Close()
            oFile.Close()


            ' A new frmReports is opened modeless on the written file, so this method returns
            ' while the report stays open.
            Dim objFrmReports As New frmReports
            objFrmReports.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            objFrmReports.Show()
        Catch exp As Exception
            Me.Cursor = Cursors.Default
            MsgBox(exp.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

End Class
