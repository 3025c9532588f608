#Region " Imports "

Imports Microsoft.VisualBasic.Compatibility.VB6
Imports Microsoft.VisualBasic
Imports Microsoft.Office.Interop
Imports System.io
Imports System.Data.OleDb
Imports System.Data.SqlClient
Imports System.Web.Mail

#End Region

Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#End Region


#Region " Print Format "

#Region " Print Format 10 - Buyer Order Color And SizeWise"


    Public Sub Win_BuyerOrderColorandSizeWisePrint1(ByVal strCond As String, ByVal TOTALQTY As Long)
        Dim rds As New DataSet
        Dim rds1 As New DataSet
        Dim Desc As String
        Dim DetDesc As String
        Dim DetTitle As String
        Dim str As String
        Dim I As Integer
        Dim ItemTot As Integer
        Dim OrderTot As Long
        Dim GrandTot As Integer
        Dim COL As Integer
        Dim mcolorst As String
        Dim Cond As Integer
        Dim SlNo As Integer
        Dim Fs As FileStream
        Dim Sw As StreamWriter
        Dim ObjWorks As WovenServ.WovenService
        Dim qry As String
        Dim xmlstring As String
        Dim objiFrm As frmReports
        ObjWorks = New WovenServ.WovenService
        ' The filter in strCond is appended verbatim after the last join condition, so it must
        ' begin with its own " And". The DISTINCT on OrderId gives one row per order in the IPO,
        ' and the header block below reads only the first of those rows.
        qry = "SELECT Distinct (O.OrderId) as OrderId,O.OrderNo as OrderNo,Company as Company, Buyer as Buyer, " & _
                   "C.ShCode as CompShCode,B.ShCode as BuyShCode, " & _
                   " convert(Varchar(10),H.Ipono) + '-' +  Convert(Varchar(10),H.IpoDt,103) As Ipo," & _
                   "H.Term1 + '/' + H.Term2 As Terms, " & _
                   " Case When OrderType  = 'B' then 'Bulk' else  'Sample' End as OrderType, " & _
                   " Convert(Varchar(20),Style) + '/' + Convert(Varchar(20),ArtNo)  as StyleArt, " & _
                   "convert(Varchar(10),OrderDt,103) as OrderDt,Convert(Varchar(10),ShipDt,103) as ShipDt," & _
                   " G.Garment,Co.Country,S.Season " & _
                   " from tblCompanyMst C , tblBuyerMst B, tblOrderHdr H,tblOrderDtl O,tblGarmentMst G,tblcountryMst Co,tblSeasonMst S" & _
                   " Where S.SeasonId  = O.SeasonId and O.CountryId  = Co.countryId and O.GarmentId  = G.GarmentId and " & _
                   " c.companyid = H.companyid And B.Buyerid = H.Buyerid" & _
                   " and O.Ipono  = H.Ipono " & _
                   "" & Trim(strCond)

        xmlstring = ObjWorks.ExecuteQuery(qry) _
                              .OuterXml
        rds = GetDataSet(xmlstring, "")
        ' Report header fields come from the first order row; TOTALQTY is printed as passed in,
        ' not summed from the query.
        If rds.Tables.Count > 0 Then
            Dim dr As DataRow
            dr = rds.Tables(0).Rows(0)
            str = str & "<Html><Body>"
            str = str & "<center><Font Face='Courier New' size=4 ><u><b>Buyer Order Report</b></u></font></center><BR>"
            str = str & "<Table width=700 border=1 CellSpacing  = 0 >"
            str = str & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Company</TD><TD><Font size=2>&nbsp;" & Trim(dr("Company")) & "</font></TD>"
            str = str & "<TD><Font size=2>Company ShortCode</font></TD><TD><Font size=2>&nbsp;" & Trim(dr("CompShCode")) & "</font></TD></TR>"
            str = str & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Buyer</font></TD><TD><Font size=2>&nbsp;" & Trim(dr("Buyer")) & "</font></TD>"
            str = str & "<TD><Font size=2>Buyer ShortCode</font></TD><TD><Font size=2>&nbsp;" & Trim(dr("BuyShCode")) & "</font></TD></TR>"
            str = str & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>IPO No/Date</font></TD><TD><Font size=2>&nbsp;" & Trim(dr("ipo")) & "</font></TD>"
            str = str & "<TD><Font size=2>Total Quantity</font></TD><TD><Font size=2>&nbsp;" & Val(TOTALQTY) & "</font></TD></TR>"
            str = str & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>Payment Terms</font></TD><TD><Font size=2>&nbsp;" & Trim(dr("Terms")) & "</font></TD>"
            str = str & "<TD><Font size=2>Order Type</font></TD><TD><Font size=2>&nbsp;" & Trim(dr("OrderType")) & "</font></TD></TR>"
            str = str & "</Table>"
            ' Each order gets its own summary table, then its colour and size assortment grid,
            ' then the HTML returned by CountryORderSheet for that order.
            For I = 0 To rds.Tables(0).Rows.Count - 1
                str = str & "<BR><Table width=700 border=1 CellSpacing  = 0 >"
                str = str & "<TR bordercolordark=White  bordercolorlight=Gray>"
                str = str & "<TD><Font size=2>Order</TD>"
                str = str & "<TD><Font size=2>Style/ArtNo</font></TD>"
                str = str & "<TD><Font size=2>OrderDt</font></TD>"
                str = str & "<TD><Font size=2>ShipDt</font></TD><TD>"
                str = str & "<TD><Font size=2>Garment</font></TD>"
                str = str & "<TD><Font size=2>Country</font></TD>"
                str = str & "<TD><Font size=2>Season</font></TD>"
                str = str & "</TR>"
                str = str & "<TR bordercolordark=White  bordercolorlight=Gray>"
                str = str & "<TD><Font size=2>" & Trim(rds.Tables(0).Rows(I).Item("OrderNo")) & "</TD>"
                str = str & "<TD><Font size=2>" & Trim(rds.Tables(0).Rows(I).Item("StyleArt")) & "</font></TD>"
                str = str & "<TD><Font size=2>" & Trim(rds.Tables(0).Rows(I).Item("OrderDt")) & "</font></TD>"
                str = str & "<TD><Font size=2>" & Trim(rds.Tables(0).Rows(I).Item("ShipDt")) & "</font></TD><TD>"
                str = str & "<TD><Font size=2>" & Trim(rds.Tables(0).Rows(I).Item("Garment")) & "</font></TD>"
                str = str & "<TD><Font size=2>" & Trim(rds.Tables(0).Rows(I).Item("Country")) & "</font></TD>"
                str = str & "<TD><Font size=2>" & Trim(rds.Tables(0).Rows(I).Item("Season")) & "</font></TD>"
                str = str & "</TR>"
                str = str & "</Table>"
                qry = ""
                rds1 = New DataSet
                ObjWorks = New WovenServ.WovenService
                ' The ORDER BY on colour serial and then size serial is what the loop below relies
                ' on: all sizes of one colour arrive together, so a change of colorSlNo marks the
                ' start of the next colour's line.
                qry = "select O.OrderId,ASize as ASize,H.color as Color, " & _
                      " Case when AssortType = 'S' then 'Solid' else 'Ratio'  end as AssortType, " & _
                      " D.sizeSlNo as SizeslNo,H.colorSlNo as colorSlNo, " & _
                      " Ratio,D.OrderQty as OrderQty,H.Allow as Allow, " & _
                      " H.Rate as Rate   from  tblAssortHdr H,tblAssortDtl D,tblOrderDtl O " & _
                      " where O.OrderId  = D.OrderId and H.colorSlNo = D.colorSlNo and " & _
                      " O.OrderId = H.OrderId  and D.OrderId  = " & Val(rds.Tables(0).Rows(I).Item("OrderId")) & " " & _
                      "Order by H.colorslNo,D.SizeSlNo"
                xmlstring = ObjWorks.ExecuteQuery(qry) _
                            .OuterXml
                rds1 = GetDataSet(xmlstring, "")
                If rds1.Tables.Count > 0 Then
                    ' COL holds the colour serial currently being written, starting from the first
                    ' row's colour.
                    COL = rds1.Tables(0).Rows(0).Item("ColorSlNo")
                    DetTitle = DetTitle & "<Table width=700 border=1 CellSpacing  = 0 >"
                    DetTitle = DetTitle & "<TR bordercolordark=White  bordercolorlight=Gray><TD><Font size=2>&nbsp; Color </font></TD>"
                    DetTitle = DetTitle & "<TD><Font size=2>&nbsp; Type </font></TD>"
                    ' DetDesc holds the trailing heading cells. It is joined after DetTitle so
                    ' those headings come after the size columns.
                    DetDesc = DetDesc & "<TD><Font size=2>&nbsp; Total </font></TD>"
                    DetDesc = DetDesc & "<TD><Font size=2>&nbsp; Allowance </font></TD>"
                    DetDesc = DetDesc & "<TD><Font size=2>&nbsp; Rate </font></TD>"
                    DetDesc = DetDesc & "<TD><Font size=2>&nbsp; TotalQty </font></TD></TR>"
                    For SlNo = 0 To rds1.Tables(0).Rows.Count - 1
                      With rds1.Tables(0).Rows(SlNo)
                        ' Size headings are taken only from rows of colour serial 1, so that
                        ' colour decides which size columns appear in the grid.
                        If val(.Item("ColorSlNo")) = 1 Then
                            DetTitle = DetTitle & "<TD><Font size=2>&nbsp;" & Trim(.Item("ASize")) & "</font></TD>"
                        End If
                        ' Rows of the current colour add their quantity as one more cell and add
                        ' it into GrandTot, the running total for that colour.
                        If Val(COL) = Val(.Item("colorSlNo")) Then
                            ' The first size of a colour opens a new table row with the colour and
                            ' type. For a Ratio colour it also writes a line holding every ratio
                            ' value of that colour, then starts a second line whose two blank
                            ' cells sit under the colour and type columns.
                            If val(COL) = Val(.Item("colorSlNo")) And VAL(.Item("SizeSlNo")) = 1 Then
                                Desc = Desc & "</TR><TR bordercolordark=White  bordercolorlight=Gray>"
                                Desc = Desc & "<TD><Font size=2>&nbsp;" & Trim(.Item("Color")) & "</font></TD>"
                                Desc = Desc & "<TD><Font size=2><B>&nbsp;" & Trim(.Item("AssortType")) & "</font></TD>"
                                If Trim(.Item("AssortType")) = "Ratio" Then
                                    For Cond = 0 To rds1.Tables(0).Rows.Count - 1
                                        With rds1.Tables(0).Rows(Cond)
                                            If Trim(.Item("AssortType")) = "Ratio" And val(.Item("ColorSlNo")) = COL Then
                                                Desc = Desc & "<TD><Font size=2><B>&nbsp;" & Trim(.Item("Ratio")) & "</font></TD>"
                                            End If
                                        End With
                                    Next
                                    Cond = 0
                                    Desc = Desc & "</TR><TR bordercolordark=White  bordercolorlight=Gray><TD>&nbsp;</TD><TD>&nbsp;</TD>"
                                End If
                            End If
                            Desc = Desc & "<TD><Font size=2>&nbsp;" & Trim(.Item("OrderQty")) & "</font></TD>"
                            GrandTot = GrandTot + Val(.Item("OrderQty"))
                        Else
                            ' A change of colour at its first size closes the previous colour's
                            ' row with its total, allowance, rate and total plus allowance. That
                            ' last value uses the allowance of the row just read, not the previous
                            ' colour's row. With GrandTot 200 and allowance 5 it prints (100 + 5)
                            ' * 200 / 100 = 210; an allowance of 0 prints 200 unchanged.
                            If Val(COL) <> Val(.Item("colorSlNo")) And VAL(.Item("SizeSlNo")) = 1 Then
                                Desc = Desc & "<TD><Font size=2>&nbsp;" & Val(GrandTot) & "</font></TD>"
                                Desc = Desc & "<TD><Font size=2>&nbsp;" & Val(.Item("Allow")) & "</font></TD>"
                                Desc = Desc & "<TD><Font size=2>&nbsp;" & Val(.Item("Rate")) & "</font></TD>"
                                Desc = Desc & "<TD><Font size=2>&nbsp;" & IIf(Val(.Item("allow")) = 0, Val(GrandTot), (100 + Val(.Item("allow"))) * Val(GrandTot) / 100) & "</font></TD>"
                                Desc = Desc & "</TR><TR bordercolordark=White  bordercolorlight=Gray>"
                                If Trim(.Item("AssortType")) = "Ratio" Then
                                    Desc = Desc & "<TD><Font size=2>&nbsp;" & Trim(.Item("Color")) & "</B></font></TD>"
                                    Desc = Desc & "<TD><Font size=2>&nbsp;" & Trim(.Item("AssortType")) & "</B></font></TD>"
                                    Cond = 0
                                    For Cond = 0 To rds1.Tables(0).Rows.Count - 1
                                        With rds1.Tables(0).Rows(Cond)
                                            If Trim(.Item("AssortType")) = "Ratio" And val(.Item("ColorSlNo")) = Val(rds1.Tables(0).Rows(SlNo).Item("ColorSlNo")) Then
                                                Desc = Desc & "<TD><Font size=2><B>&nbsp;" & Trim(.Item("Ratio")) & "</font></TD>"
                                            End If
                                        End With
                                    Next
                                    Desc = Desc & "</TR><TR bordercolordark=White  bordercolorlight=Gray><TD>&nbsp;</TD><TD>&nbsp;</TD>"
                                Else
                                    Desc = Desc & "<TD><Font size=2>&nbsp;" & Trim(.Item("Color")) & "</B></font></TD>"
                                    Desc = Desc & "<TD><Font size=2>&nbsp;" & Trim(.Item("AssortType")) & "</B></font></TD>"
                                    Desc = Desc & "<TD><Font size=2>&nbsp;" & Trim(.Item("OrderQty")) & "</B></font></TD>"
                                End If
                                ' GrandTot restarts from this row's quantity, because this first
                                ' row of the new colour does not pass through the add at the
                                ' same-colour branch.
                                GrandTot = 0
                                GrandTot = GrandTot + Val(.Item("OrderQty"))
                            End If
                            ' COL moves to the new colour only here, so the following rows of this
                            ' colour take the same-colour branch.
                            COL = Val(.Item("ColorSlNo"))
                        End If
                      End With
                    Next
                End If
                ' After the loop the last colour has no following colour change, so its totals are
                ' written here.
                Desc = Desc & "<TD><Font size=2><B>&nbsp;" & Val(GrandTot) & "&nbsp;</B></font></TD>"
                If rds1.Tables.Count > 0 Then
                ' Once the For loop ends, SlNo equals the row count, so SlNo - 1 is the last
                ' assortment row. With 4 rows SlNo ends at 4 and row 3 supplies the allowance and
                ' rate.
                Desc = Desc & "<TD><Font size=2><B>&nbsp;" & Val(rds1.Tables(0).Rows(SlNo - 1).Item("Allow")) & "&nbsp;</B></font></TD>"
                Desc = Desc & "<TD><Font size=2><B>&nbsp;" & Val(rds1.Tables(0).Rows(SlNo - 1).Item("Rate")) & "&nbsp;</B></font></TD>"
                Desc = Desc & "<TD><Font size=2><B>&nbsp;" & IIf(Val(rds1.Tables(0).Rows(SlNo - 1).Item("allow")) = 0, Val(GrandTot), (100 + Val(rds1.Tables(0).Rows(SlNo - 1).Item("allow"))) * Val(GrandTot) / 100) & "&nbsp;</B></font></TD>"
                End If
                str = str & " </Table> " & DetTitle & DetDesc & Desc & "</Table><P></P>"
                ' These builders are appended to with &, so they are reset here. Without the
                ' reset, the next order's grid would repeat this one's cells.
                DetTitle = ""
                DetDesc = ""
                Desc = ""
                GrandTot = 0
                mcolorst = CountryORderSheet(Val(rds.Tables(0).Rows(I).Item("OrderID")), False)
                str = str & mcolorst
            Next
        End If
        str = str & "</Body></Html>"
        ' FileMode.Create overwrites the report file on every run, and the viewer form is pointed
        ' at that same path.
        Fs = New FileStream(Application.CommonAppDataPath & "\Report.html", FileMode.Create)
        Sw = New StreamWriter(Fs)
        Sw.Write(str)
        Sw.Close()
        Fs.Close()
        objiFrm = New frmReports
        objiFrm.WebControl.Navigate2(Application.CommonAppDataPath & "\Report.html")
        objiFrm.Show()
    End Sub

