' Builds a fabric purchase order as a character-mode page drawn with box characters, and hands it
' to a DosPrint object for display. PrintFabricDOS first checks approval, then fetches the order,
' the company parameters and the tax rows through WovenService calls, which GetDataSet turns into
' DataSets. It then fills local arrays for the company and supplier blocks and writes the page
' from top to bottom: title and letterhead, a boxed header, the item table, tax rows, net amount,
' amount in words and signature lines. Each printed line follows the same call order: NewLine, Tab
' to the left margin, an ILeft indent, then cells and border characters. On every boxed row the
' cell widths plus the border characters add up to 78 columns. A failure in the fetch, tax or
' layout stages ends the function with a message box and nothing displayed.
Imports System.Data.OleDb
Imports System.Web.UI
Imports Microsoft.VisualBasic.Compatibility
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Windows.Forms
Imports Microsoft.VisualBasic
Imports System.Data
Imports System.Drawing
Imports System.Drawing.Imaging
Imports System.Drawing.Printing
Imports System.Xml
Imports System.Security.Cryptography
Imports System.Web.HttpUtility
Imports System.Math
Imports GlobalSettings
Imports System.Drawing.Drawing2D
Partial Module modCommon

#Region "Purchase"

#Region "Fabric Purchase"
    ''' <summary>
    ''' Prints purchase order lngPoNo for company lngCompanyId. When PrePrinted is True, the title
    ''' and letterhead are skipped and TopMargin blank lines are fed instead. The function is
    ''' declared without a return type and never assigns a result, so it returns Nothing and is used
    ''' only for the printout it produces.
    ''' </summary>
    Public Function PrintFabricDOS(ByVal lngPoNo As Long, ByVal lngCompanyId As Long, _
                                ByVal PrePrinted As Boolean, Optional ByVal TopMargin As Integer = 6)
        Try
            ' A zero order number returns at once, before any service call is made.
            If lngPoNo = 0 Then Exit Function

            Dim xmlDoc As XmlDocument
            Dim ds As DataSet
            Dim tmpStr As String
            Dim strPoType As String = ""
            Dim dsCommon As New DataSet

            xmlDoc = New XmlDocument
            ds = New DataSet

            Dim wsService As WovenServ.WovenService

            Dim bPOPrefix As Boolean
            Dim ItemlistColSpan As Single

            Try
                wsService = New WovenServ.WovenService()
                ' Reads two flags for this order: the company parameter FabApp and the order's
                ' Approved value. If the order is not found, Rows(0) throws, and the catch below
                ' reports the error and ends the function.
                tmpStr = wsService.ExecuteQuery("select FabApp,Approved from TblParameters P,TblfabPurHdr H where H.CompanyId=P.CompanyId and PoNo=" & lngPoNo).OuterXml()
                xmlDoc = New XmlDocument()
                ds = GetDataSet(tmpStr, "")
                ' Printing is blocked only when FabApp is "Y" and this order is still "N". Any
                ' other combination, including blank flags, falls through to printing.
                If ds.Tables(0).Rows(0).Item(0) = "Y" Then
                    If ds.Tables(0).Rows(0).Item(1) = "N" Then
                        MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical, Form.ActiveForm.Text)
                        Exit Function
                    End If
                End If

                ' This is the main print dataset. The code below reads table 0 as the single
                ' header row (company, vendor, type, dates and terms), table 1 as the item lines
                ' and table 3 as the linked order rows.
                tmpStr = wsService.FabricPurchasePrint(lngPoNo, lngCompanyId).OuterXml
                xmlDoc = New XmlDocument()
                ds = GetDataSet(tmpStr, "")

                ' These per-company settings decide whether the order number carries the FabPoCode
                ' prefix.
                tmpStr = wsService.ExecuteQuery("Select FabPoNoPrefix,TrimPoNoPrefix,FabPoCode,TrimPoCode from TBLPARAMETERS where Companyid=" & lngCompanyId).OuterXml
                dsCommon = GetDataSet(tmpStr, "")

                ' Only an exact "Y" after trimming turns the prefix on; a blank or any other value
                ' leaves it off.
                If Trim(dsCommon.Tables(0).Rows(0).Item("FabPoNoPrefix")) = "Y" Then
                    bPOPrefix = True
                Else
                    bPOPrefix = False
                End If

            Catch ex As Exception
                ' Resets the cursor, shows the service error, and jumps to EndSub so that nothing
                ' is printed.
                Form.ActiveForm.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
                GoTo EndSub
            End Try
            Dim TrimApp As String = Val(gblParameterValue("TrimApp", Val(lngCompanyId)))
            Dim dt As New DataTable
            Dim Company(8) As String, Header(2) As String

            Dim Supplier(4) As String


            'Sub report header
            Dim strUnitVal As String
            Dim strOrderItemNoVal As String
            Dim intSubReportHSpace As Integer = 1

            Dim intMargin1 As Double
            Dim strRefBy As String
            Dim strOurDesignNo As String

            Dim iCount As Integer
            Dim strUnitCity As String
            Dim strUnitAdd1 As String
            Dim strUnitAdd2 As String

            'Header Area
            Dim strPoNo As String
            Dim strPoDate As String
            Dim dtPoDate As Date
            Dim strGSTExp As String
            Dim strCSTExp As String
            Dim strAreaExp As String
            Dim strMem1Exp As String
            Dim strMem2Exp As String
            Dim strDeptExp As String
            Dim strVendorExp As String
            Dim strSAddr1 As String
            Dim strSAddr2 As String
            Dim strSAddr3 As String
            Dim strSAddr4 As String
            Dim strSAddr5 As String

            Dim strDelyDt As String
            Dim strPayTerm As String
            Dim strDesp As String
            Dim strDest As String
            Dim strRem As String
            Dim strOrderExp As String
            Dim strOrderStyleExp As String

            Dim strFFVal As String

            Dim strTotQtyExp As String
            Dim strTotCons As String

            Dim strBlank As String
            ' Running amount. It holds the item Amt values first, then gains each tax amount,
            ' giving the net figure that is printed and spelled out in words.
            Dim sngTotAmt As Double
            Dim iTaxCount As Integer

            Dim strTax1Name As String
            Dim strTax1Rate As String
            Dim strTax1Amt As String
            Dim strTax2Name As String
            Dim strTax2Rate As String
            Dim strTax2Amt As String
            Dim strUnit As String
            Dim strForUnit As String

            'Declaration
            Dim iC As Integer
            Dim iR As Integer
            Dim dr1 As DataRow

            ' Errors in this block are swallowed silently. A missing table 3 or column leaves the
            ' order number, style and B.O text empty, and printing still continues.
            Try
                If ds.Tables.Count <> 0 Then

                    'Order Item Code
                    For iR = 0 To ds.Tables(3).Rows.Count - 1
                        ' The order number is rebuilt from header row 0 on every pass, not from
                        ' dr1, so it comes out the same however many rows table 3 has. With no
                        ' rows it stays empty and the OrderNo cell prints blank.
                        dr1 = ds.Tables(3).Rows(iR)

                        If intSubReportHSpace > 2 Then
                            strOrderItemNoVal = strOrderItemNoVal & "<BR>"
                            intSubReportHSpace = 1
                        End If

                        ' When table 3 has a single column it carries no Style or IPONO, so only
                        ' the number is built. Val reduces the stored PONO to a number: a type of
                        ' Regular with PONO "0042" gives "Regular-42", or FabPoCode followed by
                        ' "/Regular-42" when the prefix is on.
                        If ds.Tables(3).Columns.Count = 1 Then
                            If bPOPrefix Then
                                strOrderItemNoVal = Trim(dsCommon.Tables(0).Rows(0).Item("FabPoCode")) & "/" & Trim(ds.Tables(0).Rows(0).Item("POTYPE")) & "-" & Val(ds.Tables(0).Rows(0).Item("PONO"))
                            Else
                                strOrderItemNoVal = Trim(ds.Tables(0).Rows(0).Item("POTYPE")) & "-" & Val(ds.Tables(0).Rows(0).Item("PONO"))
                            End If
                        Else
                            If bPOPrefix Then
                                strOrderItemNoVal = Trim(dsCommon.Tables(0).Rows(0).Item("FabPoCode")) & "/" & Trim(ds.Tables(0).Rows(0).Item("POTYPE")) & "-" & Val(ds.Tables(0).Rows(0).Item("PONO"))
                            Else
                                strOrderItemNoVal = Trim(ds.Tables(0).Rows(0).Item("POTYPE")) & "-" & Val(ds.Tables(0).Rows(0).Item("PONO"))
                            End If
                            ' With more than one column, each row appends its Style with no
                            ' separator (AB and CD give "ABCD"). It also appends its IPONO
                            ' followed by a comma (101 and 102 give "101,102,"); that trailing
                            ' comma is stripped later when strRem is built.
                            strOrderStyleExp = strOrderStyleExp + Trim(dr1.Item("Style"))
                            strOrderExp = strOrderExp & Val(dr1.Item("IPONO"))
                            strOrderExp = strOrderExp & ","
                        End If

                        dr1 = Nothing
                    Next iR

                End If
            Catch ex As Exception
            End Try

            'Company Details
            If ds.Tables.Count <> 0 Then
                'Company Section
                dr1 = ds.Tables(0).Rows(0)

                ' The letterhead comes from header row 0. Company(1) joins Addr1, Addr2 and Area,
                ' and Company(2) joins City, state and PinCode.
                Company(0) = Trim(dr1.Item("Company"))
                Company(1) = Trim(dr1.Item("Addr1"))
                ' A separator is added only once the text so far is non-empty, so blank leading
                ' parts vanish: Addr1 empty, Addr2 "B" and Area "C" give "B,C". A blank part after
                ' a filled one still gets its comma, so "A", an empty Addr2 and "C" give "A,,C".
                If Company(1).Length <> 0 Then
                    Company(1) = Company(1) & "," & Trim(dr1.Item("Addr2"))
                Else
                    Company(1) = Trim(dr1.Item("Addr2"))
                End If
                If Company(1).Length <> 0 Then
                    Company(1) = Company(1) & "," & Trim(dr1.Item("Area"))
                Else
                    Company(1) = Trim(dr1.Item("Area"))
                End If

                Company(2) = Trim(dr1.Item("City"))
                If Company(2).Length <> 0 Then
                    Company(2) = Company(2) & "," & Trim(dr1.Item("state"))
                Else
                    Company(2) = Trim(dr1.Item("state"))
                End If
                ' The pin code is joined with " - " rather than a comma, so City X, state Y and
                ' PinCode 123456 give "X,Y - 123456".
                If Company(2).Length <> 0 Then
                    Company(2) = Company(2) & " - " & Trim(dr1.Item("PinCode"))
                Else
                    Company(2) = Trim(dr1.Item("PinCode"))
                End If
                ' Company(3) to Company(7) always carry their labels, even when the value is
                ' blank. Company(4) to Company(7) print beside Company(0) to Company(3) in the
                ' letterhead.
                Company(3) = "Phone : " & Trim(dr1.Item("Tel")) & "  Fax : " & Trim(dr1.Item("Fax"))
                Company(4) = "TNGST : " & Trim(dr1.Item("STAXNO"))
                Company(5) = "CST : " & Trim(dr1.Item("CTAXNO"))
                Company(6) = "AreaCode : " & Trim(dr1.Item("AreaCode"))
                Company(7) = "Pan No : " & Trim(dr1.Item("PanNo"))

                dr1 = Nothing
            End If

            'Vender Details
            If ds.Tables.Count <> 0 Then
                dr1 = ds.Tables(0).Rows(0)

                Supplier(0) = "Supplier : "
                Supplier(1) = Trim(dr1.Item("Vendor"))

                ' strAreaExp and strPoDate are reused here only as scratch holders: for GAddr1 and
                ' GAddr2 now, and for GCity and GState below.
                strAreaExp = Trim(dr1.Item("GAddr1"))
                strPoDate = Trim(dr1.Item("GAddr2"))

                ' Supplier(2) joins whichever of GAddr1 and GAddr2 are non-blank, then always
                ' appends GArea after a comma; if both are blank it holds GArea alone. For
                ' example, a blank GAddr1, GAddr2 "B" and GArea "C" give "B,C".
                If Len(strAreaExp.Trim) = 0 And Len(strPoDate.Trim) = 0 Then
                    If Len(Trim(dr1.Item("GArea"))) = 0 Then
                        Supplier(2) = ""
                    Else
                        Supplier(2) = Trim(dr1.Item("GArea"))
                    End If
                Else
                    If Len(strPoDate.Trim) = 0 Then
                        Supplier(2) = Trim(dr1.Item("GAddr1")) & "," & Trim(dr1.Item("GArea"))
                    Else
                        If Len(strAreaExp.Trim) = 0 Then
                            Supplier(2) = Trim(dr1.Item("GAddr2")) & "," & Trim(dr1.Item("GArea"))
                        Else
                            Supplier(2) = Trim(dr1.Item("GAddr1")) & "," & Trim(dr1.Item("GAddr2")) & "," & Trim(dr1.Item("GArea"))
                        End If
                    End If
                End If

                ' Supplier(3) follows the same rule using GCity, GState and GCountry.
                strAreaExp = Trim(dr1.Item("GCity"))
                strPoDate = Trim(dr1.Item("GState"))

                If Len(strAreaExp.Trim) = 0 And Len(strPoDate.Trim) = 0 Then
                    If Len(Trim(dr1.Item("GCountry"))) = 0 Then
                        Supplier(3) = ""
                    Else
                        Supplier(3) = Trim(dr1.Item("GCountry"))
                    End If
                Else
                    If Len(strPoDate.Trim) = 0 Then
                        Supplier(3) = Trim(dr1.Item("GCity")) & "," & Trim(dr1.Item("GCountry"))
                    Else
                        If Len(strAreaExp.Trim) = 0 Then
                            Supplier(3) = Trim(dr1.Item("GState")) & "," & Trim(dr1.Item("GCountry"))
                        Else
                            Supplier(3) = Trim(dr1.Item("GCity")) & "," & Trim(dr1.Item("GState")) & "," & Trim(dr1.Item("GCountry"))
                        End If

                    End If
                End If
                ' The contact line always has text because of its labels, so it is never blank.
                Supplier(4) = "Tel : " & Trim(dr1.Item("GTel")) & ",Fax : " & Trim(dr1.Item("GFax"))
                dr1 = Nothing

                ' Moves filled lines up past blank address lines so the supplier box has no empty
                ' rows in the middle. With Supplier(2) blank and Supplier(3) filled, Supplier(3)
                ' moves up to 2 and the phone line to 3. With both blank, the phone line moves up
                ' to 2.
                If Supplier(2) = "" Then
                    If Supplier(3) = "" Then
                        Supplier(2) = Supplier(4)
                        Supplier(3) = ""
                        Supplier(4) = ""
                    Else
                        Supplier(2) = Supplier(3)
                        Supplier(3) = Supplier(4)
                        Supplier(4) = ""
                    End If
                Else
                    If Supplier(3) = "" Then
                        Supplier(3) = Supplier(4)
                        Supplier(4) = ""
                    End If
                End If
            End If

            'Dummy Details
            dr1 = ds.Tables(0).Rows(0)

            ' Only these five exact type values are copied to the Type cell. Any other value
            ' leaves strPoType empty, so the cell prints blank.
            If Trim(dr1.Item("PoType")) = "Regular" Then
                strPoType = "Regular"
            ElseIf Trim(dr1.Item("PoType")) = "Combine" Then
                strPoType = "Combine"
            ElseIf Trim(dr1.Item("PoType")) = "General" Then
                strPoType = "General"
            ElseIf Trim(dr1.Item("PoType")) = "Process" Then
                strPoType = "Process"
            ElseIf Trim(dr1.Item("PoType")) = "Grey" Then
                strPoType = "Grey"
            End If
            ' CDate throws on an unreadable delivery date; the outer catch then reports it and
            ' nothing is displayed. When joined to the label, the date becomes text in the current
            ' culture's format.
            strDelyDt = "Del.Date : " & CDate(Trim(dr1.Item("Deldt")))
            strPayTerm = "Terms Payment : " & Trim(dr1.Item("FTerms"))
            strDesp = "Despatch : " & Trim(dr1.Item("FMode"))
            strDest = "Dest : " & Trim(dr1.Item("UnitName"))
            ' TrimEnd removes the comma left after the last IPONO.
            strRem = "B.O No : " & Trim(strOrderExp).TrimEnd(","c)
            strOrderStyleExp = "Style : " & Trim(strOrderStyleExp)
            dr1 = Nothing

            ' All output goes through this one object. DisplayReport is called on it only as the
            ' final step, so any earlier exit shows nothing.
            Dim DosAdd As DosPrint = New DosPrint
            ' ILeft stays 0, so every Space(ILeft) prefix below adds no width.
            Dim ILeft As Integer = 0

            DosAdd.LeftMargin = 2
            DosAdd.TopMargin = 1
            DosAdd.BottomMargin = 1

            ' The page is 72 lines by 79 columns. Every boxed row below is 78 characters wide once
            ' cells and border characters are counted, so it fits this width.
            DosAdd.PageHeight = 72
            DosAdd.AllowPageNo = True

            DosAdd.PageWidth = 79

            ' The two 40-wide columns are only the starting table layout. The item table later
            ' switches to nine columns with their own widths.
            DosAdd.TableColumnCount = 2

            DosAdd.AllColumnWidth = 40
            DosAdd.AllColumnAlignment = DosPrint.Align.Left

            DosAdd.Tab(DosAdd.LeftMargin)
            'DOS - Header  Start

            If PrePrinted = True Then
                ' Path for pre-printed stationery: feed TopMargin blank lines, then jump past the
                ' title and letterhead straight to the header box.
                DosAdd.NewLine(TopMargin)
                GoTo Detaillineskip
            End If

            ' Caps lock stays on for the title and the company name, and is turned off right after
            ' the name is printed.
            DosAdd.CapsLock = True
            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString("PURCHASE ORDER", 80, DosPrint.Align.Centre, " ")
            DosAdd.NewLine(1)

            ' Company(0) to Company(3) print in a 50-wide cell, with Company(4) to Company(7)
            ' beside them in a 30-wide cell. A blank left entry also hides its right-hand partner,
            ' so an empty address line suppresses the CST line.
            For iR = 0 To 3
                If Company(iR).Length <> 0 Then
                    DosAdd.NewLine(1)
                    DosAdd.Tab(DosAdd.LeftMargin)
                    DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
                    DosAdd.PrintString(Company(iR), 50, DosPrint.Align.Left, " ")
                    If iR = 0 Then
                        DosAdd.CapsLock = False
                        DosAdd.PrintString(Company(4), 30, DosPrint.Align.Left, " ")
                    ElseIf iR = 1 Then
                        DosAdd.PrintString(Company(5), 30, DosPrint.Align.Left, " ")
                    ElseIf iR = 2 Then
                        DosAdd.PrintString(Company(6), 30, DosPrint.Align.Left, " ")
                    ElseIf iR = 3 Then
                        DosAdd.PrintString(Company(7), 30, DosPrint.Align.Left, " ")
                    End If
                End If
            Next iR


            DosAdd.NewLine(1)

