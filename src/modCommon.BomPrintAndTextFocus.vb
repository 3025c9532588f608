' Builds a text-mode BOM receipt, issue or return slip from a two-table DataSet and shows it
' through a DosPrint report. It also supplies small shared handlers for text boxes and date
' pickers. PrintBom reads every header field from the first row of table 0, then prints table 1 as
' the line-item grid with column 4 totalled. The focus and key handlers work on whatever control
' raises them, and GetDtString turns a picker's date into a quoted yyyymmdd literal. Option Strict
' Off allows the late-bound calls on sender.
Option Strict Off
Option Explicit On

Imports System.Windows.Forms
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports ADODB.Recordset
Imports ADODB.Connection
Imports ADODB.Command
Imports System.Drawing.Printing
Imports System.Drawing
Imports Outlook = Microsoft.Office.Interop.Outlook


Partial Public Module modCommon

#Region "Woven Modification"

    ''' <summary>
    ''' Type picks the heading and the header fields to read: 5/6 are fabric/trim receipts, 1/3
    ''' issues and 2/4 returns. Any other value prints no heading, takes the Else branch and prints
    ''' no number or date. Table 0 must have at least one row, and table 1 needs six or more columns
    ''' because widths are set up to index 5.
    ''' </summary>
    Sub PrintBom(ByVal RetDs As DataSet, ByVal Type As Integer)

        Dim objWservice As New WovenServ.WovenService
        Dim i As Integer


        Dim Head As String

        Dim objDos As New DosPrint

        ' The page is 70 characters wide and 72 lines high. The two 35-character columns set below
        ' fill it exactly (2 × 35 = 70).
        objDos.LeftMargin = 2
        objDos.TopMargin = 1
        objDos.BottomMargin = 1
        objDos.PageHeight = 72
        objDos.AllowPageNo = True
        objDos.PageWidth = 70

        Select Case Type
            Case 5 : objDos.PrintHeader("BOM Fabric Receipt", objDos.PageWidth, DosPrint.Align.Centre, " ")
            Case 6 : objDos.PrintHeader("BOM Trim Receipt", objDos.PageWidth, DosPrint.Align.Centre, " ")
            Case 1 : objDos.PrintHeader("BOM Fabric Issue/Delivery Challan", objDos.PageWidth, DosPrint.Align.Centre, " ")
            Case 3 : objDos.PrintHeader("BOM Trim Issue/Delivery Challan", objDos.PageWidth, DosPrint.Align.Centre, " ")
            Case 2 : objDos.PrintHeader("BOM Fabric Return", objDos.PageWidth, DosPrint.Align.Centre, " ")
            Case 4 : objDos.PrintHeader("BOM Trim Return", objDos.PageWidth, DosPrint.Align.Centre, " ")
        End Select

        objDos.NewLine(1)
        ' The address block puts the company in the left column and the vendor in the right
        ' column, one field pair per line.
        objDos.TableColumnCount = 2
        objDos.AllColumnWidth = 35
        objDos.AllColumnAlignment = DosPrint.Align.Left

        objDos.Tab(objDos.LeftMargin)
        objDos.PrintTableTopBorder()

        objDos.NewLine(1)

        objDos.Tab(objDos.LeftMargin)

        ' Inside this With, .Item and the explicit RetDs.Tables(0).Rows(0).Item calls read the
        ' same row.
        With RetDs.Tables(0).Rows(0)
            ' Trim converts each value to String, so every header column read here must hold a
            ' non-null value.
            objDos.PrintItem(New String() {Trim(RetDs.Tables(0).Rows(0).Item("Company")), Trim(.Item("Vendor"))}, -1)

            objDos.NewLine(1)
            objDos.Tab(objDos.LeftMargin)

            objDos.PrintItem(New String() {Trim(RetDs.Tables(0).Rows(0).Item("CAddr1")) & "," & Trim(RetDs.Tables(0).Rows(0).Item("CAddr2")), Trim(.Item("VAddr1")) & "," & Trim(.Item("VAddr2"))}, -1)

            objDos.NewLine(1)
            objDos.Tab(objDos.LeftMargin)

            objDos.PrintItem(New String() {Trim(RetDs.Tables(0).Rows(0).Item("CArea")), Trim(.Item("VArea"))}, -1)

            objDos.NewLine(1)
            objDos.Tab(objDos.LeftMargin)
            objDos.PrintItem(New String() {Trim(RetDs.Tables(0).Rows(0).Item("CCity")) & " : " & Trim(RetDs.Tables(0).Rows(0).Item("CPin")), Trim(.Item("VCity")) & " : " & Trim(.Item("VPin"))}, -1)
            objDos.NewLine(1)
            objDos.Tab(objDos.LeftMargin)
            objDos.PrintItem(New String() {Trim(RetDs.Tables(0).Rows(0).Item("CState")), Trim(.Item("VState"))}, -1)


            objDos.NewLine(1)

            objDos.Tab(objDos.LeftMargin)
            objDos.PrintItem(New String() {"Ph. No. : " & Trim(RetDs.Tables(0).Rows(0).Item("CTel")), "Ph. No.: " & Trim(.Item("VTel"))}, -1)

            objDos.NewLine(1)
            objDos.Tab(objDos.LeftMargin)

            ' The two-column table is closed before the free-form header lines, which are printed
            ' with PrintString instead of PrintItem.
            objDos.CloseTable()

            ' Only receipts print both the issue/DC number and their own receipt number and date.
            If Type = 5 Or Type = 6 Then

                objDos.NewLine(1)
                objDos.Tab(objDos.LeftMargin)


                ' CDate then CStr prints the work-order date in the current culture's short
                ' format.
                objDos.PrintString("WO.No./WODt : " & Trim(.Item("WONO")) & "-" & CStr(CDate(.Item("WoDt"))) & "", 0, DosPrint.Align.Left, " ")

                objDos.Tab(10)
                ' Val keeps only the leading numeric part, so a stored "0045" prints as 45.
                objDos.PrintString("Receipt No : " & Val(.Item("BomRecNo")), 0, DosPrint.Align.Left, " ")

                objDos.NewLine(1)
                objDos.Tab(objDos.LeftMargin)

                objDos.PrintString("Issue/DC No. : " & Trim(.Item("IssueNO")) & "", 0, DosPrint.Align.Left, " ")

                objDos.Tab(15)
                objDos.PrintString("Receipt Dt : " & CStr(CDate(.Item("BomRecDt"))), 0, DosPrint.Align.Left, " ")

                objDos.NewLine(1)
                objDos.Tab(objDos.LeftMargin)

                objDos.PrintString("Garments : " & Trim(.Item("Garment")), objDos.PageWidth, DosPrint.Align.Left, " ")

                objDos.NewLine(1)
                objDos.Tab(objDos.LeftMargin)

                objDos.PrintString("IPONO.: " & Val(.Item("IPONO")) & " OrderNo.:" & Trim(.Item("OrderNO")) & " Style/ArtNo : " & Trim(.Item("Style")), objDos.PageWidth, DosPrint.Align.Left, " ")

                objDos.NewLine(1)
                objDos.Tab(objDos.LeftMargin)


                objDos.PrintString("Remarks : " & Trim(.Item("Remarks")), objDos.PageWidth, DosPrint.Align.Left, " ")

            Else

                objDos.NewLine(1)
                objDos.Tab(objDos.LeftMargin)

                objDos.PrintString("WO.No./WODt : " & Trim(.Item("WONO")) & "-" & CStr(CDate(.Item("WoDt"))) & "", 0, DosPrint.Align.Left, " ")


                ' Issues and returns read different number and date columns (BomIss* versus
                ' BomRet*). Only the layout is shared between them.
                If Type = 1 Or Type = 3 Then
                    objDos.Tab(9)
                    objDos.PrintString("Issue No/DCNo : " & Val(.Item("BomIssNo")), 0, DosPrint.Align.Left, " ")

                    objDos.NewLine(1)
                    objDos.Tab(objDos.LeftMargin)


                    ' The date is printed on the next line, indented further by Tab(23), so it
                    ' sits under the number.
                    objDos.Tab(23)
                    objDos.PrintString("Issue D/Dc. Dt : " & CStr(CDate(.Item("BomIssDt"))), 0, DosPrint.Align.Left, " ")

                ElseIf Type = 2 Or Type = 4 Then

                    objDos.Tab(9)
                    objDos.PrintString("Return No : " & Val(.Item("BomRetNo")), 0, DosPrint.Align.Left, " ")

                    objDos.NewLine(1)
                    objDos.Tab(objDos.LeftMargin)

                    objDos.Tab(23)
                    objDos.PrintString("Return Dt. : " & CStr(CDate(.Item("BomRetDt"))), 0, DosPrint.Align.Left, " ")

                End If


                objDos.NewLine(1)
                objDos.Tab(objDos.LeftMargin)

                objDos.PrintString("Garments : " & Trim(.Item("Garment")), objDos.PageWidth, DosPrint.Align.Left, " ")

                objDos.NewLine(1)
                objDos.Tab(objDos.LeftMargin)

                objDos.PrintString("IPONO.: " & Val(.Item("IPONO")) & " OrderNo.:" & Trim(.Item("OrderNO")) & " Style/ArtNo : " & Trim(.Item("Style")), objDos.PageWidth, DosPrint.Align.Left, " ")

                objDos.NewLine(1)
                objDos.Tab(objDos.LeftMargin)


                objDos.PrintString("Remarks : " & Trim(.Item("Remarks")), objDos.PageWidth, DosPrint.Align.Left, " ")

            End If

        End With

        objDos.NewLine(1)
        ' Table 1 holds the line items. The six widths add up to 73 characters (20+10+10+20+8+5).
        objDos.Table = RetDs.Tables(1)
        ' Column 4 is right-aligned because it is the numeric column totalled below.
        objDos.ColumnAlignment(4) = DosPrint.Align.Right

        objDos.ColumnWidth(0) = 20
        objDos.ColumnWidth(1) = 10
        objDos.ColumnWidth(2) = 10
        objDos.ColumnWidth(3) = 20
        objDos.ColumnWidth(4) = 8
        objDos.ColumnWidth(5) = 5
        objDos.PrintTable(Nothing, -1)

        ' InsertSummary adds a total row for column 4 only, after PrintTable has written the item
        ' rows.
        objDos.SummaryFields = New Integer() {4}
        objDos.InsertSummary(DosPrint.Align.Right, True, "", 0, False)

        objDos.NewLine(1)
        objDos.Tab(objDos.LeftMargin)

        ' The receiver's name comes from the logged-in user, not from the DataSet.
        objDos.PrintString("Goods Received By : " & Trim(gblUserDet.strUserName), objDos.PageWidth, DosPrint.Align.Left, " ")

        objDos.NewLine(1)
        objDos.Tab(objDos.LeftMargin)
        objDos.NewLine(1)
        objDos.Tab(objDos.LeftMargin)

        objDos.PrintString("Receive Material By ", objDos.PageWidth, DosPrint.Align.Left, " ")
        objDos.NewLine(1)
        objDos.Tab(objDos.LeftMargin)
        objDos.NewLine(1)
        objDos.Tab(objDos.LeftMargin)

        objDos.PrintString("Signature ", 0, DosPrint.Align.Left, " ")
        objDos.Tab(20)
        objDos.PrintString("Authorised Signatory", 0, DosPrint.Align.Left, " ")

        ' All the calls above only build the report. DisplayReport is called last to show it.
        objDos.DisplayReport(1)

    End Sub


    ''' <summary>
    ''' Shared focus handler: sender is late-bound, so any control with a BackColor works. RGB packs
    ''' R + G*256 + B*65536 (247 + 65024 + 14024704 = 14089975), which is the OLE order that FromOle
    ''' expects.
    ''' </summary>
    Public Sub TextGotFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim Clr As Integer = RGB(247, 254, 214)
        sender.BackColor = ColorTranslator.FromOle(Clr)
    End Sub

    Public Sub TextLostFocus(ByVal sender As Object, ByVal e As System.EventArgs)
        ' Always resets to white, whatever colour the control had before it got focus.
        sender.BackColor = Color.White
    End Sub

    ''' <summary>
    ''' Parses the picker's display text again with CDate, so the result depends on the current
    ''' culture. Month and day below 10 get a leading zero: month 3 and day 14 give 'yyyy0314'.
    ''' </summary>
    Public Function GetDtString(ByVal DtpDt As DateTimePicker) As String
        Return "'" & Year(CDate(DtpDt.Text)) & IIf(Month(CDate(DtpDt.Text)) < 10, "0" & Month(CDate(DtpDt.Text)), Month(CDate(DtpDt.Text))) & IIf(Day(CDate(DtpDt.Text)) < 10, "0" & Day(CDate(DtpDt.Text)), Day(CDate(DtpDt.Text))) & "'"
    End Function

    ''' <summary>
    ''' Any value held in Tag is cleared once the box is empty or holds only spaces.
    ''' </summary>
    Public Sub TextKeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)
        If Len(Trim(sender.Text)) = 0 Then sender.Tag = ""
    End Sub


#End Region

End Module
