' Drives the order sheet form's lookup fields for company, buyer, IPO number and order, and
' handles photo retrieval and printing for the chosen IPO. Each lookup fills a textbox's Text with
' a display value and its Tag with an id. A zero Tag means nothing is selected, and the key and
' link handlers only open a lookup while it is zero. Emptying a field's text clears its Tag, and
' emptying the IPO or order field resets the whole selection through Clear. The order sheet HTML
' is built from three tables returned by the Sh_OrderSheetF3 procedure via the web service.
Imports Microsoft.VisualBasic.compatibility
Imports System.Drawing.Printing
Imports BarcodeLib.Barcode.WinForms
Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

#Region "Help Routines"
    ''' <summary>
    ''' Uses the typed text as the search filter. If the search returns Ret False, both Text and Tag
    ''' stay as they were. Otherwise the Tag gets the buyer id, which the IPO lookups then use as a
    ''' filter.
    ''' </summary>
    Private Sub BuyerHelp()
        Dim objGblSearch As New clsGblSearch
        Dim objBuyer As clsGblSearch.BuyerType
        objBuyer = objGblSearch.BuyerHelp(Trim(txtBuyer.Text), True, 0)
        If objBuyer.Ret = False Then Exit Sub
        txtBuyer.Text = objBuyer.Buyer
        txtBuyer.Tag = objBuyer.BuyerId

    End Sub
    ''' <summary>
    ''' On success, stores the trimmed company name and its numeric id, then moves focus to the
    ''' buyer field if it is enabled. When the search fails, nothing changes.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim objGblSearch As New clsGblSearch
        Dim objCompany As New clsGblSearch.CompanyType
        objCompany = objGblSearch.CompanyHelp(Trim(txtCompany.Text))
        With objCompany
            If .Ret = True Then
                txtCompany.Text = Trim(.Company)
                txtCompany.Tag = Val(.CompanyId)
                If txtBuyer.Enabled = True Then txtBuyer.Focus()
            End If
        End With
    End Sub

    ''' <summary>
    ''' Builds a condition string of " And ..." clauses that is passed to the IPO search along with
    ''' the typed IPO text.
    ''' </summary>
    Private Sub OrderIdHelp()
        ' A nonzero order id means an order is already chosen, so no lookup is made until that Tag
        ' is cleared.
        If Val(txtOrderNo.Tag) Then Exit Sub
        Dim objGblSearch As New clsGblSearch
        Dim objIpono As New clsGblSearch.IPONO
        Dim strCon As String
        strCon = ""
        ' With company Tag 3 and buyer Tag 7, the condition becomes " And CompanyID=3 And
        ' BuyerID=7 And Assorted='Y'". A zero Tag drops its clause.
        If Val(txtCompany.Tag) Then strCon = " And CompanyID=" & Val(txtCompany.Tag)

        If Val(txtBuyer.Tag) Then strCon = strCon & " And BuyerID=" & Val(txtBuyer.Tag)
        strCon = strCon & " And Assorted='Y'"
        objIpono = objGblSearch.IPOHelp(Trim(txtIpono.Text), strCon, True, False, False, 1)
        If objIpono.Ret = True Then
            ' Fills every selection field from the chosen row. The order id goes into
            ' txtOrderNo.Tag, which blocks further order lookups until that field is emptied.
            txtIpono.Text = Val(objIpono.Ipono)
            txtCompany.Text = Trim(objIpono.Company)
            txtCompany.Tag = Trim(objIpono.CompanyID)
            txtOrderNo.Text = Trim(objIpono.OrderNo)
            txtOrderNo.Tag = Val(objIpono.Orderid)
            txtBuyer.Text = Trim(objIpono.Buyer)
            txtBuyer.Tag = Val(objIpono.BuyerID)
            txtTotalQty.Text = Val(objIpono.Qty)

        End If
    End Sub

#End Region