' Both the letterhead path and the pre-printed path continue from here with the header box.
Detaillineskip:

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            ' Top border of the header box. Segments of 32, 10, 10 and 21, plus five corner and T
            ' characters, make 78 columns, the width every later row must match.
            DosAdd.Rawdata(DosAdd.CharCons.TopLeft)
            DosAdd.DrawLine(32, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Tshape)
            DosAdd.DrawLine(10, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Tshape)
            DosAdd.DrawLine(10, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Tshape)
            DosAdd.DrawLine(21, 45)
            DosAdd.Rawdata(DosAdd.CharCons.TopRight)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            DosAdd.PrintString(Supplier(0), 32, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            ' These fixed captions are padded to exactly 10, 10 and 21 characters, so their
            ' padding is what makes them fill the cell widths of the border above.
            DosAdd.PrintString("OrderNo   ", 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.PrintString(" Type     ", 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.PrintString(" Dated               ", 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            ' The supplier cell stays blank on this row while the right side draws the divider
            ' between the captions and their values.
            DosAdd.PrintString(Space(30), 32, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.LeftT)
            DosAdd.DrawLine(10, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Plus)
            DosAdd.DrawLine(10, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Plus)
            DosAdd.DrawLine(21, 45)
            DosAdd.Rawdata(DosAdd.CharCons.RightT)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            ' Caps lock covers only the supplier name and the order number on this row.
            DosAdd.CapsLock = True
            DosAdd.PrintString(Supplier(1), 32, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            DosAdd.PrintString(strOrderItemNoVal, 10, DosPrint.Align.Left, " ")
            DosAdd.CapsLock = False
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.PrintString(strPoType, 10, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            ' Converting PoDt throws on an unreadable date. ToShortDateString then formats it
            ' using the current culture.
            dtPoDate = CType(Trim(ds.Tables(0).Rows(0).Item("PoDt")), Date)

            DosAdd.PrintString(dtPoDate.ToShortDateString, 21, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            DosAdd.PrintString(Supplier(2), 32, DosPrint.Align.Left, " ")
            ' The InvertedT ends the divider between OrderNo and Type, so on the next row those
            ' two cells merge into one 21-wide cell (10 + 1 + 10) for the delivery date. Payment
            ' terms take the other 21 columns.
            DosAdd.Rawdata(DosAdd.CharCons.LeftT)
            DosAdd.DrawLine(10, 45)
            DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
            DosAdd.DrawLine(10, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Plus)
            DosAdd.DrawLine(21, 45)
            DosAdd.Rawdata(DosAdd.CharCons.RightT)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            DosAdd.PrintString(Supplier(3), 32, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.PrintString(strDelyDt, 21, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            DosAdd.PrintString(strPayTerm, 21, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            DosAdd.PrintString(Supplier(4), 32, DosPrint.Align.Left, " ")
            ' Divider before the despatch and destination row. The supplier side stays open for
            ' the contact line.
            DosAdd.Rawdata(DosAdd.CharCons.LeftT)
            DosAdd.DrawLine(21, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Plus)
            DosAdd.DrawLine(21, 45)
            DosAdd.Rawdata(DosAdd.CharCons.RightT)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            ' Keeps the supplier column blank on the despatch row.
            DosAdd.PrintString(Space(34), 32, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.PrintString(strDesp, 21, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.PrintString(strDest, 21, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            ' Closes the supplier block. The two 21-wide cells merge across their divider into one
            ' 43-wide style cell (21 + 1 + 21) for the last header row.
            DosAdd.Rawdata(DosAdd.CharCons.LeftT)
            DosAdd.DrawLine(32, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Plus)
            DosAdd.DrawLine(21, 45)
            DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
            DosAdd.DrawLine(21, 45)
            DosAdd.Rawdata(DosAdd.CharCons.RightT)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            ' The B.O numbers fill the 32-wide left cell, and the style list fills the 43-wide
            ' right cell.
            DosAdd.PrintString(strRem, 32, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.PrintString(strOrderStyleExp, 43, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.BottomLeft)
            DosAdd.DrawLine(32, 45)
            DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
            DosAdd.DrawLine(43, 45)
            DosAdd.Rawdata(DosAdd.CharCons.BottomRight)

            DosAdd.NewLine(2)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.PrintString(" Dear Sir/Madam,", 0, DosPrint.Align.Left, " ")

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.PrintString(" Please arrange to supply the following materials as Per details given below:", 0, DosPrint.Align.Left, " ")



            'Detail Line Start
            Dim dtDetails As New DataTable

            Dim dr As DataRow

            ' Works on a copy, so removing columns leaves ds.Tables(1) intact; the total below
            ' still reads Amt from the original table.
            dtDetails = ds.Tables(1).Copy

            'Deleting the Columns
            dtDetails.Columns.Remove("Content")
            ' Once these six columns are removed, the first nine remaining columns are printed by
            ' position. The service's column order therefore decides what each printed column
            ' shows, and an extra or missing column shifts every value.
            dtDetails.Columns.Remove("Weaven")
            dtDetails.Columns.Remove("ItemCode")
            dtDetails.Columns.Remove("UserCode")
            dtDetails.Columns.Remove("Reference")
            dtDetails.Columns.Remove("FabId")

            Dim n As Integer


            ' The item total is summed from Amt before any taxes are added. Val turns a blank or
            ' non-numeric amount into 0.
            For n = 0 To ds.Tables(1).Rows.Count - 1
                sngTotAmt = sngTotAmt + Val(ds.Tables(1).Rows(n).Item("Amt"))
            Next

            ' Nine columns. The first three wrap long text, and columns 4, 5 and 7 are
            ' right-aligned numbers with 2, 3 and 2 decimals, matching the Format calls in the row
            ' loop.
            DosAdd.TableColumnCount = 9

            DosAdd.ColumnWrap(0) = True
            DosAdd.ColumnWrap(1) = True
            DosAdd.ColumnWrap(2) = True

            DosAdd.ColumnAlignment(4) = DosPrint.Align.Right
            DosAdd.ColumnAlignment(5) = DosPrint.Align.Right
            DosAdd.ColumnAlignment(7) = DosPrint.Align.Right

            DosAdd.ColumnDecimalDigits(4) = 2
            DosAdd.ColumnDecimalDigits(5) = 3
            DosAdd.ColumnDecimalDigits(7) = 2

            ' Widths 11, 6, 10, 5, 7, 5, 6, 8 and 10 total 68; adding ten border characters gives
            ' the same 78 columns as the header box. The rule after the total row draws these same
            ' widths by hand, so change both together.
            DosAdd(0) = 11
            DosAdd(1) = 6
            DosAdd(2) = 10
            DosAdd(3) = 5
            DosAdd(4) = 7
            DosAdd(5) = 5
            DosAdd(6) = 6
            DosAdd(7) = 8
            DosAdd(8) = 10


            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.PrintTableTopBorder()

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            ' Captions are the remaining column names, except column 7, which prints as "Amount ".
            ' The added spaces on columns 5, 6 and 8 set those captions off from the borders.
            DosAdd.PrintItem(New String() {Trim(dtDetails.Columns(0).ColumnName), Trim(dtDetails.Columns(1).ColumnName), Trim(dtDetails.Columns(2).ColumnName), Trim(dtDetails.Columns(3).ColumnName), Trim(dtDetails.Columns(4).ColumnName & "  "), Trim(dtDetails.Columns(5).ColumnName) & " ", " " & Trim(dtDetails.Columns(6).ColumnName), "Amount ", "  " & Trim(dtDetails.Columns(8).ColumnName)}, -1)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.PrintTableClosingHeader()

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)

            Dim DrD As DataRow

            For iR = 0 To dtDetails.Rows.Count - 1

                DrD = dtDetails.Rows(iR)

                DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
                ' Each row is printed by position. Columns 4 and 7 show two decimals and column 5
                ' shows three, so 12.5 becomes "12.50" or "12.500"; Val makes blank numbers print
                ' as zero.
                DosAdd.PrintItem(New String() {Trim(DrD(0)), Trim(DrD(1)), Trim(DrD(2)), Trim(DrD(3)), Format(Val(DrD(4)), "#0.00"), Format(Val(DrD(5)), "#0.000"), Trim(DrD(6)), Format(Val(DrD(7)), "#0.00"), Trim(DrD(8))}, -1)

                DosAdd.NewLine(1)
                DosAdd.Tab(DosAdd.LeftMargin)

                DrD = Nothing
            Next iR

            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            ' Closes the item rows before the total line.
            DosAdd.PrintTableClosingHeader()


            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.CapsLock = True
            ' The total sits under column 7, with its label in column 6. At this point sngTotAmt
            ' holds the items only.
            DosAdd.PrintItem(New String() {" ", " ", " ", " ", " ", " ", "Total", Format(Val(sngTotAmt), "#0.00"), " "}, -1)
            DosAdd.CapsLock = False

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            ' This rule merges columns 0 to 5 into one cell (11+6+10+5+7+5 plus five dividers =
            ' 49) and keeps columns 6, 7 and 8 at 6, 8 and 10. That is the layout the tax and net
            ' rows below rely on.
            DosAdd.Rawdata(DosAdd.CharCons.LeftT)
            DosAdd.DrawLine(11, 45)
            DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
            DosAdd.DrawLine(6, 45)
            DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
            DosAdd.DrawLine(10, 45)
            DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
            DosAdd.DrawLine(5, 45)
            DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
            DosAdd.DrawLine(7, 45)
            DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
            DosAdd.DrawLine(5, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Plus)
            DosAdd.DrawLine(6, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Plus)
            DosAdd.DrawLine(8, 45)
            DosAdd.Rawdata(DosAdd.CharCons.Plus)
            DosAdd.DrawLine(10, 45)
            DosAdd.Rawdata(DosAdd.CharCons.RightT)

            ' A failure while fetching or printing taxes reports the error and jumps to EndSub, so
            ' the page is never displayed.
            Try
                'Tax
                Dim wsService_Fab As WovenServ.WovenService
                wsService_Fab = New WovenServ.WovenService()

                Dim ds_Fab As DataSet
                ds_Fab = New DataSet

                ' Tax rows for this order. Each row can carry a first tax and, optionally, a
                ' second one.
                tmpStr = wsService_Fab.PoTaxFabricRet(lngPoNo).OuterXml
                Dim xmlDoc_Fab As XmlDocument
                xmlDoc_Fab = New XmlDocument
                ds_Fab = GetDataSet(tmpStr, "")

                Dim dr_Fab As DataRow

                If ds_Fab.Tables.Count <> 0 Then
                    If ds_Fab.Tables(0).Rows.Count > 0 Then

                        ' Every tax row adds TaxAmt1, and TaxAmt2 when it is present, to
                        ' sngTotAmt, so the net amount is items plus all taxes. For example, items
                        ' of 1000.00 with taxes of 50.00 and 20.00 give a NetAmt of 1070.00.
                        For iTaxCount = 0 To ds_Fab.Tables(0).Rows.Count - 1
                            dr_Fab = ds_Fab.Tables(0).Rows(iTaxCount)

                            strTax1Name = Trim(dr_Fab.Item("TaxName1"))
                            strTax1Rate = Format(Val(dr_Fab.Item("TaxPer1")), "#0.00")
                            strTax1Amt = Format(Val(dr_Fab.Item("TaxAmt1")), "#0.00")
                            sngTotAmt = sngTotAmt + Val(dr_Fab.Item("TaxAmt1"))


                            DosAdd.NewLine(1)
                            DosAdd.Tab(DosAdd.LeftMargin)
                            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
                            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                            ' The tax name is right-aligned in the 49-wide merged cell so that it
                            ' ends next to the rate column.
                            DosAdd.PrintString(strTax1Name, 49, DosPrint.Align.Right, " ")
                            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                            DosAdd.PrintString(strTax1Rate, 6, DosPrint.Align.Right, " ")
                            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                            DosAdd.PrintString(strTax1Amt, 8, DosPrint.Align.Right, " ")
                            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                            DosAdd.PrintString(Space(10), 0, DosPrint.Align.Left, " ")
                            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

                            DosAdd.NewLine(1)
                            DosAdd.Tab(DosAdd.LeftMargin)
                            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")

                            DosAdd.Rawdata(DosAdd.CharCons.LeftT)
                            ' The divider after each tax row keeps the 49, 6, 8 and 10 layout.
                            DosAdd.DrawLine(49, 45)
                            DosAdd.Rawdata(DosAdd.CharCons.Plus)
                            DosAdd.DrawLine(6, 45)
                            DosAdd.Rawdata(DosAdd.CharCons.Plus)
                            DosAdd.DrawLine(8, 45)
                            DosAdd.Rawdata(DosAdd.CharCons.Plus)
                            DosAdd.DrawLine(10, 45)
                            DosAdd.Rawdata(DosAdd.CharCons.RightT)

                            ' The second tax prints only when the sixth column of the tax row,
                            ' read by position rather than by name, is non-zero. Reordering the
                            ' service's columns would change what this test checks.
                            If Val(dr_Fab(5)) <> 0 Then
                                strTax2Name = Trim(dr_Fab.Item("TaxName2"))
                                strTax2Rate = Format(Val(dr_Fab.Item("TaxPer2")), "#0.00")
                                strTax2Amt = Format(Val(dr_Fab.Item("TaxAmt2")), "#0.00")
                                sngTotAmt = sngTotAmt + Val(dr_Fab.Item("TaxAmt2"))

                                DosAdd.NewLine(1)
                                DosAdd.Tab(DosAdd.LeftMargin)
                                DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
                                DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                                DosAdd.PrintString(strTax2Name, 49, DosPrint.Align.Right, " ")
                                DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                                DosAdd.PrintString(strTax2Rate, 6, DosPrint.Align.Right, " ")
                                DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                                DosAdd.PrintString(strTax2Amt, 8, DosPrint.Align.Right, " ")
                                DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                                DosAdd.PrintString(Space(10), 0, DosPrint.Align.Left, " ")
                                DosAdd.Rawdata(DosAdd.CharCons.Vertical)

                                DosAdd.NewLine(1)
                                DosAdd.Tab(DosAdd.LeftMargin)
                                DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
                                DosAdd.Rawdata(DosAdd.CharCons.LeftT)
                                DosAdd.DrawLine(49, 45)
                                DosAdd.Rawdata(DosAdd.CharCons.Plus)
                                DosAdd.DrawLine(6, 45)
                                DosAdd.Rawdata(DosAdd.CharCons.Plus)
                                DosAdd.DrawLine(8, 45)
                                DosAdd.Rawdata(DosAdd.CharCons.Plus)
                                DosAdd.DrawLine(10, 45)
                                DosAdd.Rawdata(DosAdd.CharCons.RightT)
                            End If

                            dr_Fab = Nothing
                        Next iTaxCount
                    End If
                End If


                ' The NetAmt caption uses the 6-wide rate column and the value uses the 8-wide
                ' amount column. An amount above 99999.99 needs more than 8 characters.
                DosAdd.NewLine(1)
                DosAdd.Tab(DosAdd.LeftMargin)
                DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
                DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                DosAdd.PrintString(Space(49), 0, DosPrint.Align.Left, " ")
                DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                DosAdd.CapsLock = True
                DosAdd.PrintString("NetAmt", 6, DosPrint.Align.Right, " ")
                DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                DosAdd.PrintString(Format(Val(sngTotAmt), "#0.00"), 8, DosPrint.Align.Right, " ")
                DosAdd.CapsLock = False
                DosAdd.Rawdata(DosAdd.CharCons.Vertical)
                DosAdd.PrintString(Space(10), 0, DosPrint.Align.Left, " ")
                DosAdd.Rawdata(DosAdd.CharCons.Vertical)

                DosAdd.NewLine(1)
                DosAdd.Tab(DosAdd.LeftMargin)
                DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
                ' Closing rule of the totals block; the InvertedT joins end the three right-hand
                ' columns.
                DosAdd.Rawdata(DosAdd.CharCons.BottomLeft)
                DosAdd.DrawLine(49, 45)
                DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
                DosAdd.DrawLine(6, 45)
                DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
                DosAdd.DrawLine(8, 45)
                DosAdd.Rawdata(DosAdd.CharCons.InvertedT)
                DosAdd.DrawLine(10, 45)
                DosAdd.Rawdata(DosAdd.CharCons.BottomRight)
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Critical, Form.ActiveForm.Text)
                GoTo EndSub
            End Try

            ' The footer boxes span 76 columns plus two corners, keeping the same 78-wide layout.
            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.TopLeft)
            DosAdd.DrawLine(76, 45)
            DosAdd.Rawdata(DosAdd.CharCons.TopRight)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            ' RupeeInWord receives the net amount including taxes, so the words agree with the
            ' printed NetAmt.
            DosAdd.PrintString(RupeeInWord(sngTotAmt, "Rupees"), 76, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.LeftT)
            DosAdd.DrawLine(76, 45)
            DosAdd.Rawdata(DosAdd.CharCons.RightT)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)
            ' Remarks is only a fixed caption; no remark text from the order is printed in it.
            DosAdd.PrintString("Remarks :", 76, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.Vertical)

            DosAdd.NewLine(1)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.Rawdata(DosAdd.CharCons.BottomLeft)
            DosAdd.DrawLine(76, 45)
            DosAdd.Rawdata(DosAdd.CharCons.BottomRight)

            DosAdd.NewLine(3)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            ' The signature captions fill 52 columns, and the company name, in caps, is
            ' right-aligned in 25. It ends at column 77, where Authorized Signatory also ends on
            ' the line below.
            DosAdd.PrintString("Fabric Manager" & Space(9) & "Suppliers Confirmation" & Space(9), 52, DosPrint.Align.Left, " ")
            DosAdd.CapsLock = True
            DosAdd.PrintString("For " & Company(0), 25, DosPrint.Align.Right, " ")
            DosAdd.CapsLock = False

            DosAdd.NewLine(2)
            DosAdd.Tab(DosAdd.LeftMargin)
            DosAdd.PrintString(Space(ILeft), 0, DosPrint.Align.Left, " ")
            DosAdd.PrintString("Authorized Signatory", 77, DosPrint.Align.Right, " ")

            ' This is the only place the page is shown, and every earlier exit skips it.
            DosAdd.DisplayReport(1)

        Catch ex As Exception
            ' Errors outside the inner blocks, such as an unreadable date or a missing column, end
            ' up here with a message, and nothing is displayed.
            MsgBox(ex.Message, MsgBoxStyle.Information, "Purchase Order Report")
        End Try

EndSub:

    End Function
#End Region

#End Region

End Module
