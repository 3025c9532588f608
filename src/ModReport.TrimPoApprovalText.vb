' Builds and shows a plain-text report of trim purchase orders that are still open and not yet
' approved, and also holds ADDFabric, which returns HTML table header cells. Dos_Trim_PO_Approval
' sets up a DosPrint page and then prints one heading line for each filter it is given. In the
' same pass it grows a WHERE clause and a select-column list, runs the query through
' WovenService.ExecuteQuery and turns the returned XML into a DataSet. Because the column list
' depends on which filters were passed, the column indexes later used for widths, alignment and
' the total shift with the arguments.
Option Strict Off
Option Explicit On

Imports System.Data.SqlClient
Imports ADODB
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel
Imports System.Runtime.InteropServices.Marshal
Imports VB = Microsoft.VisualBasic
Imports System.Math
Imports System.Drawing.Graphics
Imports System.Drawing.Printing
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Win.Spread
Imports CrystalDecisions.ReportSource
Imports Target.PDS.Design
Imports Target.ProdSupport.Support

Partial Module ModReport
    'Name of Program    : Trim PO to be Approval
    'Function           : Dos_Trim_PO_Approval
    'Created Date       : 24-09-09
    'Purpose            : Used to get the Trim Po to be Approval

    Public Sub Dos_Trim_PO_Approval(ByVal SupName As String, ByVal SupId As Long, Optional ByVal PoDateFrom As String = "", Optional ByVal PoDateTo As String = "", Optional ByVal DelDateFrom As String = "", Optional ByVal DelDateTo As String = "", Optional ByVal lngPoNo As Long = 0, Optional ByVal Potype As String = "", Optional ByVal purno As Long = 0)
        Dim ObjWovenServ As New Target.WovenServ.WovenService
        Dim rsd As New DataSet
        Dim strSql As String
        Dim strSupId As String
        Dim strFilter As String
        Dim Dataout As DosPrint
        Dim StrSelect As String
        Dim lngSeqColSpan As Long
        Dim sup As String

        ' Margins, page height and page numbering are set before the header is printed so that the
        ' heading lines are laid out on this page setup.
        Dataout = New DosPrint
        sup = ""
        Dataout.LeftMargin = 2
        Dataout.TopMargin = 1
        Dataout.BottomMargin = 1
        Dataout.PageHeight = 72
        Dataout.AllowPageNo = True

        ' Potype "A" means no PO-type filter, and any other value, even an empty one, adds an
        ' equality test on T.POType with its quotes doubled. Both branches keep the vendor join
        ' and the open, unapproved conditions, and strFilter starts as Nothing, which concatenates
        ' as empty text.
        If Not Potype = "A" Then
            strFilter = strFilter & " where  V.AccId=T.VendorId And T.PoClose ='N' And T.Approved ='N' And T.POType ='" & Replace(Potype, "'", "''") & "' "
        Else
            strFilter = strFilter & " where  V.AccId=T.VendorId And T.PoClose ='N' And T.Approved ='N'"
        End If

        Dataout.PrintHeader("Trims Po to be Approval", Dataout.PageWidth, DosPrint.Align.Centre, " ")
        Dataout.NewLine()
        Dataout.NewLine()
        Dataout.Tab(Dataout.LeftMargin)
        Dataout.PrintString("Company    : " & gblCompDet.Company, Dataout.PageWidth, DosPrint.Align.Left, " ")
        ' A nonzero lngPoNo narrows the result to that one PO and leaves PurNo out of the columns;
        ' with 0, PurNo becomes the first column.
        If Val(lngPoNo) <> 0 Then
            Dataout.NewLine()
            Dataout.Tab(Dataout.LeftMargin)

            Dataout.PrintString("PoNo. : " & Val(purno), Dataout.PageWidth, DosPrint.Align.Left, " ")
            strFilter = strFilter & " And T.PoNo = " & Val(lngPoNo)
        Else
            sup = sup & ",convert(varchar(10),T.PurNo) As PurNo"
        End If
        ' A nonzero SupId filters on T.VendorId and leaves the Supplier column out, because every
        ' row would show the same supplier.
        If Not Val(SupId) = 0 Then
            Dataout.NewLine()
            Dataout.Tab(Dataout.LeftMargin)
            Dataout.PrintString("Supplier Name : " & Trim(SupName), Dataout.PageWidth, DosPrint.Align.Left, " ")
            strFilter = strFilter & " And T.VendorId = " & Val(SupId)
        Else
            sup = sup & ",V.AccName As Supplier"
        End If

        ' The dates are parsed as day/month/year by SQL style 103. PoDateTo is only used when
        ' PoDateFrom is non-empty, and the bounds are inclusive. PoDate is added in both branches,
        ' so it is always a column.
        If Not Len(PoDateFrom) = 0 Then
            Dataout.NewLine()
            Dataout.Tab(Dataout.LeftMargin)
            Dataout.PrintString("PoDate Between : " & Format(PoDateFrom, "Short Date") & " And " & Format(PoDateTo, "Short Date"), Dataout.PageWidth, DosPrint.Align.Left, " ")
            strFilter = strFilter & " And T.PoDt >= convert(DateTime,'" & Replace(Trim(PoDateFrom), "'", "''") & "',103) and T.PoDt <= convert(DateTime,'" & Replace(Trim(PoDateTo), "'", "''") & "',103)"
            sup = sup & ",Convert(Varchar(10),T.PoDt,103) As PoDate"
        Else
            sup = sup & ",Convert(Varchar(10),T.PoDt,103) As PoDate"
        End If
        ' BETWEEN is also inclusive, so a delivery date equal to either bound is kept. DelReqDate
        ' is likewise always selected.
        If Not Len(DelDateFrom) = 0 Then
            Dataout.NewLine()
            Dataout.Tab(Dataout.LeftMargin)
            Dataout.PrintString("Delivary Date.: " & Format(DelDateFrom, "Short Date") & " And " & Format(DelDateTo, "Short Date"), Dataout.PageWidth, DosPrint.Align.Left, " ")
            strFilter = strFilter & " And T.DelDt Between convert(DateTime,'" & Replace(Trim(DelDateFrom), "'", "''") & "',103) And convert(DateTime, '" & Replace(Trim(DelDateTo), "'", "''") & "',103)"
            sup = sup & ",Convert(varchar(10),T.DelDt,103) As DelReqDate"
        Else
            sup = sup & ",Convert(varchar(10),T.DelDt,103) As DelReqDate"
        End If
        ' Amount is always the last column, and nulls become 0 so that every row carries a number
        ' for the right-aligned total.
        sup = sup & ",Isnull(TotAmt,0) as Amount"
        ' Every fragment was added with a leading comma, so dropping the first character removes
        ' only that one. For example, ",V.AccName As Supplier,..." becomes "V.AccName As
        ' Supplier,...".
        sup = Mid(sup, 2, Len(sup))

        ' The join condition sits in the WHERE clause. The cast makes the order numeric, so PO 9
        ' sorts before PO 10 rather than after it.
        strSql = "SELECT " & sup & " from tblTrimPurHdr T,tblGenMst V " & strFilter & " Order By CAST(T.PoNo AS int) "

        Dim Data As String = Nothing
        Data = ObjWovenServ.ExecuteQuery(strSql).OuterXml
        rsd = GetDataSet(Data, "")

        ' The test counts tables, not rows, so a result with no matching rows still goes on to
        ' print.
        If rsd.Tables.Count <= 0 Then
            MsgBox("Records Not Found", vbInformation, "Fabric Po Approval")
            Exit Sub
        End If

        ' The width is narrowed to 70 only after the heading lines were printed at the earlier
        ' width, so it affects the table and the summary.
        Dataout.PageWidth = 70
        Dataout.Table = rsd.Tables(0)
        Dataout.AllColumnAlignment = DosPrint.Align.Left
        If Trim(SupName) = "" Then
            ' With no supplier filter, Supplier is index 1 after PurNo, or index 0 when a single PO
            ' leaves PurNo out.
            If Val(lngPoNo) <> 0 Then
                Dataout.ColumnWidth(0) = 20
            Else
                Dataout.ColumnWidth(1) = 20
            End If
        End If
        Dataout.NewLine()
        ' The last column is Amount. With no PO or supplier filter the columns are PurNo,
        ' Supplier, PoDate, DelReqDate and Amount, so this sets index 4, which is also the column
        ' totalled below.
        Dataout.ColumnAlignment(rsd.Tables(0).Columns.Count - 1) = DosPrint.Align.Right
        Dataout.PrintTable()
        ' SummaryFields is set after PrintTable and before InsertSummary, so the summary line
        ' totals the Amount column beneath the printed rows.
        Dataout.SummaryFields = New Integer() {rsd.Tables(0).Columns.Count - 1}
        Dataout.InsertSummary(DosPrint.Align.Right, True)
        Dataout.DisplayReport()
    End Sub


    Private Function ADDsub(ByVal head As Boolean, ByVal index As Integer) As String


    End Function

    ''' <summary>
    ''' Returns the header cell for the given Index when Head is True. Head False, indexes 11 and
    ''' 12, and any index outside 0 to 12 all return an empty string, since StrFile starts as
    ''' Nothing and is only appended to in the Head branches.
    ''' </summary>
    Private Function ADDFabric(ByVal Head As Boolean, ByVal Index As Integer) As String
        Dim StrRet As String
        Dim StrFile As String
        Dim I As Integer

        Select Case Index
            Case 0
                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >Design / Color </Font></TD>"
                Else

                End If
            Case 1

                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >CntCns </Font></TD>"
                Else

                End If

            Case 2

                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >Width </Font></TD>"
                Else

                End If

            Case 3

                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >Reference </Font></TD>"
                Else

                End If
            Case 4

                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 150><Font size = 2 >Estimate Qty  </Font></TD>"
                Else

                End If
            Case 5

                If Head Then
                    ' From index 5 onward the cells are 75 wide instead of 150, so the date and
                    ' quantity columns are narrower than the descriptive ones.
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 75><Font size = 2 >Request Received Dt </Font></TD>"
                Else

                End If
            Case 6

                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 75><Font size = 2 >Request Delivery Dt </Font></TD>"
                Else

                End If
            Case 7

                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 75><Font size = 2 >Supplier Required Po Date </Font></TD>"
                Else

                End If
            Case 8

                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 75><Font size = 2 >Po Qty  </Font></TD>"
                Else

                End If
            Case 9

                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 75><Font size = 2 >Received  </Font></TD>"
                Else

                End If
            Case 10

                If Head Then
                    StrFile = StrFile & " <TD rowspan = 2 Align = Center Width = 75><Font size = 2 >Bal Received  </Font></TD>"
                Else

                End If
            Case 11

            Case 12

        End Select

        ADDFabric = StrFile
    End Function

End Module