#End Region


#End Region


    Private Sub Panel1_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles Panel1.Paint

    End Sub
    Private Sub ChkAmend_EnabledChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles ChkAmend.EnabledChanged
        ' Disabling the amend box also unchecks it, so a hidden amend choice cannot carry into the
        ' next print.
        If ChkAmend.Enabled = False Then
            ChkAmend.Checked = False
        End If
    End Sub

    Private Sub RadBuyerOrder_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadBuyerOrder.CheckedChanged
        ' The amend option is available only for the buyer order report, and the assortment
        ' options are available only for the other reports.
        ChkAmend.Enabled = RadBuyerOrder.Checked
        GrpAssort.Enabled = Not RadBuyerOrder.Checked
    End Sub

    Private Sub llblOptions_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblOptions.LinkClicked
        Try
            ' Val reads an empty or non-numeric IPO number as 0, so the size panel opens only
            ' after an IPO has been chosen.
            If Val(txtIpono.Text) > 0 Then
                pnlSize.Visible = True
                LoadSizes()
            End If
        Catch ex As Exception
            MsgBox("Unable to load sizes." + ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Function LoadSizes()
        Dim ds As New DataSet
        ' The dataset is kept in Format3Ds as well as shown, so later code can use the same result
        ' without calling the service again.
        ds = GetF3Ds()
        Format3Ds = ds
        Dim Inc As Integer
        ' Clear removes the columns as well as the items, so the single Size column is not added a
        ' second time when the list is reloaded.
        lstSizes.Clear()
        lstSizes.Items.Clear()
        lstSizes.ForeColor = Color.Red
        lstSizes.View = View.Details
        lstSizes.FullRowSelect = True
        lstSizes.GridLines = False
        lstSizes.Columns.Add("Size", 73, HorizontalAlignment.Center)

        ' Only the first table's "asize" values are listed; an empty result leaves the list with
        ' its header and no rows.
        If ds.Tables.Count > 0 Then
            For Inc = 0 To ds.Tables(0).Rows.Count - 1
                lstSizes.Items.Add(ds.Tables(0).Rows(Inc).Item("asize"))
            Next
        End If
    End Function

    ''' <summary>
    ''' Moves the selected size up one place by removing the item above it and inserting a clone of
    ''' that item just after the selection. With the selection at 2, item 1 is removed, the
    ''' selection shifts to 1, and the clone goes in at 2.
    ''' </summary>
    Private Function Up()
        Try
            Dim lstItem As New ListViewItem
            ' Index 0 is already at the top, so nothing moves. With no selection, SelectedItems(0)
            ' throws and the catch shows the message.
            If lstSizes.SelectedItems(0).Index > 0 Then
                lstItem = lstSizes.Items(lstSizes.SelectedItems(0).Index - 1)
                lstItem.ForeColor = Color.Red
                lstSizes.Items.RemoveAt(lstSizes.SelectedItems(0).Index - 1)
                lstSizes.Items.Insert(lstSizes.SelectedItems(0).Index + 1, lstItem.Clone)
            End If
            lstSizes.Focus()
        Catch ex As Exception
            MsgBox("Unable to move." + ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Mirror of Up: the item below is removed and its clone is inserted at the selection's index,
    ''' which pushes the selected item down by one. With the selection at 2, item 3 is removed and
    ''' its clone goes in at 2, so the selection ends at 3.
    ''' </summary>
    Private Function Down()
        Try
            Dim lstItem As New ListViewItem
            ' The last item cannot move down, so the move is skipped there.
            If lstSizes.SelectedItems(0).Index < lstSizes.Items.Count - 1 Then
                lstItem = lstSizes.Items(lstSizes.SelectedItems(0).Index + 1)
                lstItem.ForeColor = Color.Red
                lstSizes.Items.RemoveAt(lstSizes.SelectedItems(0).Index + 1)
                lstSizes.Items.Insert(lstSizes.SelectedItems(0).Index, lstItem.Clone)
            End If
            lstSizes.Focus()
        Catch ex As Exception
            MsgBox("Unable to move." + ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    Private Sub CmbFormat_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles CmbFormat.SelectedIndexChanged


        ' The text must equal "Format3" exactly; every other format disables the size options and
        ' the size-wise choice.
        If CmbFormat.Text = "Format3" Then
            llblOptions.Enabled = True
            chkSizeWise.Enabled = True
        Else
            llblOptions.Enabled = False
            chkSizeWise.Enabled = False
        End If

    End Sub

    Private Sub lstSizes_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles lstSizes.KeyDown
        Select Case e.KeyCode
            ' e.Alt is Boolean, so e.Alt And Keys.Up gives Keys.Up when Alt is held and 0
            ' otherwise. The arrow keys therefore reorder sizes only with Alt held.
            Case e.Alt And Keys.Up
                Up()
            Case e.Alt And Keys.Down
                Down()
        End Select
    End Sub

    Private Sub btnUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnUp.Click
        Up()
    End Sub

    Private Sub btnDown_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDown.Click
        Down()
    End Sub

    Private Sub cmdWindows_FontChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdWindows.FontChanged

    End Sub
End Class
