' Builds four production and goods-receipt reports from XML returned by the WovenService web
' service. Each routine turns the XML into a DataSet through the Target helpers. The hourly
' routine renders that data as an HTML page, writes it to a file and opens it in a frmReports
' browser control. The three statement routines drop columns that should not print, set column
' options on a DosPrint object, then print the table and display the text report. The routines
' share no state, and the three statement routines catch any exception and show its full text in a
' message box.
#If DEBUG Then
Option Explicit On 
#Else
Option Explicit On 
#End If
Imports Microsoft.VisualBasic
Imports System
Imports System.IO
Imports System.Data
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Drawing.Printing
Imports System.Math
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Reflection

Partial Module ModReport
    ''' <summary>
    ''' Fetches hourly completion counts per operation for a work order, unit, date, operation and
    ''' segment, optionally narrowed by color and size. It renders a header table and one row per
    ''' operation with twelve hour columns and a row total, then shows the page. It stops early with
    ''' a message when the service returns its "Empty" markers.
    ''' </summary>
    Public Sub Win_HourComProd(ByVal lngWono As Integer, ByVal lngunitid As Integer, ByVal Dtcurr As String, ByVal Operationid As Integer, ByVal Segment As String, ByVal orderno As String, ByVal style As String, ByVal Artno As String, ByVal ipono As String, ByVal unit As String, Optional ByVal color As String = "", Optional ByVal Size As String = "")
        Dim sqlQuery, asondt, Strasondt, StrArtNo, StrSegment As String
        Dim Dset As DataSet
        Dim objfilestream As FileStream
        Dim i, a, j, k As Integer
        Dim reccount As Long
        Dim gtotal, lngTot As Integer
        Dim Flstr, strTotal As String
        Dim objService As New Target.WovenServ.WovenService
        Dim itcontrol As DataRow
        Dset = New DataSet
        Dim newrep As frmReports
        Dim objstreamwriter As StreamWriter

        ' Setting XmlResolver to Nothing keeps LoadXml from resolving external DTDs or entities in
        ' the service response.
        Dim xml As New System.Xml.XmlDocument()
        xml.XmlResolver = Nothing

        ' With no date given, "0" goes to the service and the header reads "As On:" with the
        ' current date and time. With a date, it is converted to year-month-day form for the
        ' service, and the header reads "On :" with the date as typed.
        If Len(Dtcurr) <> 0 Then
            asondt = Target.DtToYMD(Dtcurr)
            Strasondt = "On :"
        Else
            asondt = 0
            Strasondt = "As On:"
            Dtcurr = Now
        End If

        ' Blank Art No and Segment print as "-" in the header only. The raw Segment, possibly
        ' empty, is still what goes to the service below.
        If Artno = "" Then
            StrArtNo = "-"
        Else
            StrArtNo = Artno
        End If
        If Segment = "" Then
            StrSegment = "-"
        Else
            StrSegment = Segment
        End If
        ' The table names used below come from the service result. Table 0 holds one row per
        ' operation with Operationid, operation, Target and h1 through h12. Table 1 holds
        ' finaloperationid in its first row.
        xml.LoadXml(objService.HourwiseComProdRet(lngWono, lngunitid, asondt, Operationid, Segment, color, Size).OuterXml)
        Dset = Target.cnvtToDs(xml)


        If Dset.Tables.Count > 0 Then
            ' The service signals missing data with the text "Empty" in the first cell, not with
            ' an empty table. Both checks exit before any HTML is built, so no file is written.
            If Trim(Dset.Tables(0).Rows(0).Item(0)) = "Empty" Then
                MsgBox("Record Not Found !", MsgBoxStyle.Information)
                Exit Sub
            End If
            ' A table 1 marker means no final operation is set up for the line, and the star
            ' marking below depends on that value.
            If Trim(Dset.Tables(1).Rows(0).Item(0)) = "Empty" Then
                MsgBox("Enter Final Operation in Line layout Form !", MsgBoxStyle.Information)
                Exit Sub
            End If

            ' The header table holds two label/value pairs per row. The values are concatenated
            ' into the markup exactly as passed in.
            Flstr = Flstr & "<Html><Body><Center>"
            Flstr = Flstr & "<Font Face='Courier New' size=4><u><b>HourWise  Completion Production</b></u></font></Center>"
            'unit
            Flstr = Flstr & "<BR><table border=1 CellSpacing  = 0 width = 100% bordercolordark=White  bordercolorlight=Gray>"
            Flstr = Flstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
            Flstr = Flstr & "<td Width = 40 align  = left><Font size = 2> Unit : </font></td>"
            Flstr = Flstr & "<td Width = 200 align  = left><Font size = 2> " & unit & " </font></td>"
            Flstr = Flstr & "<td Width = 40 align  = left><Font size = 2> Segment : </font></td>"
            Flstr = Flstr & "<td Width = 100 align  = left><Font size = 2> " & StrSegment & " </font></td>"
            Flstr = Flstr & "</TR>"

            Flstr = Flstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
            Flstr = Flstr & "<td Width = 40 align  = left><Font size = 2> WoNo/Ipo </font></td>"
            Flstr = Flstr & "<td Width = 40 align  = left><Font size = 2> " & lngWono & "/" & ipono & "  </font></td>"
            Flstr = Flstr & "<td Width = 40 align  = left><Font size = 2> " & Strasondt & "  </font></td>"
            Flstr = Flstr & "<td Width = 140 align  = left><Font size = 2> " & Dtcurr & " </font></td>"
            Flstr = Flstr & "</TR>"

            Flstr = Flstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
            Flstr = Flstr & "<td Width = 40 align  = left><Font size = 2> Style : </font></td>"
            Flstr = Flstr & "<td Width = 100 align  = left><Font size = 2> " & style & " </font></td>"
            Flstr = Flstr & "<td Width = 80 align  = left><Font size = 2> Art No : </font></td>"
            Flstr = Flstr & "<td Width = 100 align  = left><Font size = 2> " & StrArtNo & " </font></td>"
            Flstr = Flstr & "</TR>"

            Flstr = Flstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
            Flstr = Flstr & "<td Width = 40 align  = left><Font size = 2> Color : </font></td>"
            Flstr = Flstr & "<td Width = 100 align  = left><Font size = 2> " & color & " </font></td>"
            Flstr = Flstr & "<td Width = 80 align  = left><Font size = 2> Size: </font></td>"
            Flstr = Flstr & "<td Width = 100 align  = left><Font size = 2> " & Size & " </font></td>"
            Flstr = Flstr & "</TR>"

            Flstr = Flstr & "</TABLE>"


            ' The column order here must match the cell order written in the loop: serial number,
            ' operation, target, H1 to H12, then total.
            Flstr = Flstr & "<BR><table border=1 CellSpacing  = 0 width = 100% bordercolordark=White  bordercolorlight=Gray>"
            Flstr = Flstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> Sl.No </font></th>"
            Flstr = Flstr & "<th Width = 500 align  = Center><Font size = 2> Operations </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> Target </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H1 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H2 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H3 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H4 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H5 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H6 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H7 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H8 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H9 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H10 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H11 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> H12 </font></th>"
            Flstr = Flstr & "<th Width = 40 align  = Center><Font size = 2> Total </font></th>"
            Flstr = Flstr & "</TR>"

            For a = 0 To Dset.Tables(0).Rows.Count - 1
                ' The row total is reset for each operation, so it covers only that row's twelve
                ' hours.
                lngTot = 0
                Flstr = Flstr & "<TR bordercolordark=White  bordercolorlight=Gray>"
                itcontrol = Dset.Tables(0).Rows(a)
                ' Val compares both ids numerically, so "12" and "12.0" both match. The matching
                ' row gets a "*" after its serial number to mark the final operation.
                If Val(Dset.Tables(0).Rows(a).Item("Operationid")) = Val(Dset.Tables(1).Rows(0).Item("finaloperationid")) Then
                    Flstr = Flstr & "<td Width = 40><Font size = 2> " & a + 1 & "*" & " &nbsp;</font></td>"
                Else
                    Flstr = Flstr & "<td Width = 40><Font size = 2> " & a + 1 & " &nbsp;</font></td>"
                End If

                Flstr = Flstr & "<td Width = 500><Font size = 2> " & Trim(itcontrol("operation")) & " &nbsp;</font></td>"
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("Target")) & " &nbsp;</font></td>"

                ' Each hour cell shows the trimmed raw text, but the total adds Val of it. Val
                ' gives 0 for blank or non-numeric text, so h1="5", h2="" and h3="7" add up to 12.
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h1")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h1"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h2")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h2"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h3")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h3"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h4")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h4"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h5")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h5"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h6")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h6"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h7")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h7"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h8")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h8"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h9")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h9"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h10")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h10"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h11")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h11"))
                Flstr = Flstr & "<td Width = 40><Font size = 2> " & Trim(itcontrol("h12")) & " &nbsp;</font></td>"
                lngTot = lngTot + Val(itcontrol("h12"))
                ' The row total is written after all twelve additions, right-aligned.
                Flstr = Flstr & "<td Width = 40  align=right><Font size = 2> " & lngTot & " &nbsp;</font></td>"
                gtotal = gtotal + lngTot
                itcontrol = Nothing
                Flstr = Flstr & "</TR>"
            Next
            Flstr = Flstr & "</TABLE>"
            Flstr = Flstr & "</Body></Html>"
        End If
        ' Trim of a never-assigned string gives "", so this branch runs only when the service
        ' returned no tables at all. The earlier checks already exit in the other empty cases.
        If Trim(Flstr) = "" Then
            MsgBox("No Records Found", MsgBoxStyle.Information, "Hours Details Reports")
        Else
            ' FileMode.Create truncates any existing Report.html, so each run replaces the
            ' previous report at the same fixed path. The writer is closed before navigation so
            ' the browser reads the complete file.
            objfilestream = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
            objstreamwriter = New StreamWriter(objfilestream)

            objstreamwriter.Write(Flstr)
            objstreamwriter.Close()
            objfilestream.Close()

            newrep = New frmReports
            ' Navigate2 loads the file just written into the form's web control before the form is
            ' shown.
            newrep.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
            newrep.Show()
        End If
    End Sub
    ''' <summary>
    ''' Prints an "other goods" receipt for a purchase order from GrTrims data. The first row
    ''' supplies a boxed header with supplier, PO number, PO date and delivery date. Those columns
    ''' and others not meant to print are then removed, and the remaining rows print as a table.
    ''' </summary>
    Public Sub Dos_OthersGrStatement(ByVal intPoNo As Long, ByVal StrSupplier As String)

        Dim objDosPrint As New DosPrint
        Dim Dset As DataSet
        Dim itmtype, strsqlquery, ItType, vitCont, Venid, VenDelID, itemCont As String
        Dim i, a, intType As Integer
        Dim lngItType As Long
        Dim xml As New System.Xml.XmlDocument()
        Dim objService As New Target.WovenServ.WovenService
        Dim itcontr As DataRow

        Dset = New DataSet
        Try
            Dim strXML As String = objService.GrTrims(intPoNo).OuterXml

            Dset = Target.GetDataSet(strXML, "")
            ' Only a non-empty first table produces output. Any error reaching the tables,
            ' including a missing table, is caught at the bottom of the routine.
            If Dset.Tables(0).Rows.Count > 0 Then
                itcontr = Dset.Tables(0).Rows(0)

                ' The page is 70 characters wide and the title is centred within it.
                objDosPrint.PageWidth = 70
                objDosPrint.PrintHeader("Other Goods Receipt Statement ", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
                objDosPrint.NewLine(1)
                objDosPrint.NewLine(1)
                ' The box border is 5 spaces of indent plus 49 "=" signs. Each row is "|", one
                ' space, a 16-character label, a 30-character value field and a closing "|", which
                ' totals 49 characters.
                objDosPrint.PrintString(Space(5) & New String("="c, 49), 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)

                ' The value is cut to 30 characters by Left and padded with Space(30 - length), so
                ' the closing bar lines up. A 12-character vendor gets 18 spaces; a 40-character
                ' one is cut to 30 and gets none.
                vitCont = Space(5) & "|" & Space(1) & "Supplier Name : " & Left(Trim(itcontr("Vendor")), 30)
                vitCont = vitCont & Space(30 - Len(Left(Trim(itcontr("Vendor")), 30))) & "|"
                objDosPrint.PrintString(vitCont, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)

                vitCont = Space(5) & "|" & Space(1) & "PoNo          : " & Left(Trim(itcontr("PurNo")), 30)
                vitCont = vitCont & Space(30 - Len(Left(Trim(itcontr("PurNo")), 30))) & "|"
                objDosPrint.PrintString(vitCont, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)

                vitCont = Space(5) & "|" & Space(1) & "Po Date       : " & Left(Trim(itcontr("PoDt")), 30)
                vitCont = vitCont & Space(30 - Len(Left(Trim(itcontr("PoDt")), 30))) & "|"
                objDosPrint.PrintString(vitCont, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)

                vitCont = Space(5) & "|" & Space(1) & "Del Date      : " & Left(Trim(itcontr("DelDt")), 30)
                vitCont = vitCont & Space(30 - Len(Left(Trim(itcontr("DelDt")), 30))) & "|"
                objDosPrint.PrintString(vitCont, 0, DosPrint.Align.Left, " ")
                objDosPrint.NewLine(1)

                objDosPrint.PrintString(Space(5) & New String("="c, 49), 0, DosPrint.Align.Left, " ")

                itcontr = Nothing


                If Dset.Tables.Count > 0 Then
                    objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                    ' Index 0 is set before the table is attached. The settings after Table is
                    ' assigned count positions in the trimmed table, so adding or removing a
                    ' Remove call shifts which column each index reaches.
                    objDosPrint(0) = 20

                    ' Columns.Remove by name throws ArgumentException if the service omits any of
                    ' these columns, and the Catch then shows that error. Vendor, PurNo, PoDt and
                    ' DelDt are removed because they already appear in the boxed header.
                    Dset.Tables(0).Columns.Remove("Po")
                    Dset.Tables(0).Columns.Remove("PurNo")
                    Dset.Tables(0).Columns.Remove("PoDt")
                    Dset.Tables(0).Columns.Remove("DelDt")
                    Dset.Tables(0).Columns.Remove("Vendor")
                    Dset.Tables(0).Columns.Remove("Content")
                    Dset.Tables(0).Columns.Remove("ItColor")
                    Dset.Tables(0).Columns.Remove("ItSize")
                    Dset.Tables(0).Columns.Remove("Rate")
                    Dset.Tables(0).Columns.Remove("Reject")
                    Dset.Tables(0).Columns.Remove("PoSlNo")
                    Dset.Tables(0).Columns.Remove("TrimPoNo")
                    objDosPrint.Table = Dset.Tables(0)

                    ' Column 4 of the trimmed table gets the heading "Item Type", and columns 6 to
                    ' 8 print right-aligned.
                    objDosPrint.ColumnHeader(4) = "Item Type"
                    objDosPrint(4) = 20
                    objDosPrint.ColumnAlignment(6) = DosPrint.Align.Right
                    objDosPrint.ColumnAlignment(7) = DosPrint.Align.Right
                    objDosPrint.ColumnAlignment(8) = DosPrint.Align.Right

                    ' The table is printed, the page is closed with EndPage, and only then is the
                    ' finished report displayed.
                    objDosPrint.PrintTable(Nothing, -1)
                    objDosPrint.EndPage()
                    objDosPrint.DisplayReport(1)


                End If
            End If
        Catch ex As Exception
            ' The whole exception text, including the stack trace, is shown as the message.
            MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, "Others Stock Reports")
        End Try
    End Sub
    'Gr Report
    Public Sub Dos_FabGrStatement(ByVal intPoNo As String, ByVal StrSupplier As String, ByVal StrTag As String)
        ' Prints the fabric goods-receipt table for a trimmed PO number. It has only a centred
        ' title, with no boxed header. The XML is reloaded with resolution disabled before
        ' conversion to a DataSet.
        Dim xml As New System.Xml.XmlDocument()
        Dim objService As New Target.WovenServ.WovenService
        Dim Dset As DataSet
        Dset = New DataSet
        Dim objDosPrint As New DosPrint
        Try
            Dim strXML As String = objService.GrFabric(Trim(intPoNo)).OuterXml

            Dim xmldoc As New System.Xml.XmlDocument
            xmldoc.XmlResolver = Nothing
            xmldoc.LoadXml(strXML)
            Dset = Target.cnvtToDs(xmldoc)

            ' Only the table count is checked, so an empty first table still prints the title and
            ' an empty table.
            If Dset.Tables.Count > 0 Then
                objDosPrint.PageWidth = 70
                objDosPrint.PrintHeader(" Goods Receipt Fabric Statement ", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
                objDosPrint.NewLine(1)

                If Dset.Tables.Count > 0 Then
                    objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                    objDosPrint(0) = 5

                    ' Each named column must exist or Remove throws into the Catch. Indexes 3
                    ' through 18 below count positions after these five removals.
                    Dset.Tables(0).Columns.Remove("Po")
                    Dset.Tables(0).Columns.Remove("Reject")
                    Dset.Tables(0).Columns.Remove("PoSlNo")
                    Dset.Tables(0).Columns.Remove("FabPoNo")
                    Dset.Tables(0).Columns.Remove("Rate")
                    objDosPrint.Table = Dset.Tables(0)
                    objDosPrint(3) = 20
                    objDosPrint(4) = 7
                    objDosPrint(8) = 20
                    objDosPrint(9) = 20
                    objDosPrint(10) = 20
                    objDosPrint(11) = 20
                    objDosPrint(12) = 6
                    ' Columns 16 to 18 of the trimmed fabric table print right-aligned.
                    objDosPrint.ColumnAlignment(16) = DosPrint.Align.Right
                    objDosPrint.ColumnAlignment(17) = DosPrint.Align.Right
                    objDosPrint.ColumnAlignment(18) = DosPrint.Align.Right


                    objDosPrint.PrintTable(Nothing, -1)
                    objDosPrint.EndPage()

                    objDosPrint.DisplayReport(1)

                End If
            End If
        Catch ex As Exception
            MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, "Gr Stock Reports")
        End Try
    End Sub
    ''' <summary>
    ''' Same flow as the fabric statement, but with GrTrims data, the same service method the
    ''' other-goods statement uses. Here the PO number is passed as trimmed text.
    ''' </summary>
    Public Sub Dos_TrimsGrStatement(ByVal intPoNo As String, ByVal StrSupplier As String, ByVal StrTag As String)
        Dim xml As New System.Xml.XmlDocument()
        Dim objService As New Target.WovenServ.WovenService
        Dim Dset As DataSet
        Dset = New DataSet
        Dim objDosPrint As New DosPrint
        Try
            Dim strXML As String = objService.GrTrims(Trim(intPoNo)).OuterXml

            Dim xmldoc As New System.Xml.XmlDocument
            xmldoc.XmlResolver = Nothing
            xmldoc.LoadXml(strXML)
            Dset = Target.cnvtToDs(xmldoc)

            If Dset.Tables.Count > 0 Then
                objDosPrint.PageWidth = 70
                objDosPrint.PrintHeader(" Goods Receipt Trims Statement ", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")
                objDosPrint.NewLine(1)

                If Dset.Tables.Count > 0 Then
                    objDosPrint.AllColumnAlignment = DosPrint.Align.Left
                    objDosPrint(0) = 5

                    ' Fewer columns are removed than in the other-goods statement: Vendor, dates,
                    ' Reject and the rest stay. The indexes 3 to 16 below refer to this wider
                    ' layout.
                    Dset.Tables(0).Columns.Remove("Po")
                    Dset.Tables(0).Columns.Remove("Rate")
                    Dset.Tables(0).Columns.Remove("PoSlNo")
                    Dset.Tables(0).Columns.Remove("TrimPoNo")
                    objDosPrint.Table = Dset.Tables(0)
                    objDosPrint(3) = 20

                    objDosPrint(9) = 20
                    objDosPrint(10) = 20
                    objDosPrint(11) = 20
                    ' Columns 13 to 16 of the trimmed trims table print right-aligned.
                    objDosPrint.ColumnAlignment(13) = DosPrint.Align.Right
                    objDosPrint.ColumnAlignment(14) = DosPrint.Align.Right
                    objDosPrint.ColumnAlignment(15) = DosPrint.Align.Right
                    objDosPrint.ColumnAlignment(16) = DosPrint.Align.Right


                    objDosPrint.PrintTable(Nothing, -1)
                    objDosPrint.EndPage()

                    objDosPrint.DisplayReport(1)

                End If
            End If
        Catch ex As Exception
            ' Any failure in fetching, converting, removing columns or printing ends up here with
            ' its full exception text.
            MsgBox(ex.ToString(), MsgBoxStyle.OkOnly, "Gr Trims Stock Reports")
        End Try
    End Sub
End Module
