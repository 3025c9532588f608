' Produces approval listings of open, not-yet-approved fabric and trim purchase orders, either as
' an HTML page shown in a report form or as a paged text report. Each routine builds a SQL filter
' from the caller's optional criteria and sends the query through the WovenService web service.
' GetDataSet then turns the returned XML back into a DataSet. A criterion that pins one value (PO
' number, supplier, date range) is printed once in the report header instead of repeating in every
' row. The two HTML routines share one output file, Report.html under the common application data
' folder, and each call overwrites it before frmReports navigates to it.
Imports System.Data
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports VB = Microsoft.VisualBasic
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports Target.Library
Imports CrystalDecisions.CrystalReports.Engine
Imports BarcodeLib.Barcode.WinForms
Imports System.IO
Imports System.Drawing.Printing
Imports System.Net.Mail
Imports System.Windows.Forms

Partial Module ModReport
#Region "ModReport-Purchase order Approved-Fabric Total Win Function "
    ''' <summary>
    ''' Builds the fabric approval page. A zero SupId or lngPoNo, an empty PoDateFrom or
    ''' DelDateFrom, or a Potype of "A" each mean no filter on that field. lngPoNo filters the query
    ''' while purNo is only written into the header, so a caller picking one order passes both.
    ''' </summary>
    Public Sub Win_Fabric_PO_Approval(ByVal SupName As String, ByVal SupId As Long, Optional ByVal PoDateFrom As String = "", Optional ByVal PoDateTo As String = "", Optional ByVal DelDateFrom As String = "", Optional ByVal DelDateTo As String = "", Optional ByVal lngPoNo As Long = Nothing, Optional ByVal Potype As String = "", Optional ByVal purNo As Long = Nothing)
        Dim Sql As String
        Dim Strhtml As String
        Dim rsFabricPoApproval As New DataSet
        Dim ws As New WovenServ.WovenService
        Dim fStream As System.IO.FileStream
        Dim fWriter As System.IO.StreamWriter
        Dim xml As String
        Dim frmobj As frmReports
        Dim i As Integer
        Dim j As Integer
        Dim AddRow As Integer
        Dim gtTotal As Double
        Dim W_SRowNo As Integer
        Dim W_ERowNo As Integer
        Dim W_Str As String
        Dim Wstr_C As String

        ' Every filter starts from open (PoClose 'N') and unapproved (Approved 'N') headers joined
        ' to their vendor row in tblGenMst. Doubling single quotes keeps the PO type inside its
        ' SQL string literal.
        If Potype <> "A" Then
            W_Str = W_Str & " where  V.AccId=F.VendorId And F.PoClose ='N' And F.Approved ='N' And F.POType ='" & Replace(Potype, "'", "''") & "' "
        Else
            W_Str = W_Str & " where  V.AccId=F.VendorId And F.PoClose ='N' And F.Approved ='N'"
        End If
        ' Val of the Long gives a Double; zero, which is also the default of the optional
        ' parameters, leaves the filter out.
        If Val(SupId) <> 0 Then
            W_Str = W_Str & " And F.VendorId = " & Val(SupId)
        End If
        If Val(lngPoNo) <> 0 Then
            W_Str = W_Str & " And F.PoNo = " & Val(lngPoNo)
        End If
        ' Only the from-date decides whether a PO date range applies; the to-date is then used as
        ' given. Style 103 reads both as dd/mm/yyyy, so "05/03/2024" is 5 March, and both ends are
        ' inclusive.
        If Len(PoDateFrom) <> 0 Then
            W_Str = W_Str & " And F.PoDt >= convert(DateTime,'" & Trim(Replace(PoDateFrom, "'", "''")) & "',103) and F.PoDt <= convert(DateTime,'" & Trim(Replace(PoDateTo, "'", "''")) & "',103)"
        End If
        ' Same pattern for the delivery date, using BETWEEN, which is also inclusive at both ends.
        If Len(DelDateFrom) <> 0 Then
            W_Str = W_Str & " And F.DelDt Between convert(DateTime,'" & Trim(Replace(DelDateFrom, "'", "''")) & "',103) And convert(DateTime, '" & Trim(Replace(DelDateTo, "'", "''")) & "',103)"
        End If

        ' The displayed PO number joins type and purchase number, e.g. type "X" with PurNo 15
        ' gives "X-15". The sort casts PoNo to int so 9 comes before 10 rather than after it as
        ' text would. The five result columns, in this order, are what the grid and the footer
        ' arithmetic below rely on.
        Sql = "SELECT convert(varchar(10),F.PoType) + '-' + Convert(VarChar(10),F.PurNo) As PoNo,V.AccName As Supplier,Convert(Varchar(10),F.PoDt,103) As PoDate,Convert(varchar(10),F.DelDt,103) As DelDate,F.TotAmt as Amount from tblFabPurHdr F,tblGenMst V " & W_Str & " Order By CAST(F.PoNo AS int)"
        xml = Nothing
        ' ExecuteQuery returns an XML node whose markup GetDataSet turns back into tables; a
        ' result with no table is reported as no records.
        xml = ws.ExecuteQuery(Sql).OuterXml
        rsFabricPoApproval = GetDataSet(xml, "")
        If rsFabricPoApproval.Tables.Count <= 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, "Fabric Po Approval")
            Exit Sub
        End If
        If rsFabricPoApproval.Tables.Count > 0 Then
            With rsFabricPoApproval.Tables(0).Rows(0)
                Strhtml = Strhtml & "<Html><Body><Center>"
                Strhtml = Strhtml & "<Font Face='Courier New' size=4><u><b>Fabric PO Approval</b></u></font></Center><BR>"

                ' The criteria table opens only when at least one filter was given, and the same
                ' test at the close keeps the tags paired. The company row is written either way.
                If Val(lngPoNo) <> 0 Or Val(SupId) <> 0 Or Len(PoDateFrom) <> 0 Or Len(DelDateFrom) <> 0 Then
                    Strhtml = Strhtml & "<table border=1 CellSpacing  = 0 width = 50% bordercolordark=white bordercolorlight=gray>"

                End If
                Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                Strhtml = Strhtml & "<TD><B><Font size = 3 >Company         :</Font></B></TD><TD><Font size = 2 >" & gblCompDet.Company & "&nbsp;</Font><BR></TD></TR>"


                ' AddRow counts the filters shown in the header. Each one also removes a column
                ' from the grid, and the footer padding below depends on that count.
                If Val(lngPoNo) <> 0 Then
                    Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    Strhtml = Strhtml & "<TD><B><Font size = 3 >PO No            :</Font></B></TD><TD><Font size = 2 >" & purNo & "&nbsp;</Font></TD></TR><BR>"
                    AddRow = AddRow + 1
                End If
                If Val(SupId) <> 0 Then
                    Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    Strhtml = Strhtml & "<TD><B><Font size = 3>Vendor Name     :</Font></B></TD><TD><Font size = 2 >" & SupName & "&nbsp;</Font></TD></TR><BR>"
                    AddRow = AddRow + 1
                End If
                If Len(PoDateFrom) <> 0 Then
                    Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    Strhtml = Strhtml & "<TD><B><Font size = 3>PoDate Between   :</Font></B></TD><TD><Font size = 2 >" & VB.Format(PoDateFrom, "Short Date") & "</Font><B><Font size = 3>&nbsp;To&nbsp;</Font></B><Font size = 2>" & VB.Format(PoDateTo, "Short Date") & "&nbsp;</Font></TD></TR><BR>"
                    AddRow = AddRow + 1
                End If
                If Len(DelDateFrom) <> 0 Then
                    Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                    Strhtml = Strhtml & "<TD><B><Font size = 3>Delivery Date Between    :</Font></B></TD><TD><Font size = 2 >" & VB.Format(DelDateFrom, "Short Date") & "</Font><B><Font size = 3>&nbsp;To&nbsp;</Font></B><Font size = 2>" & VB.Format(DelDateTo, "Short Date") & "</Font><BR></TD></TR>"
                    AddRow = AddRow + 1
                End If
            End With

            If Val(lngPoNo) <> 0 Or Val(SupId) <> 0 Or Len(PoDateFrom) <> 0 Or Len(DelDateFrom) <> 0 Then
                Strhtml = Strhtml & "</table>"
            End If

            ' Headings appear only for criteria that were not fixed, in the same order and under
            ' the same tests as the row cells, so headings and cells stay aligned.
            Strhtml = Strhtml & "<BR><table border=1 CellSpacing  = 0 width = 500 bordercolordark=white bordercolorlight=gray>"
            Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
            If Val(lngPoNo) = 0 Then
                Strhtml = Strhtml & "<th Width = 40 align  = Center><Font size = 2> PoNo </font></th>"
            End If
            If Val(SupId) = 0 Then
                Strhtml = Strhtml & "<th Width = 200 align  = Center><Font size = 2> Supplier </font></th>"
            End If
            If Len(Trim(PoDateFrom)) = 0 Then
                Strhtml = Strhtml & "<th Width = 80 align  = Center><Font size = 2> PoDate </font></th>"
            End If
            If Len(Trim(DelDateFrom)) = 0 Then
                Strhtml = Strhtml & "<th Width = 80 align  = Center><Font size = 2> DelReqDate </font></th>"
            End If
            Strhtml = Strhtml & "<th Width = 80 align  = Center><Font size = 2> Amount </font></th>"

            Strhtml = Strhtml & "</TR>"
            ' Each row writes the same optional cells as the headings, then the amount, and adds
            ' it to the running total. The trailing nbsp keeps an empty value from collapsing its
            ' cell.
            For i = 0 To rsFabricPoApproval.Tables(0).Rows.Count - 1
                Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
                With rsFabricPoApproval.Tables(0).Rows(i)
                    If Val(lngPoNo) = 0 Then
                        Strhtml = Strhtml & "<td Width = 40><Font size = 2> " & Trim(.Item("PoNo")) & " &nbsp;</font></td>"
                    End If
                    If Val(SupId) = 0 Then
                        Strhtml = Strhtml & "<td Width = 200><Font size = 2> " & Trim(.Item("Supplier")) & " &nbsp;</font></td>"
                    End If
                    If Len(Trim(PoDateFrom)) = 0 Then
                        Strhtml = Strhtml & "<td Width = 80><Font size = 2> " & Trim(.Item("PoDate")) & " &nbsp;</font></td>"
                    End If
                    If Len(Trim(DelDateFrom)) = 0 Then
                        Strhtml = Strhtml & "<td Width = 80><Font size = 2> " & Trim(.Item("DelDate")) & " &nbsp;</font></td>"
                    End If
                    ' Amounts show two decimals, e.g. 1234.5 becomes 1234.50. Val parses the cell,
                    ' so the grand total sums the same numbers that are displayed.
                    Strhtml = Strhtml & "<td Width = 80 Align  = Right><Font size = 2> " & VB.Format(Val(.Item("Amount")), "#0.00") & " &nbsp;</font></td>"
                    gtTotal = gtTotal + Val(.Item("Amount"))
                End With
                Strhtml = Strhtml & "</TR>"
            Next
            Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
            ' Padding leaves room for the label and total cells. With no filters, 5 columns minus
            ' (0 + 3) runs j from 0 to 2: three blanks plus the label and total make five cells
            ' under five columns, with the total under Amount. With one filter, j runs 0 to 1: two
            ' blanks plus two cells for four columns.
            For j = 0 To (rsFabricPoApproval.Tables(0).Columns.Count - (AddRow + 3))
                Strhtml = Strhtml & "<td Width = 80><Font size = 2> </font></td>"
            Next
            Strhtml = Strhtml & "<th Width = 80 align  = Right><Font size = 2> Total Amount </font></th>"
            Strhtml = Strhtml & "<th Width = 80 align  = Right><Font size = 2> " & VB.Format(Val(gtTotal), "#0.00") & " </font></th>"
            Strhtml = Strhtml & "</TR>"
            Strhtml = Strhtml & "</TABLE>"
            Strhtml = Strhtml & "</Body></Html>"
        End If
        ' Returns early only when no markup at all was produced.
        If Trim(Strhtml) = "" Then
            MsgBox("No Records Found", MsgBoxStyle.Information, "Fabric Po Approval Reports")
            Exit Sub
        End If

        'make new html file

        If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If
        ' The file at this fixed path is deleted first and then recreated with FileMode.Create, so
        ' each report replaces the previous one. Closing the writer flushes the text before the
        ' stream closes and before the form loads the page.
        fStream = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
        fWriter = New System.IO.StreamWriter(fStream)
        fWriter.Write(Strhtml) 'write file
        fWriter.Close()        'close
        fStream.Close()

        'make a new frm obj
        frmobj = New frmReports
        'assign the file to this controls document source
        frmobj.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        'show it
        frmobj.Show()
    End Sub
#End Region
#Region "ModReport-Purchase order Approved-Fabric Total Dos Function "
    ''' <summary>
    ''' Prints the same fabric listing through DosPrint as fixed-width text. The filter and the
    ''' column list are built together here. PO number and supplier are either filtered and printed
    ''' in the header or added as columns. The PO date and delivery date columns are selected in
    ''' every case.
    ''' </summary>
    Public Sub Dos_Fabric_PO_Approval(ByVal SupName As String, ByVal SupId As Long, Optional ByVal PoDateFrom As String = "", Optional ByVal PoDateTo As String = "", Optional ByVal DelDateFrom As String = "", Optional ByVal DelDateTo As String = "", Optional ByVal lngPoNo As Long = Nothing, Optional ByVal Potype As String = "", Optional ByVal PurNo As Long = Nothing)
        Dim Sql As String
        Dim GenSql As String
        Dim rsFabricPoApproval As New DataSet
        Dim ws As New WovenServ.WovenService
        Dim i As Integer
        Dim j As Integer
        Dim W_Str As String
        Dim mPrint As DosPrint
        Dim xml As String
        Dim W_ColStr As String


        rsFabricPoApproval = New DataSet
        mPrint = New DosPrint
        W_ColStr = ""
        ' Layout in DosPrint units: 72 lines per page with page numbers. The header lines below
        ' are laid out against the page width in effect before it is set to 70 further down.
        mPrint.LeftMargin = 2
        mPrint.TopMargin = 1
        mPrint.BottomMargin = 1
        mPrint.PageHeight = 72
        mPrint.AllowPageNo = True

        If Potype <> "A" Then
            W_Str = W_Str & " where  V.AccId=F.VendorId And F.PoClose ='N' And F.Approved ='N' And F.POType ='" & Replace(Potype, "'", "''") & "' "
        Else
            W_Str = W_Str & " where  V.AccId=F.VendorId And F.PoClose ='N' And F.Approved ='N'"
        End If

        mPrint.NewLine(1)
        mPrint.PrintHeader("Fabric Po to be Approval", mPrint.PageWidth, DosPrint.Align.Centre, " ")
        mPrint.NewLine(1)
        mPrint.NewLine(1)

        mPrint.Tab(mPrint.LeftMargin)
        mPrint.PrintString("Company : " & Trim(gblCompDet.Company), mPrint.PageWidth, DosPrint.Align.Left, " ")

        If Val(lngPoNo) <> 0 Then
            mPrint.NewLine(1)
            mPrint.Tab(mPrint.LeftMargin)
            ' The header shows PurNo, while the query filters on lngPoNo.
            mPrint.PrintString("PoNo. : " & Val(PurNo), mPrint.PageWidth, DosPrint.Align.Left, " ")
            W_Str = W_Str & " And F.PoNo = " & Val(lngPoNo)
        Else
            ' Each column fragment starts with a comma so any mix of filters can be appended in
            ' turn; the leading comma is stripped once the list is complete.
            W_ColStr = W_ColStr & ",convert(varchar(10),F.PoType) + '-' + Convert(VarChar(10),F.PurNo) As PoNo"
        End If
        If Val(SupId) <> 0 Then
            mPrint.NewLine(1)
            mPrint.Tab(mPrint.LeftMargin)
            mPrint.PrintString("Supplier Name : " & Trim(SupName), mPrint.PageWidth, DosPrint.Align.Left, " ")
            W_Str = W_Str & " And F.VendorId = " & Val(SupId)
        Else
            W_ColStr = W_ColStr & ",V.AccName As Supplier"
        End If
        If Len(PoDateFrom) <> 0 Then
            mPrint.NewLine(1)
            mPrint.Tab(mPrint.LeftMargin)
            mPrint.PrintString("PoDate Between : " & VB.Format(PoDateFrom, "Short Date") & " And " & VB.Format(PoDateTo, "Short Date"), mPrint.PageWidth, DosPrint.Align.Left, " ")
            W_Str = W_Str & " And F.PoDt >= convert(DateTime,'" & Trim(Replace(PoDateFrom, "'", "''")) & "',103) and F.PoDt <= convert(DateTime,'" & Trim(Replace(PoDateTo, "'", "''")) & "',103)"
            ' The date column is wanted whether or not the date filter is set, so both branches
            ' add it.
            W_ColStr = W_ColStr & ",Convert(Varchar(10),F.PoDt,103) As PoDate"
        Else
            W_ColStr = W_ColStr & ",Convert(Varchar(10),F.PoDt,103) As PoDate"
        End If
        If Len(DelDateFrom) <> 0 Then
            mPrint.NewLine(1)
            mPrint.Tab(mPrint.LeftMargin)
            mPrint.PrintString("Delivary Date.: " & VB.Format(DelDateFrom, "Short Date") & " And " & VB.Format(DelDateTo, "Short Date"), mPrint.PageWidth, DosPrint.Align.Left, " ")
            W_Str = W_Str & " And F.DelDt Between convert(DateTime,'" & Trim(Replace(DelDateFrom, "'", "''")) & "',103) And convert(DateTime, '" & Trim(Replace(DelDateTo, "'", "''")) & "',103)"
            W_ColStr = W_ColStr & ",Convert(varchar(10),F.DelDt,103) As DelReqDate"
        Else
            W_ColStr = W_ColStr & ",Convert(varchar(10),F.DelDt,103) As DelReqDate"
        End If
        ' Amount is appended last, so it is always the final column, which the alignment and
        ' summary below depend on.
        W_ColStr = W_ColStr & ",TotAmt as Amount"
        ' Mid from position 2 drops the leading comma, e.g. ",V.AccName As Supplier,..." becomes
        ' "V.AccName As Supplier,...". Passing the full length is harmless because Mid stops at
        ' the end of the string.
        W_ColStr = Mid(W_ColStr, 2, Len(W_ColStr))

        GenSql = "SELECT " & W_ColStr & " from tblFabPurHdr F,tblGenMst V " & W_Str & " Order By CAST(F.PoNo AS int) "
        xml = Nothing
        xml = ws.ExecuteQuery(GenSql).OuterXml
        rsFabricPoApproval = GetDataSet(xml, "")

        ' A result with no table ends here, before the page width and table are set.
        If rsFabricPoApproval.Tables.Count <= 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, "Fabric Po Approval")
            Exit Sub
        End If

        ' The width is set after the header lines are printed, so it applies to the table and
        ' summary only.
        mPrint.PageWidth = 70
        mPrint.Table = rsFabricPoApproval.Tables(0)
        ' With a blank supplier name the second column is widened to 20 characters; when no PO
        ' filter is given, that column is Supplier.
        If Trim(SupName) = "" Then
            mPrint.ColumnWidth(1) = 20
        End If
        mPrint.AllColumnAlignment = DosPrint.Align.Left
        ' Only the last column, Amount, is right-aligned.
        mPrint.ColumnAlignment(rsFabricPoApproval.Tables(0).Columns.Count - 1) = DosPrint.Align.Right
        mPrint.PrintTable(Nothing, -1)

        mPrint.NewLine(1)
        ' The summary totals the last column, giving the grand amount under the table, and
        ' DisplayReport then shows the finished text.
        mPrint.SummaryFields = New Integer() {rsFabricPoApproval.Tables(0).Columns.Count - 1}
        mPrint.InsertSummary(DosPrint.Align.Right, True, "", 0, False)
        mPrint.DisplayReport(1)
    End Sub
#End Region
#Region "ModReport-Purchase order Approved-Trims Total Win Function "
    ''' <summary>
    ''' Builds the trim approval page from tblTrimPurHdr. Parameters mean the same as in the fabric
    ''' version: zeros and empty strings skip a filter, Potype "A" means all types, and Purno is
    ''' only displayed.
    ''' </summary>
    Public Sub Win_Trim_PO_Approval(ByVal SupName As String, ByVal SupId As Long, Optional ByVal PoDateFrom As String = "", Optional ByVal PoDateTo As String = "", Optional ByVal DelDateFrom As String = "", Optional ByVal DelDateTo As String = "", Optional ByVal lngPoNo As Long = Nothing, Optional ByVal Potype As String = "", Optional ByVal Purno As Long = Nothing)
        Dim Sql As String
        Dim Strhtml As String
        Dim rsTrimPoApproval As New DataSet
        Dim ws As New WovenServ.WovenService
        Dim fStream As System.IO.FileStream
        Dim fWriter As System.IO.StreamWriter
        Dim xml As String
        Dim frmobj As frmReports
        Dim i As Integer
        Dim j As Integer
        Dim AddRow As Integer
        Dim gtTotal As Double
        Dim W_SRowNo As Integer
        Dim W_ERowNo As Integer
        Dim W_Str As String
        Dim Wstr_C As String

        ' W_Str holds the conditions without WHERE; the query adds the keyword itself.
        W_Str = W_Str & " V.AccId=T.VendorId And T.PoClose ='N' And T.Approved ='N'"

        If Potype <> "A" Then
            W_Str = W_Str & "And T.POType ='" & Replace(Potype, "'", "''") & "'"
        End If
        If Val(SupId) <> 0 Then
            W_Str = W_Str & "And T.VendorId = " & Val(SupId) & ""
        End If
        If Val(lngPoNo) <> 0 Then
            W_Str = W_Str & " And  T.PoNo = " & Val(lngPoNo)
        End If
        If Len(PoDateFrom) <> 0 Then
            W_Str = W_Str & " And T.PoDt >= Convert(Datetime,'" & Trim(Replace(PoDateFrom, "'", "''")) & "',103) And T.PoDt <= Convert(DateTime,'" & Trim(Replace(PoDateTo, "'", "''")) & "',103)"
        End If
        If Len(DelDateFrom) <> 0 Then
            W_Str = W_Str & " And T.DelDt >= Convert(Datetime,'" & Trim(Replace(DelDateFrom, "'", "''")) & "',103) And T.DelDt <= Convert(DateTime,'" & Trim(Replace(DelDateTo, "'", "''")) & "',103)"
        End If

        ' Six columns come back: PurNo, Supplier, PoDate, DelDate, TrimPoType and Amount.
        ' TrimPoType is never shown, which is why the footer padding subtracts one more than on
        ' the fabric page. Rows sort on PoNo as stored, without a cast.
        Sql = "SELECT T.PurNo As PurNo,V.AccName As Supplier,Convert(VarChar(10),T.PoDt,103) As PoDate,Convert(Varchar(10),T.DelDt,103) As DelDate, T.PoType as TrimPoType,isnull(TotAmt,0) as Amount from tblTrimPurHdr T,tblGenMst V where " & W_Str & " Order By T.PoNo"

        xml = Nothing
        xml = ws.ExecuteQuery(Sql).OuterXml
        rsTrimPoApproval = GetDataSet(xml, "")
        If rsTrimPoApproval.Tables.Count <= 0 Then
            MsgBox("Records Not Found", MsgBoxStyle.Information, "Fabric Po Approval")
            Exit Sub
        End If

        Strhtml = Strhtml & "<Html><Body>"
        Strhtml = Strhtml & "<Center><Font Face='Courier New' size=4><u><b>Trim PO Approval</b></u></font></Center><BR>"
        ' The header is written as preformatted text so the padded labels line up.
        Strhtml = Strhtml & "<PRE><B><Font size = 3>Company    :</Font></B><Font size = 2 >" & gblCompDet.Company & "</Font><BR>"

        ' As on the fabric page, AddRow counts header criteria and each one removes a grid column.
        If Val(lngPoNo) <> 0 Then
            Strhtml = Strhtml & "<B><Font size = 3>Pur No      :</Font></B><Font size = 2 >" & Purno & "</Font><BR>"
            AddRow = AddRow + 1

        End If
        If Val(SupId) <> 0 Then
            Strhtml = Strhtml & "<B><Font size = 3 >Vendor Name:</Font></B><Font size = 2 >" & SupName & "</Font><BR>"
            AddRow = AddRow + 1

        End If
        If Len(PoDateFrom) <> 0 Then
            Strhtml = Strhtml & "<B><Font size = 3 >Between    :</Font></B><Font size = 2 >" & VB.Format(PoDateFrom, "Short Date") & "</Font><B><Font size = 3 >&nbsp;To&nbsp;</Font></B><Font size = 2>" & VB.Format(PoDateTo, "Short Date") & "</Font></PRE>"
            AddRow = AddRow + 1
        End If
        If Len(DelDateFrom) <> 0 Then
            Strhtml = Strhtml & "<B><Font size = 3 >Between    :</Font></B><Font size = 2 >" & VB.Format(DelDateFrom, "Short Date") & "</Font><B><Font size = 3 >&nbsp;To&nbsp;</Font></B><Font size = 2>" & VB.Format(DelDateTo, "Short Date") & "</Font></PRE>"
            AddRow = AddRow + 1
        End If

        Strhtml = Strhtml & "<table border=1 CellSpacing = 0 width = 500 bordercolordark=white bordercolorlight=gray>"
        Strhtml = Strhtml & "<table border=1 CellSpacing  = 0 width = 500 bordercolordark=white bordercolorlight=gray>"
        Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
        If Val(lngPoNo) = 0 Then
            Strhtml = Strhtml & "<th Width = 40 align  = Center><Font size = 2> Pur No </font></th>"
        End If
        If Val(SupId) = 0 Then
            Strhtml = Strhtml & "<th Width = 200 align  = Center><Font size = 2> Supplier </font></th>"
        End If
        If Len(PoDateFrom) = 0 Then
            Strhtml = Strhtml & "<th Width = 80 align  = Center><Font size = 2> PoDate </font></th>"
        End If
        If Len(DelDateFrom) = 0 Then
            Strhtml = Strhtml & "<th Width = 80 align  = Center><Font size = 2> DelDate </font></th>"
        End If
        Strhtml = Strhtml & "<th Width = 80 align  = Center><Font size = 2> Amount </font></th>"
        Strhtml = Strhtml & "</TR>"
        ' Cells follow the same tests as the headings above; the amount is shown and summed for
        ' every row.
        For i = 0 To rsTrimPoApproval.Tables(0).Rows.Count - 1
            Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
            With rsTrimPoApproval.Tables(0).Rows(i)
                If Val(lngPoNo) = 0 Then
                    Strhtml = Strhtml & "<td Width = 40><Font size = 2> " & Trim(.Item("PurNo")) & "&nbsp; </font></td>"
                End If
                If Val(SupId) = 0 Then
                    Strhtml = Strhtml & "<td Width = 200><Font size = 2> " & Trim(.Item("Supplier")) & "&nbsp; </font></td>"
                End If
                If Len(Trim(PoDateFrom)) = 0 Then
                    Strhtml = Strhtml & "<td Width = 80><Font size = 2> " & Trim(.Item("PoDate")) & " &nbsp;</font></td>"
                End If
                If Len(Trim(DelDateFrom)) = 0 Then
                    Strhtml = Strhtml & "<td Width = 80><Font size = 2> " & Trim(.Item("DelDate")) & " &nbsp;</font></td>"
                End If
                Strhtml = Strhtml & "<td Width = 80 align  = Right><Font size = 2> " & VB.Format(Val(.Item("Amount")), "#0.00") & " &nbsp;</font></td>"
                gtTotal = gtTotal + Val(.Item("Amount"))
            End With
            Strhtml = Strhtml & "</TR>"
        Next
        Strhtml = Strhtml & "<TR bordercolordark=White  bordercolorlight=Gray>"
        ' Subtracting AddRow + 4 accounts for the unshown TrimPoType column. With no filters, 6
        ' minus 4 runs j from 0 to 2: three blanks plus the label and total fill the five
        ' displayed columns. With two filters, j runs 0 to 0: one blank plus two cells over three
        ' columns.
        For j = 0 To (rsTrimPoApproval.Tables(0).Columns.Count - (AddRow + 4))
            Strhtml = Strhtml & "<td Width = 80><Font size = 2> </font></td>"
        Next
        Strhtml = Strhtml & "<th Width = 80 align  = Right><Font size = 2> Total Amount </font></th>"
        Strhtml = Strhtml & "<th Width = 80 align  = Right><Font size = 2> " & VB.Format(Val(gtTotal), "#0.00") & " </font></th>"
        Strhtml = Strhtml & "</TR>"
        Strhtml = Strhtml & "</TABLE>"
        Strhtml = Strhtml & "</Body></Html>"

        ' This is the same shared output file as the fabric page, so the report run last is the
        ' one on disk. The path below differs only in letter case, which Windows treats as the
        ' same file.
        If Len(Dir(Application.CommonAppDataPath & "\Report.html", FileAttribute.Normal)) Then
            Kill(Application.CommonAppDataPath & "\Report.html")
        End If
        fStream = New System.IO.FileStream(Application.CommonAppDataPath & "\Report.Html", IO.FileMode.Create)
        fWriter = New System.IO.StreamWriter(fStream)
        fWriter.Write(Strhtml) 'write file
        fWriter.Close()        'close
        fStream.Close()

        'make a new frm obj
        frmobj = New frmReports
        'assign the file to this controls document source
        frmobj.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        'show it
        frmobj.Show()

    End Sub
#End Region
End Module
