' Builds and shows a boxed, text-mode purchase order for one trim purchase order number. It first
' checks an approval flag, then reads from the WovenService web service the order header, item
' lines, style rows, the company's prefix settings and the tax rows, each turned into a DataSet by
' GetDataSet. The company and supplier details are folded into two string arrays, which a DosPrint
' object then lays out with the header box, item table, tax rows, net amount, amount in words and
' signature lines. The running total dblTotal carries the item amounts, then adds each tax, and is
' printed both in figures and in words. Most failures show a message box and leave the function
' before DisplayReport is reached.
Imports Microsoft.Win32
Imports System.Data.SqlClient
Imports System.Math
Imports System.Type
Imports IsstControls
Imports System.Security.Cryptography
Imports System.Web.Services
Imports System.Web.Mail
Imports System.Web
Imports System.Xml
Imports System.ComponentModel
Imports System.Web.Services.Protocols
Imports IsstNumberintoWords

Partial Public Module modCommon

#Region "Purchase"

#Region "Purchase Trim Order"
    ''' <summary>
    ''' PrePrinted chooses between skipping TopMargin blank lines (default 6) and printing the title
    ''' and company block itself; lngCompanyId is used only for the prefix parameters, not to find
    ''' the order.
    ''' </summary>
    Function PrintPurchaseDOS(ByVal lngPoNo As Long, ByVal lngCompanyId As Long, ByVal PrePrinted As Boolean, Optional ByVal TopMargin As Integer = 6)
        Dim Strval As String
        Dim PoNo, BillAddr, ConsigneeAddr, strdt, BoNo As String
        Dim clsds As DataSet
        Dim dblTotal As Double
        Try
            ' A zero order number means there is nothing to print, so the function returns before
            ' any service call is made.
            If lngPoNo = 0 Then Exit Function
            Dim PrintXML As New XmlDocument
            Dim GenDs As New DataSet
            Dim PoBasic As String = ""
            Dim CompPoSno As String

            Dim FabPo As Boolean

            Dim FabPrefix, TrimPrefix, FabCode, TrimCode As String

            Dim ds As New DataSet

            Try
                Dim objGen As New WovenServ.WovenService
                ' Joins the parameters row to the order header by company, so the approval setting
                ' comes from the order's own company rather than from lngCompanyId.
                Strval = objGen.ExecuteQuery("select TrimApp,Approved from TblParameters P,TblTrimPurHdr H where H.CompanyId=P.CompanyId and PoNo=" & lngPoNo).OuterXml
                Dim ReadXML1 As New XmlDocument
                ' GenDs first holds this one-row approval result and is then replaced by the print
                ' data, so nothing below reads the approval columns.
                GenDs = GetDataSet(Strval, "")
                ' Printing is blocked only when approval is enforced ("Y") and the order is marked
                ' "N"; any other flag value lets it through. If the query returns no row, Rows(0)
                ' throws and the catch below shows the message instead.
                If GenDs.Tables(0).Rows(0).Item(0) = "Y" Then
                    If GenDs.Tables(0).Rows(0).Item(1) = "N" Then
                        MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Form.ActiveForm.Text)
                        Exit Function
                    End If
                End If

                objGen = New WovenServ.WovenService

                ' The rest of the function reads the tables of this result by position: table 0
                ' holds the single header row, table 1 the item lines and table 3 the Style and
                ' IPONO rows.
                Strval = objGen.TrimPurchasePrint(lngPoNo).OuterXml

                Dim ReadXML As New XmlDocument
                GenDs = GetDataSet(Strval, "")

                Strval = objGen.ExecuteQuery("Select FabPoNoPrefix,TrimPoNoPrefix,FabPoCode,TrimPoCode from TBLPARAMETERS where Companyid=" & lngCompanyId).OuterXml

                ds = GetDataSet(Strval, "")


                ' FabPo follows the TrimPoNoPrefix flag here; when it is "Y" the printed order
                ' number gets the TrimPoCode prefix. Any other value, including a blank, leaves
                ' the bare PurNo.
                If Trim(ds.Tables(0).Rows(0)("TrimPoNoPrefix")) = "Y" Then
                    FabPo = True
                Else
                    FabPo = False
                End If

            Catch ex As Exception
                ' The cursor is reset before the message box, because Exit Function skips every
                ' later step.
                Form.ActiveForm.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Form.ActiveForm.Text)
                Exit Function
            End Try

            Dim strTrimApp As String = Val(gblParameterValue("TrimApp", Val(lngCompanyId)))

            Dim ProductionObservation, ProductionObs As System.Data.DataTable

            ProductionObservation = New DataTable


            Dim Row As DataRow

            Dim strFields(8) As String

            ' Index 0 is the caption, 1 the vendor name, and 2 to 4 the address, city and phone
            ' lines, which get shifted up further down so the supplier box has no blank gap.
            Dim strFields1(4) As String
            Dim i As Integer

            Dim sName, sAddr As String



            Dim j As Integer
            Dim strbo As String
            Dim stPoNo As String

            i = 1

            Try
                If GenDs.Tables.Count <> 0 Then
                    ' Every row of table 3 adds its Style to the style line with no separator, and
                    ' its IPONO with a trailing comma. The order number depends only on table 0,
                    ' so it is set once before the loop, even when table 3 has no rows.

                    If FabPo = True Then
                        ' With TrimPoCode "TP" and PurNo "125" the order number becomes "TP/125";
                        ' without the flag it is just "125".
                        stPoNo = Trim(ds.Tables(0).Rows(0)("TrimPoCode")) & "/" & Trim(GenDs.Tables(0).Rows(0)("PurNo"))
                    Else
                        stPoNo = Trim(GenDs.Tables(0).Rows(0)("PurNo"))
                    End If

                    ' When the service returns fewer than four tables, strbo and CompPoSno stay
                    ' Nothing, and Trim later turns them into empty strings, so the B.O No and
                    ' Style cells show only their labels.
                    If GenDs.Tables.Count > 3 Then
                        For Each Row In GenDs.Tables(3).Rows

                            CompPoSno = CompPoSno + Trim(Row("Style").ToString)
                            ' Val turns IPONO into a number before it is appended, so "0045"
                            ' prints as 45 and text that is not numeric prints as 0. Values 12 and
                            ' 15 give "12,15,", and the trailing comma is removed when BoNo is
                            ' built.
                            strbo = strbo & CStr(Val(Row("IPONO")))
                            strbo = strbo & ","
                            Row = Nothing
                        Next
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Form.ActiveForm.Text)
                Exit Function
            End Try


            If GenDs.Tables.Count <> 0 Then
                Row = GenDs.Tables(0).Rows(0)

                ' Each address part is joined with a comma only when text has already been
                ' gathered, so a blank Addr1 with Addr2 "Main St" gives "Main St" with no leading
                ' comma; a blank part after filled ones still leaves its comma.
                strFields(0) = Trim(Row.Item("Company"))
                strFields(1) = Trim(Row.Item("Addr1"))
                If strFields(1).Length <> 0 Then
                    strFields(1) = strFields(1) & "," & Trim(Row.Item("Addr2"))
                Else
                    strFields(1) = Trim(Row.Item("Addr2"))
                End If
                If strFields(1).Length <> 0 Then
                    strFields(1) = strFields(1) & "," & Trim(Row.Item("Area"))
                Else
                    strFields(1) = Trim(Row.Item("Area"))
                End If
                ' With City "Chennai", state "TN" and PinCode "600001" the line becomes
                ' "Chennai,TN - 600001"; with City and state blank it is just the pin code.
                strFields(2) = Trim(Row.Item("City"))
                If strFields(2).Length <> 0 Then
                    strFields(2) = strFields(2) & "," & Trim(Row.Item("state"))
                Else
                    strFields(2) = Trim(Row.Item("state"))
                End If
                If strFields(2).Length <> 0 Then
                    strFields(2) = strFields(2) & " - " & Trim(Row.Item("PinCode"))
                Else
                    strFields(2) = Trim(Row.Item("PinCode"))
                End If

                ' The Phone and Fax labels are always written, so this entry is never empty and
                ' the loop below always prints it.
                strFields(3) = "Phone : " & Trim(Row.Item("Tel")) & "  Fax : " & Trim(Row.Item("Fax"))

                strFields(4) = "TNGST : " & Trim(Row.Item("STAXNO"))
                strFields(5) = "CST : " & Trim(Row.Item("CTAXNO"))
                strFields(6) = "AreaCode : " & Trim(Row.Item("AreaCode"))
                strFields(7) = "Pan No : " & Trim(Row.Item("PanNo"))

                Row = Nothing
            End If

            If GenDs.Tables.Count <> 0 Then
                Row = GenDs.Tables(0).Rows(0)

                strFields1(0) = "Supplier : "
                strFields1(1) = Trim(Row.Item("Vendor"))
                ' sAddr and sName are only temporaries here, holding GAddr1 and GAddr2 and later
                ' GCity and GState. With GAddr1 "12 Rd", GAddr2 blank and GArea "Hosur" the line
                ' is "12 Rd,Hosur"; GArea is appended with its comma even when blank.
                sAddr = Trim(Row.Item("GAddr1"))
                sName = Trim(Row.Item("GAddr2"))
                If Len(sAddr.Trim) = 0 And Len(sName.Trim) = 0 Then
                    If Len(Trim(Row.Item("GArea"))) = 0 Then
                        strFields1(2) = ""
                    Else
                        strFields1(2) = Trim(Row.Item("GArea"))
                    End If
                Else
                    If Len(sName.Trim) = 0 Then
                        strFields1(2) = Trim(Row.Item("GAddr1")) & "," & Trim(Row.Item("GArea"))
                    ElseIf Len(sAddr.Trim) = 0 Then
                        strFields1(2) = Trim(Row.Item("GAddr2")) & "," & Trim(Row.Item("GArea"))
                    Else
                        strFields1(2) = Trim(Row.Item("GAddr1")) & "," & Trim(Row.Item("GAddr2")) & "," & Trim(Row.Item("GArea"))
                    End If
                End If
                ' Same rule as the street line: with GCity "Tirupur", GState blank and GCountry
                ' "India" the line is "Tirupur,India".
                sAddr = Trim(Row.Item("GCity"))
                sName = Trim(Row.Item("GState"))
                If Len(sAddr.Trim) = 0 And Len(sName.Trim) = 0 Then
                    If Len(Trim(Row.Item("GCountry"))) = 0 Then
                        strFields1(3) = ""
                    Else
                        strFields1(3) = Trim(Row.Item("GCountry"))
                    End If
                Else
                    If Len(sName.Trim) = 0 Then
                        strFields1(3) = Trim(Row.Item("GCity")) & "," & Trim(Row.Item("GCountry"))
                    ElseIf Len(sAddr.Trim) = 0 Then
                        strFields1(3) = Trim(Row.Item("GState")) & "," & Trim(Row.Item("GCountry"))
                    Else
                        strFields1(3) = Trim(Row.Item("GCity")) & "," & Trim(Row.Item("GState")) & "," & Trim(Row.Item("GCountry"))
                    End If
                End If
                strFields1(4) = "Tel : " & Trim(Row.Item("GTel")) & ",Fax : " & Trim(Row.Item("GFax"))

                Row = Nothing
                If strFields1(2) = "" Then
                    If strFields1(3) = "" Then
                        strFields1(2) = strFields1(4)
                        strFields1(3) = ""
                        strFields1(4) = ""
                    Else
                        strFields1(2) = strFields1(3)
                        strFields1(3) = strFields1(4)
                        strFields1(4) = ""
                    End If
                Else
                    If strFields1(3) = "" Then
                        strFields1(3) = strFields1(4)
                        strFields1(4) = ""
                    End If
                End If

            End If

            ' This read is outside the table-count checks, so an empty result throws here and is
            ' handled by the outermost catch.
            Row = GenDs.Tables(0).Rows(0)

            ' Only these five type names are copied; any other PoType leaves PoBasic as "" and the
            ' Type cell prints blank.
            If Trim(Row("PoType")) = "Regular" Then
                PoBasic = "Regular"
            ElseIf Trim(Row("PoType")) = "Combine" Then
                PoBasic = "Combine"
            ElseIf Trim(Row("PoType")) = "General" Then
                PoBasic = "General"
            ElseIf Trim(Row("PoType")) = "Process" Then
                PoBasic = "Process"
            ElseIf Trim(Row("PoType")) = "Grey" Then
                PoBasic = "Grey"
            End If
            ' CDate parses the stored delivery date and string concatenation formats it with the
            ' current culture; a value that cannot be parsed throws to the outermost catch.
            strdt = "Del.Date : " & CDate(Trim(Row("Deldt")))

            ' BillAddr, ConsigneeAddr and PoNo hold the payment terms, despatch mode and
            ' destination unit text for the header box, and are not addresses or order numbers.
            BillAddr = "Terms Payment : " & Trim(Row("FTerms"))
            ConsigneeAddr = "Despatch : " & Trim(Row("FMode"))
            PoNo = "Dest : " & Trim(Row("UnitName"))
            BoNo = "B.O No : " & Trim(strbo).TrimEnd(","c)
            CompPoSno = "Style  :  " & Trim(CompPoSno)

            Row = Nothing

            ' The page is set to 72 lines by 79 columns with small margins; the two 40-wide
            ' columns apply until the item table resets the column count to nine.
            Dim ent As New DosPrint
            Dim intAmt As Integer
            Dim intSpace As Integer = 0
            ent.LeftMargin = 2
            ent.TopMargin = 1
            ent.BottomMargin = 1
            ent.PageHeight = 72

            ent.AllowPageNo = True
            ent.PageWidth = 79

            ent.TableColumnCount = 2
            ent.AllColumnWidth = 40
            ent.AllColumnAlignment = DosPrint.Align.Left

            ' intSpace stays 0 for the whole function, so the Space(intSpace) string written at
            ' the start of each line is always empty.
            ent.Tab(ent.LeftMargin)


            ' Pre-printed stationery only needs the cursor moved down TopMargin lines; plain paper
            ' gets the title and company block printed in capitals.
            If PrePrinted = True Then
                ent.NewLine(TopMargin)
            Else
                ent.CapsLock = True
                ent.NewLine(1)
                ent.Tab(ent.LeftMargin)
                ent.PrintString("PURCHASE ORDER", 80, DosPrint.Align.Centre, " ")
                ent.NewLine(1)

                ' A company line is printed only when it has text, and its partner label (TNGST,
                ' CST, AreaCode or Pan No) is skipped with it. CapsLock is switched off only
                ' inside the name branch, so a blank company name keeps capitals on until the
                ' supplier box turns them off.
                For i = 0 To 3
                    If strFields(i).Length <> 0 Then
                        ent.NewLine(1)
                        ent.Tab(ent.LeftMargin)
                        ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
                        ent.PrintString(strFields(i), 50, DosPrint.Align.Left, " ")
                        If i = 0 Then
                            ent.CapsLock = False
                            ent.PrintString(strFields(4), 30, DosPrint.Align.Left, " ")
                        ElseIf i = 1 Then
                            ent.PrintString(strFields(5), 30, DosPrint.Align.Left, " ")
                        ElseIf i = 2 Then
                            ent.PrintString(strFields(6), 30, DosPrint.Align.Left, " ")
                        ElseIf i = 3 Then
                            ent.PrintString(strFields(7), 30, DosPrint.Align.Left, " ")
                        End If
                    End If
                Next
                ent.NewLine(1)
            End If

            ' The header box uses cells 32, 10, 10 and 21 wide; with five border characters that
            ' makes 78 columns, the same width as the item table and the boxes further down.
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.TopLeft)
            ent.DrawLine(32, 45)
            ent.Rawdata(ent.CharCons.Tshape)
            ent.DrawLine(10, 45)
            ent.Rawdata(ent.CharCons.Tshape)
            ent.DrawLine(10, 45)
            ent.Rawdata(ent.CharCons.Tshape)
            ent.DrawLine(21, 45)
            ent.Rawdata(ent.CharCons.TopRight)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(strFields1(0), 32, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString("OrderNo   ", 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(" Type     ", 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(" Dated               ", 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ' This row has text only in the supplier cell; the right side carries the separator
            ' under the OrderNo, Type and Dated captions.
            ent.PrintString(Space(30), 32, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.LeftT)
            ent.DrawLine(10, 45)
            ent.Rawdata(ent.CharCons.Plus)
            ent.DrawLine(10, 45)
            ent.Rawdata(ent.CharCons.Plus)
            ent.DrawLine(21, 45)
            ent.Rawdata(ent.CharCons.RightT)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.CapsLock = True
            ent.PrintString(strFields1(1), 32, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ' CapsLock is on from the vendor name through the order number, then off for the type
            ' and date.
            ent.PrintString(stPoNo, 10, DosPrint.Align.Left, " ")
            ent.CapsLock = False
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(PoBasic, 10, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)

            Dim mdate As Date
            ' The order date is parsed and printed as a short date in the current culture, in the
            ' 21-wide Dated cell.
            mdate = CDate(Trim(GenDs.Tables(0).Rows(0).Item("PoDt")))
            ent.PrintString(mdate.ToShortDateString, 21, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(strFields1(2), 32, DosPrint.Align.Left, " ")
            ' The InvertedT joins the two 10-wide cells into one 21-wide span (10 + 1 + 10), so
            ' the delivery date and payment terms rows below use two 21-wide cells.
            ent.Rawdata(ent.CharCons.LeftT)
            ent.DrawLine(10, 45)
            ent.Rawdata(ent.CharCons.InvertedT)
            ent.DrawLine(10, 45)
            ent.Rawdata(ent.CharCons.Plus)
            ent.DrawLine(21, 45)
            ent.Rawdata(ent.CharCons.RightT)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(strFields1(3), 32, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(strdt, 21, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(BillAddr, 21, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(strFields1(4), 32, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.LeftT)
            ent.DrawLine(21, 45)
            ent.Rawdata(ent.CharCons.Plus)
            ent.DrawLine(21, 45)
            ent.Rawdata(ent.CharCons.RightT)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(Space(34), 32, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(ConsigneeAddr, 21, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(PoNo, 21, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")

            ' Here the two 21-wide cells merge into a single 43-wide cell (21 + 1 + 21) for the
            ' style list, beside the 32-wide B.O No cell.
            ent.Rawdata(ent.CharCons.LeftT)
            ent.DrawLine(32, 45)
            ent.Rawdata(ent.CharCons.Plus)
            ent.DrawLine(21, 45)
            ent.Rawdata(ent.CharCons.InvertedT)
            ent.DrawLine(21, 45)
            ent.Rawdata(ent.CharCons.RightT)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(BoNo, 32, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString(CompPoSno, 43, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.BottomLeft)
            ent.DrawLine(32, 45)
            ent.Rawdata(ent.CharCons.InvertedT)
            ent.DrawLine(43, 45)
            ent.Rawdata(ent.CharCons.BottomRight)
            ent.NewLine(2)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.PrintString(" Dear Sir/Madam,", 0, DosPrint.Align.Left, " ")
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.PrintString(" Please arrange to supply the following materials as Per details given below:", 0, DosPrint.Align.Left, " ")

            ' Working on a copy lets columns be removed and added without touching GenDs table 1,
            ' which is still read further down for SDelDt by row index.
            ProductionObs = New DataTable
            ProductionObs = GenDs.Tables(1).Copy

            ' After these five are dropped, the renaming below goes purely by position, so the
            ' seven remaining columns must come back as description, colour, size, style, Qty,
            ' nRate and unit, in that order.
            ProductionObs.Columns.Remove("ItemType")
            ProductionObs.Columns.Remove("Content")
            ProductionObs.Columns.Remove("ASize")
            ProductionObs.Columns.Remove("Color")
            ProductionObs.Columns.Remove("SDelDt")

            Dim strbrand As DataColumn

            Dim Dc = New DataColumn

            With Dc
                ' Amount is added as the eighth column and ReqDt as the ninth, which matches the
                ' nine-column table set up for printing.
                .DataType = System.Type.GetType("System.Decimal")
                .ColumnName = "Amount"
                .Caption = "Amount"
                .ReadOnly = False
                .Unique = False
                .DefaultValue = 0
            End With

            ProductionObs.Columns.Add(Dc)

            For i = 0 To ProductionObs.Rows.Count - 1
                ' Each amount is Qty times nRate, rounded to two decimals before it is stored, and
                ' dblTotal adds up the stored values. With Qty 12.5 and nRate 3.456 the amount is
                ' 43.20, so the printed total always equals the sum of the printed amounts.
                ProductionObs.Rows(i)("Amount") = Format(Val(ProductionObs.Rows(i)("Qty")) * Val(ProductionObs.Rows(i)("nRate")), "#0.00")
                dblTotal = dblTotal + Val(ProductionObs.Rows(i)("Amount"))
            Next

            Dc = New DataColumn

            With Dc
                .DataType = System.Type.GetType("System.String")
                .ColumnName = "ReqDt"
                .Caption = "ReqDt"
                .ReadOnly = False
                .Unique = False
                .DefaultValue = ""
            End With

            ProductionObs.Columns.Add(Dc)

            For i = 0 To ProductionObs.Rows.Count - 1
                ' Copy keeps the same rows in the same order, so index i in the copy and in table
                ' 1 refer to the same item line.
                ProductionObs.Rows(i)("ReqDt") = Trim(GenDs.Tables(1).Rows(i).Item("SDelDt"))
            Next

            ProductionObs.Columns(0).ColumnName = "Item Desc"
            ProductionObs.Columns(1).ColumnName = "Color"
            ProductionObs.Columns(2).ColumnName = "Size"
            ProductionObs.Columns(3).ColumnName = "ItStyle"
            ProductionObs.Columns(4).ColumnName = "Qty"
            ProductionObs.Columns(5).ColumnName = "Rate"
            ProductionObs.Columns(6).ColumnName = "Unit"

            ' Column widths 11, 6, 6, 7, 8, 6, 6, 8 and 10 add up to 68, and with ten border
            ' characters the table spans 78 columns like the header box. Qty and Amount use two
            ' decimals and Rate three, all right-aligned; description and colour wrap.
            ent.TableColumnCount = 9
            ent.ColumnWrap(0) = True
            ent.ColumnWrap(1) = True
            ent.ColumnDecimalDigits(4) = 2
            ent.ColumnDecimalDigits(5) = 3
            ent.ColumnDecimalDigits(7) = 2
            ent.ColumnAlignment(4) = DosPrint.Align.Right
            ent.ColumnAlignment(5) = DosPrint.Align.Right
            ent.ColumnAlignment(7) = DosPrint.Align.Right
            ent(0) = 11
            ent(1) = 6
            ent(2) = 6
            ent(3) = 7
            ent(4) = 8
            ent(5) = 6
            ent(6) = 6
            ent(7) = 8
            ent(8) = 10
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.PrintTableTopBorder()

            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ' The header row prints the renamed column names, so the captions read Item Desc,
            ' Color, Size, ItStyle, Qty, Rate, Unit, Amount and ReqDt.
            ent.PrintItem(New String() {Trim(ProductionObs.Columns(0).ColumnName), Trim(ProductionObs.Columns(1).ColumnName), Trim(ProductionObs.Columns(2).ColumnName), Trim(ProductionObs.Columns(3).ColumnName), Trim(ProductionObs.Columns(4).ColumnName), Trim(ProductionObs.Columns(5).ColumnName), Trim(ProductionObs.Columns(6).ColumnName), Trim(ProductionObs.Columns(7).ColumnName), Trim(ProductionObs.Columns(8).ColumnName)}, -1)

            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.PrintTableClosingHeader()

            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            For j = 0 To ProductionObs.Rows.Count - 1
                With ProductionObs.Rows(j)
                    ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
                    ' The numbers are formatted here as well as through the column settings, so
                    ' Qty 5 prints as "5.00" and Rate 2.5 as "2.500".
                    ent.PrintItem(New String() {Trim(.Item(0)), Trim(.Item(1)), Trim(.Item(2)), Trim(.Item(3)), Format(Val(.Item(4)), "#0.00"), Format(Val(.Item(5)), "#0.000"), Trim(.Item(6)), Format(Val(.Item(7)), "#0.00"), Trim(.Item(8))}, -1)
                    ent.NewLine(1)
                    ent.Tab(ent.LeftMargin)
                End With
            Next

            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.PrintTableClosingHeader()


            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.CapsLock = True

            ' The subtotal sits in the Amount column with the word Total in the Unit column beside
            ' it; it covers the items only, before any tax.
            ent.PrintItem(New String() {" ", " ", " ", " ", " ", " ", "Total", Format((Val(dblTotal)), "#0.00"), " "}, -1)
            ent.CapsLock = False

            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ' The first six columns (11+6+6+7+8+6 = 44, plus five joins) close into one 49-wide
            ' span, while Unit (6), Amount (8) and ReqDt (10) stay open. The tax rows below use
            ' exactly these widths, so each tax name sits under the merged span, its percent under
            ' Unit and its amount under Amount.
            ent.Rawdata(ent.CharCons.LeftT)
            ent.DrawLine(11, 45)
            ent.Rawdata(ent.CharCons.InvertedT)
            ent.DrawLine(6, 45)
            ent.Rawdata(ent.CharCons.InvertedT)
            ent.DrawLine(6, 45)
            ent.Rawdata(ent.CharCons.InvertedT)
            ent.DrawLine(7, 45)
            ent.Rawdata(ent.CharCons.InvertedT)
            ent.DrawLine(8, 45)
            ent.Rawdata(ent.CharCons.InvertedT)
            ent.DrawLine(6, 45)
            ent.Rawdata(ent.CharCons.Plus)
            ent.DrawLine(6, 45)
            ent.Rawdata(ent.CharCons.Plus)
            ent.DrawLine(8, 45)
            ent.Rawdata(ent.CharCons.Plus)
            ent.DrawLine(10, 45)
            ent.Rawdata(ent.CharCons.RightT)
            Dim stTaxname, sttaxPer, stTaxAmt As String

            Try
                Dim objGen2 As New WovenServ.WovenService
                Dim Ds2 As New DataSet
                Dim Payment As DataRow
                ' Each tax row can carry two taxes; the first is always printed and the second
                ' only when TaxName2 has text. Both amounts are taken as stored, not recomputed
                ' from the percent, and each one is added to dblTotal.
                Strval = objGen2.PoTaxDetRet(lngPoNo).OuterXml
                Dim ReadXML2 As New XmlDocument
                Ds2 = GetDataSet(Strval, "")

                If Ds2.Tables.Count <> 0 Then
                    If Ds2.Tables(0).Rows.Count > 0 Then
                        For Each Payment In Ds2.Tables(0).Rows
                            stTaxname = Trim(Payment("TaxName1"))
                            sttaxPer = Format(Val(Payment("TaxPer1")), "#0.00")
                            stTaxAmt = Format(Val(Payment("TaxAmt1")), "#0.00")
                            dblTotal = dblTotal + Val(Payment("TaxAmt1"))
                            ent.NewLine(1)
                            ent.Tab(ent.LeftMargin)
                            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
                            ent.Rawdata(ent.CharCons.Vertical)
                            ent.PrintString(stTaxname, 49, DosPrint.Align.Right, " ")
                            ent.Rawdata(ent.CharCons.Vertical)
                            ent.PrintString(sttaxPer, 6, DosPrint.Align.Right, " ")
                            ent.Rawdata(ent.CharCons.Vertical)
                            ent.PrintString(stTaxAmt, 8, DosPrint.Align.Right, " ")
                            ent.Rawdata(ent.CharCons.Vertical)
                            ent.PrintString(Space(10), 0, DosPrint.Align.Left, " ")
                            ent.Rawdata(ent.CharCons.Vertical)
                            ent.NewLine(1)
                            ent.Tab(ent.LeftMargin)
                            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
                            ent.Rawdata(ent.CharCons.LeftT)
                            ent.DrawLine(49, 45)
                            ent.Rawdata(ent.CharCons.Plus)
                            ent.DrawLine(6, 45)
                            ent.Rawdata(ent.CharCons.Plus)
                            ent.DrawLine(8, 45)
                            ent.Rawdata(ent.CharCons.Plus)
                            ent.DrawLine(10, 45)
                            ent.Rawdata(ent.CharCons.RightT)

                            ' As an example, items of 1000.00 with a first tax of 50.00 and a
                            ' second of 20.00 make the net amount 1070.00.
                            If Len(Payment("TaxName2")) <> 0 Then
                                stTaxname = Trim(Payment("TaxName2"))
                                sttaxPer = Format(Val(Payment("TaxPer2")), "#0.00")
                                stTaxAmt = Format(Val(Payment("TaxAmt2")), "#0.00")
                                dblTotal = dblTotal + Val(Payment("TaxAmt2"))
                                ent.NewLine(1)
                                ent.Tab(ent.LeftMargin)
                                ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
                                ent.Rawdata(ent.CharCons.Vertical)
                                ent.PrintString(stTaxname, 49, DosPrint.Align.Right, " ")
                                ent.Rawdata(ent.CharCons.Vertical)
                                ent.PrintString(sttaxPer, 6, DosPrint.Align.Right, " ")
                                ent.Rawdata(ent.CharCons.Vertical)
                                ent.PrintString(stTaxAmt, 8, DosPrint.Align.Right, " ")
                                ent.Rawdata(ent.CharCons.Vertical)
                                ent.PrintString(Space(10), 0, DosPrint.Align.Left, " ")
                                ent.Rawdata(ent.CharCons.Vertical)
                                ent.NewLine(1)
                                ent.Tab(ent.LeftMargin)
                                ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
                                ent.Rawdata(ent.CharCons.LeftT)
                                ent.DrawLine(49, 45)
                                ent.Rawdata(ent.CharCons.Plus)
                                ent.DrawLine(6, 45)
                                ent.Rawdata(ent.CharCons.Plus)
                                ent.DrawLine(8, 45)
                                ent.Rawdata(ent.CharCons.Plus)
                                ent.DrawLine(10, 45)
                                ent.Rawdata(ent.CharCons.RightT)
                            End If

                        Next
                    End If
                End If

                ' The NetAmt row is printed even when there are no tax rows; it then equals the
                ' item subtotal.
                ent.NewLine(1)
                ent.Tab(ent.LeftMargin)
                ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
                ent.Rawdata(ent.CharCons.Vertical)
                ent.PrintString(Space(49), 0, DosPrint.Align.Left, " ")
                ent.Rawdata(ent.CharCons.Vertical)
                ent.CapsLock = True
                ent.PrintString("NetAmt", 6, DosPrint.Align.Right, " ")
                ent.Rawdata(ent.CharCons.Vertical)
                ent.PrintString(Format(Val(dblTotal), "#0.00"), 8, DosPrint.Align.Right, " ")
                ent.CapsLock = False
                ent.Rawdata(ent.CharCons.Vertical)
                ent.PrintString(Space(10), 0, DosPrint.Align.Left, " ")
                ent.Rawdata(ent.CharCons.Vertical)
                ent.NewLine(1)
                ent.Tab(ent.LeftMargin)
                ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
                ent.Rawdata(ent.CharCons.BottomLeft)
                ent.DrawLine(49, 45)
                ent.Rawdata(ent.CharCons.InvertedT)
                ent.DrawLine(6, 45)
                ent.Rawdata(ent.CharCons.InvertedT)
                ent.DrawLine(8, 45)
                ent.Rawdata(ent.CharCons.InvertedT)
                ent.DrawLine(10, 45)
                ent.Rawdata(ent.CharCons.BottomRight)

            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Form.ActiveForm.Text)
                Exit Function
            End Try

            ent.NewLine(1)

            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")

            ' The 76-wide boxes plus their two corners match the 78-column width of the tables
            ' above.
            ent.Rawdata(ent.CharCons.TopLeft)
            ent.DrawLine(76, 45)
            ent.Rawdata(ent.CharCons.TopRight)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ' The net total after taxes is passed, so the words match the NetAmt figure rather
            ' than the item subtotal.
            ent.PrintString(RupeeInWord(dblTotal, "Rupees"), 76, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.LeftT)
            ent.DrawLine(76, 45)
            ent.Rawdata(ent.CharCons.RightT)

            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.Vertical)
            ent.PrintString("Remarks :", 76, DosPrint.Align.Left, " ")

            ent.Rawdata(ent.CharCons.Vertical)

            ent.NewLine(1)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.Rawdata(ent.CharCons.BottomLeft)
            ent.DrawLine(76, 45)
            ent.Rawdata(ent.CharCons.BottomRight)
            ent.NewLine(3)

            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ' The signature line uses widths 52 and 25, and the company name after "For " is
            ' printed in capitals at the right end.
            ent.PrintString("Accessories Manager" + Space(9) + "Suppliers Confirmation" + Space(9), 52, DosPrint.Align.Left, " ")
            ent.CapsLock = True
            ent.PrintString("For " & strFields(0), 25, DosPrint.Align.Right, " ")
            ent.CapsLock = False
            ent.NewLine(2)
            ent.Tab(ent.LeftMargin)
            ent.PrintString(Space(intSpace), 0, DosPrint.Align.Left, " ")
            ent.PrintString("Authorized Signatory", 77, DosPrint.Align.Right, " ")

            ' The report is shown only after every section has been written; an exception anywhere
            ' earlier means it is never shown.
            ent.DisplayReport(1)

        Catch ex As Exception
            ' Errors not caught by the inner handlers, such as a missing header row or a date that
            ' cannot be parsed, end up here under a fixed title with the Information style.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Purchase Order Report")
        End Try

    End Function
#End Region

#End Region

End Module