#Region "Key Down Event"
    ''' <summary>
    ''' Enter or F2 opens the lookup only while no buyer id is held. Once one is selected, the keys
    ''' do nothing until KeyUp clears the Tag on an empty field.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown
        If Val(txtBuyer.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            BuyerHelp()
        End If
    End Sub

    Private Sub txtCompany_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyDown
        If Val(txtCompany.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' Gated on the order id, not on an IPO id. A form Tag of "WOP" always uses the detailed
    ''' lookup; otherwise ChkStyleWise chooses between the list and the detailed lookup.
    ''' </summary>
    Private Sub txtIpono_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyDown
        If Val(txtOrderNo.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            If Me.Tag = "WOP" Then
                IpoHelpDtl(False)
            Else
                If ChkStyleWise.Checked = False Then
                    IPOList()
                ElseIf ChkStyleWise.Checked = True Then
                    IpoHelpDtl(False)
                End If
            End If
        End If
    End Sub

    Private Sub txtOrderNo_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrderNo.KeyDown
        If Val(txtOrderNo.Tag) = 0 And (e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2) Then
            OrderIdHelp()
        End If
    End Sub
#End Region

#Region "Key Up Event"
    ''' <summary>
    ''' Emptying the text drops the stored id, so the Enter/F2 gate opens again and later lookups
    ''' stop filtering by buyer.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Trim(txtBuyer.Text) = "" Then txtBuyer.Tag = ""
    End Sub

    Private Sub txtCompany_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtCompany.KeyUp
        If Trim(txtCompany.Text) = "" Then txtCompany.Tag = ""
    End Sub

    ''' <summary>
    ''' Emptying the IPO field resets all selections. Clear leaves focus on the company field, so
    ''' focus is moved back here afterwards.
    ''' </summary>
    Private Sub txtIpono_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIpono.KeyUp
        If Trim(txtIpono.Text) = "" Then
            Clear()
            txtIpono.Focus()
        End If
    End Sub

    Private Sub txtOrderNo_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtOrderNo.KeyUp
        If Trim(txtOrderNo.Text) = "" Then Call Clear()
    End Sub

#End Region

    ''' <summary>
    ''' Resets the selection to defaults. The company is restored from gblCompDet rather than
    ''' blanked, so the next IPO lookup still filters by that company. The form-level style,
    ''' article, garment, ship date and order fields are emptied, lngIpono is set to 0, and the size
    ''' list and its panel are cleared and hidden.
    ''' </summary>
    Private Sub Clear()

        LabelTrackChanges.Tag = ""
        txtBuyer.Text = ""
        txtBuyer.Tag = ""
        txtCompany.Text = Trim(gblCompDet.Company)
        txtCompany.Tag = Val(gblCompDet.CompanyId)
        txtIpono.Text = ""
        txtIpono.Tag = ""
        txtOrderNo.Text = ""
        txtOrderNo.Tag = ""
        txtTotalQty.Text = ""
        Sty_Art = ""

        StrStyle = ""
        StrArtNo = ""
        StrGarment = ""
        lngGarmentId = ""
        StrShipdt = ""
        StrOrderNo = ""
        lngIpono = 0
        lstSizes.Items.Clear()
        pnlSize.Visible = False

        ' Callers that want focus elsewhere must set it after this call, as txtIpono_KeyUp does.
        txtCompany.Focus()
    End Sub

#Region "Got Focus"

    ''' <summary>
    ''' Each lookup field is shown in intHlpColor while it has focus, and its LostFocus handler sets
    ''' it back to white.
    ''' </summary>
    Private Sub txtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.GotFocus
        txtBuyer.BackColor = intHlpColor
    End Sub
    Private Sub txtCompany_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.GotFocus
        txtCompany.BackColor = intHlpColor
    End Sub
    Private Sub txtIpono_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpono.GotFocus
        txtIpono.BackColor = intHlpColor
    End Sub
    Private Sub txtOrderNo_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrderNo.GotFocus
        txtOrderNo.BackColor = intHlpColor
    End Sub

#End Region

#Region "Lost Focus"

    Private Sub txtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtBuyer.LostFocus
        txtBuyer.BackColor = Color.White
    End Sub

    Private Sub txtCompany_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCompany.LostFocus
        txtCompany.BackColor = Color.White
    End Sub

    Private Sub txtIpono_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpono.LostFocus
        txtIpono.BackColor = Color.White
    End Sub

    Private Sub txtOrderNo_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtOrderNo.LostFocus
        txtOrderNo.BackColor = Color.White
    End Sub

#End Region

