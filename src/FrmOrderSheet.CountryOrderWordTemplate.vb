' Produces two order-sheet outputs for this form. CountryOrder fetches an order's XML from the web
' service, loads it into a DataSet and renders the rows of table 5 as HTML, with a header table at
' each change of country or destination. WOP sums one order line's quantity from tblOrderDtl,
' opens the WOP.Doc Word template, fills fixed cells of its second and third tables, and saves the
' result under LatestReports. The two methods share no state; both set the form's wait cursor
' while they run.
Option Strict Off
Option Explicit On
Imports System.IO
Imports System.Xml
Imports System.Data.SqlClient
Imports System.Data.Odbc
Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form
    Private Function CountryOrder(ByVal lngOrderID As Long) As String
        Dim xdoc As New XmlDocument
        Dim service As New WovenServ.WovenService
        Dim strquery, Styles, PrevStyle, PrevColor, strDest, StrRpt As String
        Dim ds As New DataSet
        Dim lngPrevipono, lngCurrIpono As Long
        Dim intCntr, intCtr1, intStatus, intCtr As Integer
        Dim objclsGblSearch As New clsGblSearch
        Dim chOrderStatus As clsGblSearch.SampleType
        Me.Cursor = Cursors.WaitCursor
        Dim xmlstr, StrDtl, rtnDest As String
        Dim xdocNew As XmlDocument
        Try
            ' If the service call or XML parse fails, the function ends after the message box, and
            ' the function returns Nothing instead of HTML.
            xmlstr = service.OrderSheet(lngOrderID).OuterXml
            xdocNew = New XmlDocument
            xdocNew.LoadXml(xmlstr)
            ds = cnvtToDs(xdocNew)
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        ' The DataSet that the rest of the function reads comes from this call, which replaces the
        ' one built just above.
        ds = GetDataSet(xmlstr, "")
        intCtr1 = 0
        intCtr = 0
        intCntr = 0
        'Country wise Qty
        If Val(ds.Tables(5).Rows.Count) > 0 Then
            StrRpt = StrRpt & "<H6>Country Wise Qty.</H6>"
        End If
        ' intCntr only counts the passes. intCtr1 is the zero-based row index that every lookup
        ' uses, and it advances once per pass.
        For intCntr = 1 To ds.Tables(5).Rows.Count
            ' strDest and PrevStyle hold the previous row's Country and Dest. On the first row
            ' both are Nothing, and Trim gives "", so a header appears unless both fields are
            ' blank. For example, rows (IN, Mumbai), (IN, Mumbai), (IN, Delhi) get headers before
            ' rows 1 and 3 only.
            If (Trim(strDest) <> Trim(ds.Tables(5).Rows(intCtr1).Item("Country")) Or Trim(PrevStyle) <> Trim(ds.Tables(5).Rows(intCtr1).Item("Dest"))) Then
                lngCurrIpono = 0
                strDest = Trim(ds.Tables(5).Rows(intCtr1).Item("Country"))
                PrevStyle = Trim(ds.Tables(5).Rows(intCtr1).Item("Dest"))
                StrRpt = StrRpt & "<BR><TABLE border=1 cellspacing = 0 height =5 width=400>"
                StrRpt = StrRpt & "<TR bordercolordark=White  bordercolorlight=Gray>"
                StrRpt = StrRpt & "<TD> Country :</TD><TD><Font Face=Verdana size=1 color=Black>" & (Trim(ds.Tables(5).Rows(intCtr1).Item("Country"))) & "</font></TD> "
                StrRpt = StrRpt & "<TD> Destination :</TD><TD><Font Face=Verdana size=1 color=Black>" & (Trim(ds.Tables(5).Rows(intCtr1).Item("Dest"))) & "</font></TD> "
                StrRpt = StrRpt & "<TD> Delivery Dt :</TD><TD><Font Face=Verdana size=1 color=Black>" & (Trim(ds.Tables(5).Rows(intCtr1).Item("DelDt"))) & "</font></TD> "

                StrRpt = StrRpt & "</TR>"
                StrRpt = StrRpt & "</Table>"
                StrRpt = StrRpt & "<TABLE border=1 cellspacing = 0 height =5 width=400>"
                StrRpt = StrRpt & "<TR bordercolordark=White  bordercolorlight=Gray> <TD> <Font Face=Verdana size=1 color=Black> Color </FONT> </TD> "
                StrRpt = StrRpt & "<TD><Font Face=Verdana size=1 color=Black>Qty</font></TD>"
                StrRpt = StrRpt & "</TR>"
            Else
                ' A row in the same group gets no header and opens a fresh bare table. Each row
                ' closes its own table below.
                StrRpt = StrRpt & "<Table Border =1 CellSpacing = 0 Width =  400>"
            End If
            StrRpt = StrRpt & "<TR bordercolordark=White  bordercolorlight=Gray><TD width  =  325><Font Face=Verdana size=1 color=Black>" & (Trim(ds.Tables(5).Rows(intCtr1).Item("Color"))) & "</font></TD> "
            intStatus = 0
            ' Val turns a non-numeric Qty into 0 rather than failing.
            StrRpt = StrRpt & "<TD Align=Right width  =  75><Font Face=Verdana size=1 color=Black>" & Val(ds.Tables(5).Rows(intCtr1).Item("Qty")) & "</font></TD>"
            StrRpt = StrRpt & "</TR>"
            StrRpt = StrRpt & "</Table> "
            intCtr1 = intCtr1 + 1
            intCtr = intCtr1
        Next intCntr
        StrRpt = StrRpt & "</Table><P></P>"
        Me.Cursor = Cursors.Default
        CountryOrder = StrRpt
    End Function
    Private Sub FrmOrderSheet_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated

    End Sub
    Public Sub WOP(ByVal StrOrderNo As String, ByVal StrStyle As String, ByVal lngGarmentId As Long, ByVal StrShipDt As String, ByVal lngipono As Long)
        Dim StrSql As String
        Dim arrValues(0) As Object
        Dim StrTotalQty As Long
        ' Dir returns an empty string when the template is absent. In that case the user is told
        ' the expected path and nothing else happens.
        If Len(Dir(System.Windows.Forms.Application.StartupPath & "\Templates\WOP.Doc", vbNormal)) <> 0 Then

        Else
            MsgBox("Required File Not Found in Following Location," & vbCrLf & Application.StartupPath & "\Templates\WOP.Doc,Pls Contact Administrator", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.WaitCursor
        ' Single quotes in the text filters are doubled so they stay inside the SQL literals.
        ' Numeric filters go through Val.
        StrSql = "Select Ipono,OrderNo,Style,ShipDt,Sum(Qty) as TotalQty from tblOrderDtl Where Ipono=" & Val(lngipono) & " and OrderNo='" & Replace(Trim(StrOrderNo), "'", "''") & "' and Style='" & Replace(Trim(StrStyle), "'", "''") & "' and GarmentId=" & Val(lngGarmentId) & " and ShipDt='" & Replace(Trim(StrShipDt), "'", "''") & "' Group by Ipono,OrderNo,Style,GarmentId,ShipDt"
        arrValues = GetColumnValue(StrSql)
        System.Windows.Forms.Application.DoEvents()
        ' Element 0 is the "Y" found flag, and elements 1 to 5 follow the SELECT order (Ipono,
        ' OrderNo, Style, ShipDt, TotalQty). When no row matches, the method exits with no
        ' message.
        If arrValues(0) = "Y" Then
            lngipono = arrValues(1)
            StrOrderNo = Trim(arrValues(2))
            StrStyle = arrValues(3)
            ' The date is parsed with CDate and stored back as a string, so the Word cell shows
            ' the converted date text.
            StrShipDt = CDate(arrValues(4))
            StrTotalQty = Val(arrValues(5))
        Else
            Exit Sub
        End If
        System.Windows.Forms.Application.DoEvents()
        'Initialize an instance of the Microsoft Word application object.
        Dim oWord As Word.Application
        Dim oDoc As Word.Document = Nothing
        Dim oTable, oTable1 As Word.Table
        Try
            ' Word is made visible and activated before the cells are filled, so the user watches
            ' the template being completed.
            oWord = New Word.ApplicationClass
            With oWord
                With .Documents
                    oDoc = .Open(System.Windows.Forms.Application.StartupPath & "\Templates\WOP.Doc")
                    oWord.Visible = True
                    oWord.ShowMe()
                    oWord.Activate()
                End With
            End With
            System.Windows.Forms.Application.DoEvents()
            With oDoc
                ' Table 2, row 1 takes the logged-in user's name in column 2 and today's date in
                ' column 4.
                oTable = .Tables.Item(2)
                oTable.Cell(1, 2).Range.Text = Trim(gblUserDet.strUserName)
                oTable.Cell(1, 4).Range.Text = Today
                oTable = Nothing
                oTable1 = .Tables.Item(3)
                ' Table 3's first cell is deliberately cleared. The others take the buyer,
                ' "OrderNo/Ipono", style, garment, total quantity and ship date.
                oTable1.Cell(1, 2).Range.Text = ""
                oTable1.Cell(1, 4).Range.Text = Trim(txtBuyer.Text)
                oTable1.Cell(2, 2).Range.Text = Trim(StrOrderNo) & "/" & Val(lngipono)
                oTable1.Cell(2, 4).Range.Text = Trim(StrStyle)
                oTable1.Cell(3, 2).Range.Text = Trim(StrGarment)
                oTable1.Cell(4, 2).Range.Text = Val(StrTotalQty)
                oTable1.Cell(4, 4).Range.Text = Trim(StrShipDt)
                oTable1 = Nothing
                System.Windows.Forms.Application.DoEvents()
                ' Every run saves to the same LatestReports\WOP.Doc path, replacing the previous
                ' output.
                .SaveAs(System.Windows.Forms.Application.StartupPath & "\LatestReports\WOP.Doc")
                System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
                MsgBox("Warning Order For Production Created SuccessFully", MsgBoxStyle.Information, Me.Text)
            End With
        Catch ex As Exception
            ' An error whose text contains Word's "already open elsewhere" message is passed over
            ' silently. Any other error first tries to save the open document to the output path,
            ' then shows the full exception.
            If InStr(ex.ToString, "Word cannot save this file because it is already open elsewhere") = 0 Then
                If oDoc IsNot Nothing Then oDoc.SaveAs(System.Windows.Forms.Application.StartupPath & "\LatestReports\WOP.Doc")
                Me.Cursor = Cursors.Default
                MsgBox(ex.ToString, MsgBoxStyle.Information, Me.Text)
            End If
            System.Windows.Forms.Cursor.Current = System.Windows.Forms.Cursors.Default
        End Try
    End Sub
End Class
