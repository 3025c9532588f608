' Builds a character-mode purchase order for one order number and hands it to a DosPrint object
' for display. Order data comes from the WovenService client as XML and is turned into DataSets by
' GetDataSet. The function checks approval first, then reads the numbering prefix settings. It
' turns the company and supplier rows into fixed address lines and draws a box-ruled header, the
' item table, the tax rows, the net amount and the amount in words. The running total nTotal is
' shared by the item loop, the tax loop and the amount-in-words line, so the steps must stay in
' this order. Any step that fails shows a message box and returns before DisplayReport, so nothing
' is shown for that order.
Option Strict Off
Option Explicit On
Imports System.Xml
Partial Public Module modCommon

    'Others Purchase Order
    Public Function OtherPurchaseDOS(ByVal lngPoNo As Long, ByVal lngCompanyId As Long, ByVal PrePrinted As Boolean, Optional ByVal TopMargin As Integer = 6)
        Try
            Dim sTaxName1, sTaxPer1, sTaxAmt1 As String
            Dim sPoIno, Style, Po As String
            Dim sTerms As String
            Dim dtInspectionDet As DataTable
            Dim strMail As String
            Dim nTotal As Double
            Dim strError As String
            Dim objXmlElement, objXmlDocument As XmlDocument
            Dim strSql As String
            Dim Shrtitem As String
            Dim DtsAddr As DataSet
            Dim sUnitName As String
            Dim TrimApp, Teamt As String
            Dim pagecount As Integer
            Dim strAddr1, strAddr2, strCity, strState, strPinCode, strCountry, str As String
            Dim pono1 As String
            Dim prefix As Boolean
            Dim sAreaCode, striPoNo As String
            Dim dr, dr1 As DataRow

            ' A zero order number returns at once, before any service call or message.
            If lngPoNo = 0 Then Exit Function
            objXmlDocument = New System.Xml.XmlDocument

            Dim DTSPO As New DataSet
            Dim dts As New DataSet

            'TO Check it with FlagSetting for Trimapp 
            Try
                Dim objData1 As New Target.WovenServ.WovenService
                ' The join ties the order header to its company's parameter row. Column 0 is the
                ' TrimApp flag and column 1 is the Approved flag.
                strSql = "select TrimApp,Approved from TblParameters P,TblTrimPurHdr H where " & _
                         "H.CompanyId=P.CompanyId and PoNo=" & lngPoNo
                strSql = objData1.ExecuteQuery(strSql).OuterXml

                objXmlElement = New System.Xml.XmlDocument
                DTSPO = GetDataSet(strSql, "")
                ' Printing stops only when the flag is "Y" and Approved is "N"; any other pair
                ' continues. If the query returns no row, Rows(0) throws and the catch below
                ' reports it and returns.
                If DTSPO.Tables(0).Rows(0).Item(0) = "Y" Then
                    If DTSPO.Tables(0).Rows(0).Item(1) = "N" Then
                        MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical, Form.ActiveForm.Text)
                        Exit Function
                    End If
                End If

                ' The print data set is used by table position from here on: table 0 holds the
                ' company and order header, table 1 the supplier and unit, table 2 the item lines
                ' and table 3 the style rows.
                strSql = objData1.OthPurPrint(lngPoNo).OuterXml
                objXmlElement = New System.Xml.XmlDocument
                DTSPO = GetDataSet(strSql, "")
                strSql = objData1.ExecuteQuery("Select FabPoNoPrefix,TrimPoNoPrefix,FabPoCode,TrimPoCode from TBLPARAMETERS where Companyid=" & lngCompanyId).OuterXml
                dts = GetDataSet(strSql, "")
                ' Only a value that is exactly "Y" after trimming turns the prefix on; "y", blank
                ' or anything else leaves the plain PurNo.
                If Trim(dts.Tables(0).Rows(0).Item("TrimPoNoPrefix")) = "Y" Then prefix = True Else prefix = False
            Catch ex As Exception
                ' The default cursor is restored on the active form before the error is shown, and
                ' then the function returns without printing.
                Form.ActiveForm.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
                Exit Function
            End Try


            TrimApp = Val(gblParameterValue("TrimApp", Val(lngCompanyId)))
            Dim i As Integer
            Dim dt As New System.Data.DataTable
            ' Det has slots 0 to 8, of which 0 to 7 are filled below. CompAdr holds the five lines
            ' of the supplier block, 0 to 4.
            Dim Det(8), CompAdr(4) As String
            Dim LoldDet As String
            pagecount = 1

            ' Errors in this loop are swallowed, so a missing column leaves the order number and
            ' style text as far as they got. pono1 is set before this loop, so the OrderNo cell is
            ' filled even when table 3 has no rows.
            Try
                If Not (DTSPO.Tables.Count = 0) Then
                    ' With the prefix on, the number reads code/PurNo; for example, TrimPoCode "TP"
                    ' and PurNo 125 give "TP/125".
                    If prefix = True Then
                        pono1 = Trim(dts.Tables(0).Rows(0).Item("TrimPoCode")) & "/" & Trim(DTSPO.Tables(0).Rows(0).Item("PurNo"))
                    Else
                        pono1 = Trim(DTSPO.Tables(0).Rows(0).Item("PurNo"))
                    End If
                    For i = 0 To DTSPO.Tables(3).Rows.Count - 1
                        dr = DTSPO.Tables(3).Rows(i)
                        ' Each style is appended with a trailing comma, so styles "A" and "B" give
                        ' "A,B,".
                        Style = Style & Trim(dr("Style")) & ","
                        ' Val makes IPONO numeric before it is joined, so a stored "0012" is added
                        ' as 12.
                        striPoNo = striPoNo & Val(dr("IPONO")) & ","
                        dr = Nothing
                    Next
                End If
            Catch ex As Exception
            End Try

            If Not (DTSPO.Tables.Count = 0) Then
                dr = DTSPO.Tables(0).Rows(0)
                ' Company details come from row 0 of table 0. Det(0) to Det(3) become the left
                ' column of the heading and Det(4) to Det(7) the right column.
                Det(0) = Trim(dr("Company"))

                Det(1) = Trim(dr("Addr1"))
                ' A part gets its comma only when the text built so far is non-empty, so a blank
                ' Addr1 gives "Addr2,Area" with no leading comma. A blank later part still adds
                ' its comma, so Addr1 "12 Main" with a blank Addr2 becomes "12 Main," before Area
                ' is added.
                If Det(1).Length <> 0 Then
                    Det(1) = Det(1) & "," & Trim(dr("Addr2"))
                Else : Det(1) = Trim(dr("Addr2"))
                End If
                If Det(1).Length <> 0 Then
                    Det(1) = Det(1) & "," & Trim(dr("Area"))
                Else : Det(1) = Trim(dr("Area"))
                End If
                ' City, state and pin are joined as "City,state - pin"; for example "Chennai",
                ' "TN" and "600001" give "Chennai,TN - 600001".
                Det(2) = Trim(dr("City"))
                If Det(2).Length <> 0 Then
                    Det(2) = Det(2) & "," & Trim(dr("state"))
                Else : Det(2) = Trim(dr("state"))
                End If
                If Det(2).Length <> 0 Then
                    Det(2) = Det(2) & " - " & Trim(dr("PinCode"))
                Else : Det(2) = Trim(dr("PinCode"))
                End If
                Det(3) = "Phone : " & Trim(dr("Tel")) & "  Fax : " & Trim(dr("Fax"))
                Det(4) = "TNGST : " & Trim(dr("STAXNO"))
                Det(5) = "CST : " & Trim(dr("CTAXNO"))
                Det(6) = "AreaCode : " & Trim(dr("AreaCode"))
                Det(7) = "Pan No : " & Trim(dr("PanNo"))
                dr = Nothing
            End If


            If Not (DTSPO.Tables.Count = 0) Then
                ' Supplier lines come from row 0 of table 1. Each blank and non-blank combination
                ' of Addr1 and Addr2 is handled apart, so neither leaves a stray comma. Area is
                ' still appended whenever either address line is present, even when Area is blank.
                dr1 = DTSPO.Tables(1).Rows(0)
                CompAdr(0) = "Supplier : "
                CompAdr(1) = Trim(dr1("AccName"))
                strAddr1 = Trim(dr1("Addr1"))
                strAddr2 = Trim(dr1("Addr2"))
                If Len(strAddr1.Trim) = 0 And Len(strAddr2.Trim) = 0 Then
                    If Len(Trim(dr1("Area"))) = 0 Then
                        CompAdr(2) = ""
                    Else : CompAdr(2) = Trim(dr1("Area"))
                    End If
                ElseIf Len(strAddr2.Trim) = 0 Then
                    CompAdr(2) = Trim(dr1("Addr1")) & "," & Trim(dr1("Area"))
                ElseIf Len(strAddr1.Trim) = 0 Then
                    CompAdr(2) = Trim(dr1("Addr2")) & "," & Trim(dr1("Area"))
                Else : CompAdr(2) = Trim(dr1("Addr1")) & "," & Trim(dr1("Addr2")) & "," & Trim(dr1("Area"))
                End If
                strCity = Trim(dr1("City"))
                strState = Trim(dr1("State"))
                ' City and State are handled the same way, with Country taking the place of Area.
                ' When both are blank, only Country is used, or an empty line.
                If Len(strCity.Trim) = 0 And Len(strState.Trim) = 0 Then
                    If Len(Trim(dr1("Country"))) = 0 Then
                        CompAdr(3) = ""
                    Else
                        CompAdr(3) = Trim(dr1("Country"))
                    End If

                ElseIf Len(strState.Trim) = 0 Then
                    CompAdr(3) = Trim(dr1("City")) & "," & Trim(dr1("Country"))
                ElseIf Len(strCity.Trim) = 0 Then
                    CompAdr(3) = Trim(dr1("State")) & "," & Trim(dr1("Country"))
                Else : CompAdr(3) = Trim(dr1("City")) & "," & Trim(dr1("State")) & "," & Trim(dr1("Country"))
                End If
                CompAdr(4) = "Tel : " & Trim(dr1("Tel")) & ",Fax : " & Trim(dr1("Fax"))
                dr1 = Nothing
                ' Blank lines are closed up so the printed block has no gaps. For example, a blank
                ' CompAdr(2) with CompAdr(3) "Delhi,India" moves that text to row 2, moves Tel/Fax
                ' to row 3 and leaves row 4 empty.
                If CompAdr(2) = "" Then
                    If CompAdr(3) = "" Then
                        CompAdr(2) = CompAdr(4)
                        CompAdr(3) = ""
                        CompAdr(4) = ""
                    Else
                        CompAdr(2) = CompAdr(3)
                        CompAdr(3) = CompAdr(4)
                        CompAdr(4) = ""
                    End If
                ElseIf CompAdr(3) = "" Then
                    CompAdr(3) = CompAdr(4)
                    CompAdr(4) = ""
                End If
            End If


            dr = DTSPO.Tables(0).Rows(0)
            ' The PoType code is copied for the Type cell, and "O" is shown as "Others". Any other
            ' code leaves Teamt unset.
            If Trim(dr.Item("PoType")) = "Regular" Then
                Teamt = "Regular"
            ElseIf Trim(dr.Item("PoType")) = "Combine" Then
                Teamt = "Combine"
            ElseIf Trim(dr.Item("PoType")) = "General" Then
                Teamt = "General"
            ElseIf Trim(dr.Item("PoType")) = "Process" Then
                Teamt = "Process"
            ElseIf Trim(dr.Item("PoType")) = "O" Then
                Teamt = "Others"
            End If
            ' CDate throws on a blank or non-date Deldt, and the outer catch reports it. The date
            ' text follows the current culture.
            Shrtitem = "Del.Date : " & CDate(Trim(dr.Item("Deldt")))
            sTerms = "Terms Payment : " & Trim(dr.Item("FTerms"))
            sUnitName = "Despatch : " & Trim(dr.Item("FMode"))
            ' The destination unit is read from the supplier table (table 1), not the header.
            Po = "Dest : " & Trim(DTSPO.Tables(1).Rows(0).Item("UnitName"))
            sPoIno = "Buyer Order No./Date " & Trim(pono1)
            Style = "Style " & Trim(Style)
            dr = Nothing

            ' Page settings are 79 columns by 72 lines with page numbers. The 2-column, 40-wide
            ' defaults are replaced before each table is printed.
            Dim rptDoc1 As New DosPrint
            Dim margin As Integer = 0

            rptDoc1.LeftMargin = 2
            rptDoc1.TopMargin = 1
            rptDoc1.BottomMargin = 1
            rptDoc1.PageHeight = 72
            rptDoc1.AllowPageNo = True
            rptDoc1.PageWidth = 79
            rptDoc1.TableColumnCount = 2
            rptDoc1.AllColumnWidth = 40
            rptDoc1.AllColumnAlignment = DosPrint.Align.Left

            rptDoc1.Tab(rptDoc1.LeftMargin)
            ' Pre-printed stationery only gets the blank top lines. Plain paper gets the title and
            ' up to four company lines.
            If PrePrinted Then
                rptDoc1.NewLine(TopMargin)
            Else
                rptDoc1.CapsLock = True
                rptDoc1.NewLine(1)
                rptDoc1.Tab(rptDoc1.LeftMargin)
                rptDoc1.PrintString("PURCHASE ORDER", 80, DosPrint.Align.Centre, " ")
                rptDoc1.NewLine(1)
                ' Each company line i is paired with Det(4+i) in a 30-wide cell to its right. When
                ' Det(i) is empty, the whole line is skipped, including its right-hand text.
                ' CapsLock stays on for the title and company name and is turned off before
                ' Det(4).
                For i = 0 To 3
                    If Not (Det(i).Length = 0) Then
                        rptDoc1.NewLine(1)
                        rptDoc1.Tab(rptDoc1.LeftMargin)
                        rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
                        rptDoc1.PrintString(Det(i), 50, DosPrint.Align.Left, " ")
                        If i = 0 Then
                            rptDoc1.CapsLock = False
                            rptDoc1.PrintString(Det(4), 30, DosPrint.Align.Left, " ")
                        ElseIf i = 1 Then
                            rptDoc1.PrintString(Det(5), 30, DosPrint.Align.Left, " ")
                        ElseIf i = 2 Then
                            rptDoc1.PrintString(Det(6), 30, DosPrint.Align.Left, " ")
                        ElseIf i = 3 Then
                            rptDoc1.PrintString(Det(7), 30, DosPrint.Align.Left, " ")
                        End If
                    End If
                Next
                rptDoc1.NewLine(1)
            End If


            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            ' The header box uses cells 32, 10, 10 and 21 wide, joined by T pieces. Every rule in
            ' this report passes the same second argument to DrawLine.
            rptDoc1.Rawdata(rptDoc1.CharCons.TopLeft)

            rptDoc1.DrawLine(32, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.Tshape)
            rptDoc1.DrawLine(10, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.Tshape)
            rptDoc1.DrawLine(10, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.Tshape)
            rptDoc1.DrawLine(21, 45)

            rptDoc1.Rawdata(rptDoc1.CharCons.TopRight)
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.PrintString(CompAdr(0), 32, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            ' These labels pass width 0 and are padded by hand to 10, 10 and 21 characters so they
            ' line up with the rules above.
            rptDoc1.PrintString("OrderNo   ", 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.PrintString(" Type     ", 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.PrintString(" Dated               ", 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

            ' The left cell is filled with blanks so the right-hand cells can carry a separator
            ' rule on this line.
            rptDoc1.PrintString(Space(30), 32, DosPrint.Align.Left, " ")

            rptDoc1.Rawdata(rptDoc1.CharCons.LeftT)
            rptDoc1.DrawLine(10, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
            rptDoc1.DrawLine(10, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
            rptDoc1.DrawLine(21, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.RightT)

            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

            ' The supplier name and order number print with CapsLock on, which is turned off again
            ' before the Type cell.
            rptDoc1.CapsLock = True
            rptDoc1.PrintString(CompAdr(1), 32, DosPrint.Align.Left, " ")

            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.PrintString(pono1, 10, DosPrint.Align.Left, " ")
            rptDoc1.CapsLock = False
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.PrintString(Teamt, 10, DosPrint.Align.Left, " ")

            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            ' Under Option Strict Off, the trimmed PoDt text is converted to Date implicitly. A
            ' value that cannot be read as a date throws into the outer catch.
            Dim dtdel As Date = Trim(DTSPO.Tables(0).Rows(0).Item("PoDt"))
            rptDoc1.PrintString(dtdel.ToShortDateString(), 21, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

            rptDoc1.PrintString(CompAdr(2), 32, DosPrint.Align.Left, " ")

            rptDoc1.Rawdata(rptDoc1.CharCons.LeftT)
            rptDoc1.DrawLine(10, 45)
            ' InvertedT ends the divider between OrderNo and Type. 10 + 1 + 10 = 21, so the next
            ' row splits the 43-wide area into two 21-wide cells, and the Plus sits on the divider
            ' they share.
            rptDoc1.Rawdata(rptDoc1.CharCons.InvertedT)
            rptDoc1.DrawLine(10, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
            rptDoc1.DrawLine(21, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.RightT)
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

            rptDoc1.PrintString(CompAdr(3), 32, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            ' The delivery date and payment terms fill the two 21-wide cells set up by the rule
            ' above.
            rptDoc1.PrintString(Shrtitem, 21, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

            rptDoc1.PrintString(sTerms, 21, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")

            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.PrintString(CompAdr(4), 32, DosPrint.Align.Left, " ")

            rptDoc1.Rawdata(rptDoc1.CharCons.LeftT)
            ' Two 21-wide segments keep the same split for the Despatch and Dest row that follows.
            rptDoc1.DrawLine(21, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
            rptDoc1.DrawLine(21, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.RightT)
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

            rptDoc1.PrintString(Space(34), 32, DosPrint.Align.Left, " ")

            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

            rptDoc1.PrintString(sUnitName, 21, DosPrint.Align.Left, " ")

            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.PrintString(Po, 21, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            ' The bottom edge closes the 32, 21 and 21 cells, with InvertedT under each divider.
            rptDoc1.Rawdata(rptDoc1.CharCons.BottomLeft)
            rptDoc1.DrawLine(32, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.InvertedT)
            rptDoc1.DrawLine(21, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.InvertedT)
            rptDoc1.DrawLine(21, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.BottomRight)

            rptDoc1.NewLine(2)

            rptDoc1.Tab(rptDoc1.LeftMargin)
            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.PrintString(" Dear Sir/Madam,", 0, DosPrint.Align.Left, " ")
            rptDoc1.NewLine(1)

            rptDoc1.Tab(rptDoc1.LeftMargin)
            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.PrintString(" Please arrange to supply the following materials as Per details given below:", 0, DosPrint.Align.Left, " ")

            dtInspectionDet = New DataTable
            ' The item lines are copied out of table 2, and the loop below reads from this copy.
            dtInspectionDet = DTSPO.Tables(2).Copy()


            ' The item table has seven columns that are 4, 15, 15, 6, 8, 10 and 12 wide. Serial,
            ' Item and Description wrap, the numeric columns are right-aligned, and Rate and
            ' Amount are set to 3 and 2 decimals.
            rptDoc1.TableColumnCount = 7
            rptDoc1.ColumnWrap(0) = True
            rptDoc1.ColumnWrap(1) = True
            rptDoc1.ColumnWrap(2) = True
            rptDoc1.ColumnDecimalDigits(4) = 3
            rptDoc1.ColumnDecimalDigits(6) = 2
            rptDoc1.ColumnAlignment(3) = DosPrint.Align.Right
            rptDoc1.ColumnAlignment(4) = DosPrint.Align.Right
            rptDoc1.ColumnAlignment(6) = DosPrint.Align.Right
            rptDoc1.SummaryFields = New Integer() {6}

            rptDoc1.ColumnWidth(0) = 4
            rptDoc1.ColumnWidth(1) = 15
            rptDoc1.ColumnWidth(2) = 15
            rptDoc1.ColumnWidth(3) = 6
            rptDoc1.ColumnWidth(4) = 8
            rptDoc1.ColumnWidth(5) = 10
            rptDoc1.ColumnWidth(6) = 12
            rptDoc1.NewLine(1)

            rptDoc1.Tab(rptDoc1.LeftMargin)
            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.PrintTableTopBorder()
            rptDoc1.NewLine(1)

            rptDoc1.Tab(rptDoc1.LeftMargin)
            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.PrintItem(New String() {"S.No", "Item", "Description", "Qty", "Rate", "Unit", "Amount"}, -1)
            rptDoc1.NewLine(1)

            rptDoc1.Tab(rptDoc1.LeftMargin)
            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.PrintTableClosingHeader()

            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)
            For j As Integer = 0 To dtInspectionDet.Rows.Count - 1
                dr = dtInspectionDet.Rows(j)
                rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
                ' The serial number comes from j + 1. Quantity and amount use two decimals and
                ' rate uses three, so nQty 5, nRate 12.5 and Amount 62.5 print as "5.00", "12.500"
                ' and "62.50".
                rptDoc1.PrintItem(New String() {Val(j + 1), Trim(dr("Type")), Trim(dr("ItemDesc")), Format(Val(dr("nQty")), "#0.00"), Format(Val(dr("nRate")), "#0.000"), Trim(dr("Unit")), Format(Val(dr("Amount")), "#0.00")}, -1)
                ' nTotal adds the unrounded amount of each line. The same variable later takes the
                ' tax amounts, so its value changes after the Total row.
                nTotal = nTotal + Val(dr("Amount"))
                rptDoc1.NewLine(1)
                rptDoc1.Tab(rptDoc1.LeftMargin)
                dr = Nothing
            Next
            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.CloseTable()

            ' The footer widths match the item table. 4+1+15+1+15+1+6+1+8 = 52 covers the first
            ' five columns, and 10 and 12 match Unit and Amount.
            rptDoc1.TableColumnCount = 3
            rptDoc1.ColumnDecimalDigits(2) = 2
            rptDoc1.ColumnAlignment(2) = DosPrint.Align.Right
            rptDoc1.ColumnWidth(0) = 52
            rptDoc1.ColumnWidth(1) = 10
            rptDoc1.ColumnWidth(2) = 12

            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)
            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.CapsLock = True
            ' At this point the Total row shows the item amounts only.
            rptDoc1.PrintItem(New String() {" ", "Total", Format(Val(nTotal), "#0.00")}, -1)
            rptDoc1.CapsLock = False
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")

            ' This separator repeats the 52, 10 and 12 segments so each tax row sits inside the
            ' same grid.
            rptDoc1.Rawdata(rptDoc1.CharCons.LeftT)
            rptDoc1.DrawLine(52, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
            rptDoc1.DrawLine(10, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
            rptDoc1.DrawLine(12, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.RightT)
            Try

                Dim objData2 As New Target.WovenServ.WovenService
                Dim odataset1 As New DataSet
                ' Tax rows are fetched by order number. When no table or row comes back, the loop
                ' is skipped and NetAmt equals the item total.
                strSql = objData2.PoTaxDetRet(lngPoNo).OuterXml
                objXmlDocument = New System.Xml.XmlDocument
                odataset1 = GetDataSet(strSql, "")
                If Not (odataset1.Tables.Count = 0) Then
                    If odataset1.Tables(0).Rows.Count > 0 Then
                        For i = 0 To odataset1.Tables(0).Rows.Count - 1
                            dr = odataset1.Tables(0).Rows(i)
                            sTaxName1 = Trim(dr("TaxName1"))
                            sTaxPer1 = Format(Val(dr("TaxPer1")), "#0.00")
                            sTaxAmt1 = Format(Val(dr("TaxAmt1")), "#0.00")
                            ' Each tax row always prints its first tax and adds it to nTotal. For
                            ' example, items of 1000 with TaxAmt1 50 and TaxAmt2 20 give a NetAmt
                            ' of 1070.
                            nTotal = nTotal + Val(dr("TaxAmt1"))
                            rptDoc1.NewLine(1)
                            rptDoc1.Tab(rptDoc1.LeftMargin)

                            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
                            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

                            ' The tax name is right-aligned in the 52-wide cell so it sits next to
                            ' the percentage column.
                            rptDoc1.PrintString(sTaxName1, 52, DosPrint.Align.Right, " ")

                            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                            rptDoc1.PrintString(sTaxPer1, 10, DosPrint.Align.Right, " ")

                            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                            rptDoc1.PrintString(sTaxAmt1, 12, DosPrint.Align.Right, " ")
                            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                            rptDoc1.NewLine(1)
                            rptDoc1.Tab(rptDoc1.LeftMargin)

                            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")

                            rptDoc1.Rawdata(rptDoc1.CharCons.LeftT)
                            rptDoc1.DrawLine(52, 45)
                            rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
                            rptDoc1.DrawLine(10, 45)
                            rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
                            rptDoc1.DrawLine(12, 45)
                            rptDoc1.Rawdata(rptDoc1.CharCons.RightT)
                            ' The second tax is printed and added only when TaxName2 has any
                            ' length.
                            If Len(dr("TaxName2")) <> 0 Then
                                sTaxName1 = Trim(dr("TaxName2"))
                                sTaxPer1 = Format(Val(dr("TaxPer2")), "#0.00")
                                sTaxAmt1 = Format(Val(dr("TaxAmt2")), "#0.00")
                                nTotal = nTotal + Val(dr("TaxAmt2"))
                                rptDoc1.NewLine(1)
                                rptDoc1.Tab(rptDoc1.LeftMargin)

                                rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
                                rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)

                                rptDoc1.PrintString(sTaxName1, 52, DosPrint.Align.Right, " ")

                                rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                                rptDoc1.PrintString(sTaxPer1, 10, DosPrint.Align.Right, " ")

                                rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                                rptDoc1.PrintString(sTaxAmt1, 12, DosPrint.Align.Right, " ")
                                rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                                rptDoc1.NewLine(1)
                                rptDoc1.Tab(rptDoc1.LeftMargin)

                                rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")

                                rptDoc1.Rawdata(rptDoc1.CharCons.LeftT)
                                rptDoc1.DrawLine(52, 45)
                                rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
                                rptDoc1.DrawLine(10, 45)
                                rptDoc1.Rawdata(rptDoc1.CharCons.Plus)
                                rptDoc1.DrawLine(12, 45)
                                rptDoc1.Rawdata(rptDoc1.CharCons.RightT)
                            End If
                            dr = Nothing
                        Next
                    End If
                End If

                rptDoc1.NewLine(1)
                rptDoc1.Tab(rptDoc1.LeftMargin)

                rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
                rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                ' A width of 0 prints the 52 spaces exactly, which keeps the empty first cell of
                ' the NetAmt row.
                rptDoc1.PrintString(Space(52), 0, DosPrint.Align.Left, " ")
                rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                rptDoc1.CapsLock = True
                rptDoc1.PrintString("NetAmt", 10, DosPrint.Align.Left, " ")
                rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                rptDoc1.PrintString(Format(Val(nTotal), "#0.00"), 12, DosPrint.Align.Right, " ")
                rptDoc1.CapsLock = False
                rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
                rptDoc1.NewLine(1)
                rptDoc1.Tab(rptDoc1.LeftMargin)

                rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")

                rptDoc1.CloseTable()
            Catch exp As Exception
                ' A failure in the tax section shows the message and returns before DisplayReport,
                ' so nothing is shown.
                MsgBox(exp.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
                Exit Function
            End Try
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            ' The 76-wide box is 52 + 1 + 10 + 1 + 12, so its edges line up with the table above.
            rptDoc1.Rawdata(rptDoc1.CharCons.TopLeft)
            rptDoc1.DrawLine(76, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.TopRight)
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            ' The amount in words uses nTotal after taxes, so it matches the NetAmt cell.
            rptDoc1.PrintString(RupeeInWord(nTotal, "Rupees"), 76, DosPrint.Align.Left, " ")

            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.LeftT)
            rptDoc1.DrawLine(76, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.RightT)

            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            ' Only the label is printed; the remarks line is left for handwriting.
            rptDoc1.PrintString("Remarks :", 76, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.Vertical)
            rptDoc1.NewLine(1)
            rptDoc1.Tab(rptDoc1.LeftMargin)

            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.Rawdata(rptDoc1.CharCons.BottomLeft)
            rptDoc1.DrawLine(76, 45)
            rptDoc1.Rawdata(rptDoc1.CharCons.BottomRight)
            rptDoc1.NewLine(3)

            rptDoc1.Tab(rptDoc1.LeftMargin)
            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            ' The left text fills 52 columns and "For " plus the company name is right-aligned in
            ' 25. 52 + 25 = 77, the same width as the signatory line below, so their right edges
            ' line up.
            rptDoc1.PrintString("Accessories Manager" & Space(9) & "Suppliers Confirmation" & Space(9), 52, DosPrint.Align.Left, " ")
            rptDoc1.CapsLock = True
            rptDoc1.PrintString("For " & Det(0), 25, DosPrint.Align.Right, " ")
            rptDoc1.CapsLock = False

            rptDoc1.NewLine(2)
            rptDoc1.Tab(rptDoc1.LeftMargin)
            rptDoc1.PrintString(Space(margin), 0, DosPrint.Align.Left, " ")
            rptDoc1.PrintString("Authorized Signatory", 77, DosPrint.Align.Right, " ")

            ' The report is shown only after every section has printed without an exception.
            rptDoc1.DisplayReport(1)

        Catch ex As Exception
            ' Any other failure in building the report is shown as a message box, and nothing is
            ' displayed.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Purchase Order Report")
        End Try
    End Function

End Module