#Region "Link Labels"

    ''' <summary>
    ''' The link labels give a mouse path to the same lookups, under the same rule that the Tag must
    ''' be zero.
    ''' </summary>
    Private Sub lilblBuyer_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblBuyer.LinkClicked
        If Val(txtBuyer.Tag) = 0 Then BuyerHelp()
    End Sub

    Private Sub lilblCompany_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblCompany.LinkClicked
        If Val(txtCompany.Tag) = 0 Then CompanyHelp()
    End Sub

    ''' <summary>
    ''' ChkOrderWise picks the detailed IPO lookup, otherwise the IPO-only list. The IPO field is
    ''' not gated here, unlike on the key path.
    ''' </summary>
    Private Sub lilblIpono_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lilblIpono.LinkClicked
        If ChkOrderWise.Checked = True Then
            IpoHelpDtls(False)
        Else
            IPOLists()
        End If
    End Sub


    ''' <summary>
    ''' Works like OrderIdHelp but with different search flags. It puts the style into the order
    ''' field's Text and leaves the order field's Tag unchanged.
    ''' </summary>
    Public Sub IpoHelpDtls(Optional ByVal Repeat As Boolean = False)
        Dim strCon As String
        Dim objHelp As New clsGblSearch
        ' If no company is set, strCon is still Nothing, which & treats as an empty string. The
        ' condition then starts with the buyer clause, or with just the Assorted clause.
        If Val(txtCompany.Tag) <> 0 Then
            strCon = " And CompanyId=" & Val(txtCompany.Tag)
        End If
        If Val(txtBuyer.Tag) > 0 Then
            strCon = strCon & " And BuyerId=" & Val(txtBuyer.Tag)
        End If


        strCon = strCon & " And Assorted='Y'"
        Dim objIpo As New clsGblSearch.IPONO
        ' The found IPO's buyer and company ids replace any earlier selection, even when they were
        ' blank before.
        objIpo = objHelp.IpoHelp(Trim(txtIpono.Text), strCon, True, True, True, 1)
        If objIpo.Ret = True Then
            txtIpono.Text = objIpo.Ipono
            txtBuyer.Tag = objIpo.BuyerID
            txtBuyer.Text = objIpo.Buyer
            txtCompany.Tag = objIpo.CompanyID
            txtCompany.Text = objIpo.Company
            txtOrderNo.Text = objIpo.Style
            txtTotalQty.Text = objIpo.Qty
        End If
    End Sub

    ''' <summary>
    ''' The conditions here are written with M. and B. column prefixes, unlike the other lookups. As
    ''' in IpoHelpDtls, an unset company leaves strCon as Nothing before the appends.
    ''' </summary>
    Private Sub IPOLists()
        Dim objGblSearch As New clsGblSearch
        Dim objIpono As clsGblSearch.IPOsOnly
        Dim strCon As String
        If Val(txtCompany.Tag) <> 0 Then strCon = " And M.CompanyId = " & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) > 0 Then strCon = strCon & " and B.BuyerId=" & Val(txtBuyer.Tag)

        strCon = strCon & " And Assorted='Y'"
        objIpono = objGblSearch.IPONOHelpOnly(Trim(txtIpono.Text), strCon, True, True, True, 0)
        ' A cancelled or empty search leaves every field as it was.
        If objIpono.Ret = False Then Exit Sub
        txtIpono.Text = objIpono.IPONO
        txtBuyer.Tag = objIpono.BuyerId
        txtBuyer.Text = objIpono.Buyer
        txtCompany.Tag = objIpono.CompanyID
        txtCompany.Text = objIpono.Company
        txtOrderNo.Text = objIpono.StyleNo
        txtTotalQty.Text = objIpono.TotalQty

        ' Drops the references to the search object and its result once the fields are filled.
        objGblSearch = Nothing
        objIpono = Nothing
    End Sub

    ''' <summary>
    ''' Opens the order lookup only while no order id is held.
    ''' </summary>
    Private Sub lilblOrderNo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs)
        If Val(txtOrderNo.Tag) = 0 Then
            OrderIdHelp()
        End If
    End Sub

#End Region

#Region " Retrieve Image from Server"
    ''' <summary>
    ''' Fetches the sample photo for an order through the web service. A service failure restores
    ''' the cursor, shows the message and returns without touching the temp photo file.
    ''' </summary>
    Private Sub RetriveImage(ByVal OrderId As Integer)
        Dim WovenService As New WovenServ.WovenService
        Dim ds As New DataSet

        Me.Cursor = Cursors.WaitCursor
        Try
            ds = WovenService.PhotoRetrive(CInt(Val(OrderId)))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        Me.Cursor = Cursors.Default
        'According to order ID
        Try
            ' A photo is decoded only if a row exists, SampPic is not null and its length is over
            ' 10. For example, a 5-byte value counts as no photo and the temp file is deleted.
            If ds.Tables(0).Rows.Count > 0 Then
                If IsDBNull(ds.Tables(0).Rows(0)("SampPic")) = False Then
                    If Val(ds.Tables(0).Rows(0)("SampPic").length) > 10 Then
                        Dim imageBytes() As Byte = ds.Tables(0).Rows(0)("SampPic")
                        Dim imgStream As New IO.MemoryStream(imageBytes)
                        ' The decoded image is kept in TempImg and also written to the fixed temp
                        ' file path.
                        TempImg = Image.FromStream(imgStream)
                        ' Every call overwrites the same fixed file. Deleting that file in the
                        ' other branches keeps an earlier order's photo from standing in for this
                        ' one. When the result set has no rows, the file is deleted as well.
                        TempImg.Save(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                    Else
                        If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) = True Then System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                    End If
                Else
                    If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) = True Then System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
                End If
            Else
                If System.IO.File.Exists(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg")) = True Then System.IO.File.Delete(System.IO.Path.Combine(System.IO.Path.GetTempPath(), "TempPhoto.jpeg"))
            End If
        Catch ex As Exception
            ' Errors while decoding or writing the photo are reported but not rethrown.
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub


#End Region


    ''' <summary>
    ''' Requires a nonzero IPO number; text such as "abc" evaluates to 0 and triggers the prompt.
    ''' Print runs before HistorySave, so if printing throws, no history is saved and the message is
    ''' shown instead.
    ''' </summary>
    Private Sub cmdWindows_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdWindows.Click
        Try
            If Val(txtIpono.Text) = 0 Then
                MsgBox("Pls Select The IpoNo.", MsgBoxStyle.Information, Me.Text)
                txtIpono.Focus()
                Exit Sub
            End If
            Print()
            HistorySave()
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub


    ''' <summary>
    ''' Builds an HTML grid: table 1 gives the size columns, table 0 gives one row per order, and
    ''' table 2 gives the quantity per order and size. On an Error table or an empty result it shows
    ''' a message and returns Nothing.
    ''' </summary>
    Private Function OrderSheetF4() As String
        Dim WovenService As New WovenServ.WovenService
        Dim Ds As New DataSet
        Dim StrHead As String
        Dim StrHBody As String

        Dim aryTot() As Double
        Dim dblQtrTot As Double
        Dim drSize() As DataRow
        Dim i As Integer
        Dim J As Integer
        Dim sts As New Xml.XmlDocument
        Dim sp1 As New WovenServ.SqlParameter
        sp1.ParameterName = "@IpoNo"
        sp1.DbType = WovenServ.DbType.Int64
        ' The IPO text is passed as an Int64 parameter; non-numeric text becomes 0.
        sp1.Value = Val(txtIpono.Text)

        Dim sp(0) As WovenServ.SqlParameter
        sp(0) = sp1
        Dim str As String
        str = WovenService.FillDatasetFromProcedure("Sh_OrderSheetF3", sp).OuterXml
        sts.LoadXml(str)
        Ds = cnvtToDs(sts)
        ' cnvtToDs turns the returned XML into a DataSet. The procedure reports failures as a
        ' table named "Error" with a Message column.
        If Ds.Tables.Contains("Error") Then
            MsgBox(Ds.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text)
            Exit Function
        ElseIf Ds.Tables.Count = 0 Then
            MsgBox("Records not found.", MsgBoxStyle.Information, Me.Text)
            Exit Function
        End If


        StrHBody = "<font size = 2 face = verdana>"
        StrHead = "<BR><Table border = 1 width = 1000 cellspacing = 0 bordercolordark = white bordercolorlight = gray>"
        StrHead = StrHead & "<TR bordercolordark=White  bordercolorlight=Gray>"

        StrHead = StrHead & "<td align = center><b>" & StrHBody & "OrderNo</td>"
        StrHead = StrHead & "<td align = center><b>" & StrHBody & "Style</td>"


        For i = 0 To Ds.Tables(1).Rows.Count - 1
            StrHead = StrHead & "<td align = center><b>" & StrHBody & Ds.Tables(1).Rows(i)("ASize") & "</td>"
        Next i
        StrHead = StrHead & "<td align = center><b>" & StrHBody & "Total</td>"
        StrHead = StrHead & "</tr>"
        ' Holds one slot more than the size count. Slots 0 to n-1 hold the column totals and slot
        ' n holds the grand total; for example, with 3 sizes, aryTot(3) is the grand total.
        ReDim aryTot(Ds.Tables(1).Rows.Count)
        For i = 0 To Ds.Tables(0).Rows.Count - 1
            StrHead = StrHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
            StrHead = StrHead & "<td align = center><b>" & StrHBody & Ds.Tables(0).Rows(i)("OrderNo") & "</td>"
            StrHead = StrHead & "<td align = center><b>" & StrHBody & Ds.Tables(0).Rows(i)("Style") & "</td>"
            dblQtrTot = 0
            For J = 0 To Ds.Tables(1).Rows.Count - 1
                ' Finds the quantity for this order and size. If several rows match, only the
                ' first is used, and a missing cell is shown as a blank.
                drSize = Ds.Tables(2).Select(" OrderId = '" & Ds.Tables(0).Rows(i)("OrderId") & "' and ASize = '" & Ds.Tables(1).Rows(J)("ASize") & "'")
                If drSize.Length > 0 Then
                    StrHead = StrHead & "<td align = right>" & StrHBody & drSize(0)("TotQty") & "</td>"
                    dblQtrTot = dblQtrTot + drSize(0)("TotQty")
                    aryTot(J) = aryTot(J) + Val(drSize(0)("TotQty"))
                Else
                    StrHead = StrHead & "<td align = right>" & StrHBody & "&nbsp;</td>"
                End If
            Next
            ' Each order's row total is added into the grand-total slot.
            aryTot(Ds.Tables(1).Rows.Count) = aryTot(Ds.Tables(1).Rows.Count) + dblQtrTot

            ' Row totals use three decimals, so 12 prints as "12.000". The per-size column totals
            ' in the footer are printed unformatted.
            StrHead = StrHead & "<td align = right>" & StrHBody & Format(dblQtrTot, "#0.000") & "</td>"
            StrHead = StrHead & "</tr>"

        Next
        ' The footer row leaves the order and style cells blank, then lists the column totals and
        ' the grand total.
        StrHead = StrHead & "<TR bordercolordark=White  bordercolorlight=Gray>"
        StrHead = StrHead & "<td align = center><b>" & StrHBody & "&nbsp;</td>"
        StrHead = StrHead & "<td align = center><b>" & StrHBody & "&nbsp;</td>"

        For i = 0 To Ds.Tables(1).Rows.Count - 1
            StrHead = StrHead & "<td align = right><b>" & StrHBody & aryTot(i) & "</b></td>"
        Next
        StrHead = StrHead & "<td align = right><b>" & StrHBody & Format(aryTot(Ds.Tables(1).Rows.Count), "#0.000") & "</b></td>"
        StrHead = StrHead & "</tr></table>"


        OrderSheetF4 = StrHead
    End Function

    ''' <summary>
    ''' Calls the same procedure and returns the converted DataSet without building HTML. It does
    ''' not check for an Error table, so the caller has to.
    ''' </summary>
    Private Function GetF3Ds() As DataSet
        Dim WovenService As New WovenServ.WovenService
        Dim Ds As New DataSet
        Dim sts As New Xml.XmlDocument
        Dim sp1 As New WovenServ.SqlParameter
        sp1.ParameterName = "@IpoNo"
        sp1.DbType = WovenServ.DbType.Int64
        sp1.Value = Val(txtIpono.Text)

        Dim sp(0) As WovenServ.SqlParameter
        sp(0) = sp1
        Dim str As String
        str = WovenService.FillDatasetFromProcedure("Sh_OrderSheetF3", sp).OuterXml
        sts.LoadXml(str)
        Ds = cnvtToDs(sts)
        Return Ds
    End Function
End Class
