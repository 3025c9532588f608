' Builds and shows a print preview of the order sheet for the order number typed in txtIpono. Five
' stored-procedure calls through WovenService fill the main order data and four optional sections:
' packing instructions, special instructions, terms and conditions, and production process. The
' style image is written to a JPEG beside the executable, and scalar values become named
' ReportParameters. Everything is bound to OrderSheetPrint.rdlc in a frmRDLCReportViewer window.
' Any exception along the way is shown in a message box, and no viewer appears.
Imports System.IO
Imports Microsoft.Reporting.WinForms

Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads tables 0, 1 and 3 of the main result by position, so the stored procedure's result-set
    ''' order must not change. Row 0 of table 0 supplies the header fields.
    ''' </summary>
    Private Sub OrderSheetFormat1_Print()
        Dim blnPackIns, blnProdProcess, blnSpecialIns, blnTermsAndCond As Boolean
        Dim tmpOrderSheet, dsPackIns, dsSpecialIns, dsTermsAndCond, dsProdProcess As New DataSet
        Dim parameters() As WovenServ.SqlParameter
        Dim myService As New WovenServ.WovenService
        Dim xmlD As New Xml.XmlDataDocument
        ' Each flag stays False unless its section comes back with at most one row. The flag is
        ' then passed to the report as a Bool_ parameter.
        blnTermsAndCond = False
        blnProdProcess = False
        blnPackIns = False
        blnSpecialIns = False
        Try

            Dim param As New WovenServ.SqlParameter
            param.ParameterName = "@Ipono"
            param.DbType = WovenServ.DbType.Int32
            ' Val reads only the leading numeric part of the text. "123A" becomes 123, and text
            ' with no leading digits becomes 0.
            param.Value = Val(txtIpono.Text)
            parameters = New WovenServ.SqlParameter() {param}
            tmpOrderSheet = myService.ReturnDatasetFromProcedure("OrderSheetPrint_Format1", parameters)
            xmlD = New Xml.XmlDataDocument
            myService = New WovenServ.WovenService
            ' The same parameter object is reused for every procedure call, so each section is
            ' fetched for the same order number.
            parameters = New WovenServ.SqlParameter() {param}
            dsPackIns = myService.ReturnDatasetFromProcedure("OrderSheetPrint_PackingIns", parameters)
            If dsPackIns IsNot Nothing Then
                If dsPackIns.Tables.Count <> 0 Then
                    ' With more than one row, the final row is dropped and the flag stays False.
                    ' For example, 3 rows leave 2. With zero or one row, the data is kept as is
                    ' and the flag becomes True.
                    If dsPackIns.Tables(0).Rows.Count > 1 Then
                        dsPackIns.Tables(0).Rows.RemoveAt(dsPackIns.Tables(0).Rows.Count - 1)
                    Else
                        blnPackIns = True
                    End If
                End If
            End If
            xmlD = New Xml.XmlDataDocument
            myService = New WovenServ.WovenService
            parameters = New WovenServ.SqlParameter() {param}
            dsSpecialIns = myService.ReturnDatasetFromProcedure("OrderSheetPrint_SpecialIns", parameters)
            If dsSpecialIns IsNot Nothing Then
                If dsSpecialIns.Tables.Count <> 0 Then
                    ' Same trim-or-flag rule as the packing instructions, applied to special
                    ' instructions.
                    If dsSpecialIns.Tables(0).Rows.Count > 1 Then
                        dsSpecialIns.Tables(0).Rows.RemoveAt(dsSpecialIns.Tables(0).Rows.Count - 1)
                    Else
                        blnSpecialIns = True
                    End If
                End If
            End If
            xmlD = New Xml.XmlDataDocument
            myService = New WovenServ.WovenService
            parameters = New WovenServ.SqlParameter() {param}
            dsTermsAndCond = myService.ReturnDatasetFromProcedure("OrderSheetPrint_TermsAndCond", parameters)
            If dsTermsAndCond IsNot Nothing Then
                If dsTermsAndCond.Tables.Count <> 0 Then
                    ' Same trim-or-flag rule, applied to terms and conditions.
                    If dsTermsAndCond.Tables(0).Rows.Count > 1 Then
                        dsTermsAndCond.Tables(0).Rows.RemoveAt(dsTermsAndCond.Tables(0).Rows.Count - 1)
                    Else
                        blnTermsAndCond = True
                    End If
                End If
            End If
            xmlD = New Xml.XmlDataDocument
            myService = New WovenServ.WovenService
            parameters = New WovenServ.SqlParameter() {param}
            dsProdProcess = myService.ReturnDatasetFromProcedure("OrderSheetPrint_ProductionProcess", parameters)
            If dsProdProcess IsNot Nothing Then
                If dsProdProcess.Tables.Count <> 0 Then
                    ' Same trim-or-flag rule, applied to the production process.
                    If dsProdProcess.Tables(0).Rows.Count > 1 Then
                        dsProdProcess.Tables(0).Rows.RemoveAt(dsProdProcess.Tables(0).Rows.Count - 1)
                    Else
                        blnProdProcess = True
                    End If
                End If
            End If
            ' The image column is cast straight to a byte array, so row 0 of table 3 must exist
            ' and hold binary data.
            Dim imgData() As Byte = CType(tmpOrderSheet.Tables(3).Rows(0).Item("ImageData"), Byte())
            ' The earlier file is deleted first so an image from a previously printed order cannot
            ' appear on this one.
            If File.Exists(Application.StartupPath + "\StyleImage.jpeg") Then
                File.Delete(Application.StartupPath + "\StyleImage.jpeg")
            End If
            ' Arrays of one byte or less are treated as no image, so no file is written.
            If imgData.Length > 1 Then
                Using ms As MemoryStream = New MemoryStream(imgData)
                ' Decoding or saving failures are swallowed. No JPEG is left on disk, and the
                ' report later gets an empty image path.
                Try
                    Using bm As Image = Image.FromStream(ms)
                        bm.Save(Application.StartupPath + "\StyleImage.jpeg")
                    End Using
                Catch ex As Exception

                End Try
                End Using

            End If
            Dim objRptvwr As New frmRDLCReportViewer()
            Dim Netpath As String

            ' "n" is the placeholder value the report receives for unused size columns and for a
            ' zero ratio.
            Dim mName As String = "n"

            Netpath = System.Windows.Forms.Application.StartupPath() + "\RDLC\OrderSheetPrint.rdlc"
            objRptvwr.ReportViewer1.LocalReport.ReportPath = Netpath

            Dim ar(15) As ReportParameter
            Dim params As New List(Of ReportParameter)
            ' Always creates exactly fifteen parameters, Size1 to Size15, from the rows of table
            ' 1. With 4 size rows, Size1–Size4 carry the trimmed ASize values and Size5–Size15
            ' carry "n".
            For i As Integer = 0 To 14 Step 1
                ar(i) = New ReportParameter
                ar(i).Name = "Size" & (i + 1).ToString
                If i < tmpOrderSheet.Tables(1).Rows.Count Then
                    ar(i).Values.Add(Trim(CStr(tmpOrderSheet.Tables(1).Rows(i).Item("ASize"))))
                Else
                    ar(i).Values.Add(mName)
                End If
                params.Add((ar(i)))
            Next
            Dim rptFOSNO As New ReportParameter()
            rptFOSNO.Name = "FOSNO"
            rptFOSNO.Values.Add(Trim(txtIpono.Text))
            Dim rptFOSNODt As New ReportParameter()
            rptFOSNODt.Name = "FOSNODt"
            ' Passes the current date, not the order date, as day, abbreviated month name and
            ' four-digit year.
            rptFOSNODt.Values.Add(Format(Date.Today, "dd MMM yyyy"))
            Dim rptJWPNo As New ReportParameter()
            rptJWPNo.Name = "JWPNo"
            rptJWPNo.Values.Add(Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Jwpno"))))

            Dim rptJWPNoDt As New ReportParameter()
            rptJWPNoDt.Name = "JWPNoDt"
            rptJWPNoDt.Values.Add(Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("JwpDate"))))
            Dim rptOurRefNo As New ReportParameter()
            rptOurRefNo.Name = "OurRefNo"
            rptOurRefNo.Values.Add(Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("OurRefNo"))))
            Dim rptBuyer As New ReportParameter()
            rptBuyer.Name = "Buyer"
            rptBuyer.Values.Add(Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Buyer"))))
            Dim rptRatio As New ReportParameter
            ' Scans table 0 for the first row whose RatioQty is non-zero. Each pass replaces
            ' rptRatio, so only the last value survives. If any row has a quantity, the parameter
            ' ends as "y"; if none do, it ends as "n".
            For j As Integer = 0 To tmpOrderSheet.Tables(0).Rows.Count - 1 Step 1
                rptRatio = New ReportParameter()
                rptRatio.Name = "Ratio"
                ' Val treats a non-numeric RatioQty as 0, so such a row counts as having no ratio.
                If Val(tmpOrderSheet.Tables(0).Rows(j).Item("RatioQty")) = 0 Then
                    rptRatio.Values.Add(mName)
                Else
                    rptRatio.Values.Add("y")
                    Exit For
                End If
            Next
            Dim rptStyleImagePath As New ReportParameter
            rptStyleImagePath.Name = "StyleImagePath"
            Dim path As String = Application.StartupPath + "\StyleImage.jpeg"
            If File.Exists(path) Then
                ' The "File:" prefix forms a file URI for an external image. The report can load
                ' it only because EnableExternalImages is set before binding.
                path = "File:" + path
                rptStyleImagePath.Values.Add(path)
            Else
                rptStyleImagePath.Values.Add("")
            End If

            Dim rptBoolTermsAndCond As New ReportParameter
            rptBoolTermsAndCond.Name = "Bool_TermsAndCond"
            ' CStr renders a Boolean as "True" or "False", and the report reads the parameter in
            ' that text form.
            rptBoolTermsAndCond.Values.Add(CStr(blnTermsAndCond))
            Dim rptSeason As New ReportParameter
            rptSeason.Name = "Season"
            rptSeason.Values.Add(Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Season"))))
            Dim rptCurr As New ReportParameter()
            rptCurr.Name = "Curr"
            rptCurr.Values.Add(Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Curr"))))

            Dim rptBoolProdProcess As New ReportParameter
            rptBoolProdProcess.Name = "Bool_prodProcess"
            rptBoolProdProcess.Values.Add(CStr(blnProdProcess))

            Dim rptBoolPackIns As New ReportParameter
            rptBoolPackIns.Name = "Bool_PackIns"
            rptBoolPackIns.Values.Add(CStr(blnPackIns))

            Dim rptBoolSpecialIns As New ReportParameter
            rptBoolSpecialIns.Name = "Bool_SpecialIns"
            rptBoolSpecialIns.Values.Add(CStr(blnSpecialIns))


            Dim rptCompany As New ReportParameter()
            rptCompany.Name = "Company"
            rptCompany.Values.Add(Trim(gblCompDet.Company))

            ' Address line one and line two each get one field. The third line joins Addr3, Area,
            ' City, State and Country, each followed by a comma except Country. With only City "A"
            ' and State "B" filled, it reads "A,B,".
            Dim mCompanyAdd, mCompanyAdd1, mCompanyAdd2 As String
            mCompanyAdd = "" : mCompanyAdd1 = "" : mCompanyAdd2 = ""

            If Trim(gblCompDet.Addr1).Length > 0 Then mCompanyAdd = Trim(gblCompDet.Addr1) & ","
            If Trim(gblCompDet.Addr2).Length > 0 Then mCompanyAdd1 = Trim(gblCompDet.Addr2) & ","
            If Trim(gblCompDet.Addr3).Length > 0 Then mCompanyAdd2 = mCompanyAdd2 & Trim(gblCompDet.Addr3) & ","
            If Trim(gblCompDet.Area).Length > 0 Then mCompanyAdd2 = mCompanyAdd2 & Trim(gblCompDet.Area) & ","
            If Trim(gblCompDet.City).Length > 0 Then mCompanyAdd2 = mCompanyAdd2 & Trim(gblCompDet.City) & ","
            If Trim(gblCompDet.State).Length > 0 Then mCompanyAdd2 = mCompanyAdd2 & Trim(gblCompDet.State) & ","
            If Trim(gblCompDet.Country).Length > 0 Then mCompanyAdd2 = mCompanyAdd2 & Trim(gblCompDet.Country)
            Dim rptCompanyAdd As New ReportParameter()
            rptCompanyAdd.Name = "CompanyAdd"
            rptCompanyAdd.Values.Add(mCompanyAdd)
            Dim rptCompanyAdd1 As New ReportParameter()
            rptCompanyAdd1.Name = "CompanyAdd1"
            rptCompanyAdd1.Values.Add(mCompanyAdd1)
            Dim rptCompanyAdd2 As New ReportParameter()
            rptCompanyAdd2.Name = "CompanyAdd2"
            rptCompanyAdd2.Values.Add(mCompanyAdd2)

            ' The factory name is taken from the global company details, not from the order data.
            ' The factory address below does come from the order row.
            Dim rptFacotry As New ReportParameter()
            rptFacotry.Name = "Facotry"
            rptFacotry.Values.Add(Trim(gblCompDet.Company))

            Dim rptFacotryAdd1 As ReportParameter
            Dim rptFacotryAdd2 As ReportParameter
            Dim mFacotryAdd1, mFacotryAdd2 As String
            mFacotryAdd1 = "" : mFacotryAdd2 = ""
            ' Addr1–Addr3 are joined into the first factory line, each ending with a comma. Area,
            ' City and State form the second line, with no comma after State.
            If Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Addr1"))).Length > 0 Then _
            mFacotryAdd1 = Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Addr1"))) & ","
            If Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Addr2"))).Length > 0 Then _
            mFacotryAdd1 = mFacotryAdd1 & Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Addr2"))) & ","
            If Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Addr3"))).Length > 0 Then _
            mFacotryAdd1 = mFacotryAdd1 & Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Addr3"))) & ","
            If Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Area"))).Length > 0 Then _
            mFacotryAdd2 = Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Area"))) & ","
            If Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("City"))).Length > 0 Then _
            mFacotryAdd2 = mFacotryAdd2 & Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("City"))) & ","
            If Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("State"))).Length > 0 Then _
           mFacotryAdd2 = mFacotryAdd2 & Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("State")))

            rptFacotryAdd1 = New ReportParameter()
            rptFacotryAdd1.Name = "FacotryAdd1"
            rptFacotryAdd1.Values.Add(mFacotryAdd1)
            rptFacotryAdd2 = New ReportParameter()
            rptFacotryAdd2.Name = "FacotryAdd2"
            rptFacotryAdd2.Values.Add(mFacotryAdd2)

            Dim rptStyle As New ReportParameter()
            rptStyle.Name = "Style"
            rptStyle.Values.Add(Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("StyleNo"))))
            Dim rptGarment As New ReportParameter()
            rptGarment.Name = "Garment"
            rptGarment.Values.Add(Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Garment"))))
            Dim rptFabric As New ReportParameter()
            rptFabric.Name = "Fabric"
            rptFabric.Values.Add(Trim(CStr(tmpOrderSheet.Tables(0).Rows(0).Item("Fabric"))))

            ' Every name added to the list must match a parameter declared in the RDLC file for
            ' SetParameters to accept it.
            params.Add((rptFOSNO))
            params.Add((rptFOSNODt))
            params.Add((rptJWPNo))
            params.Add((rptJWPNoDt))
            params.Add((rptOurRefNo))
            params.Add((rptBuyer))
            params.Add((rptRatio))
            params.Add((rptStyleImagePath))
            params.Add((rptBoolTermsAndCond))
            params.Add((rptBoolProdProcess))
            params.Add((rptBoolPackIns))
            params.Add((rptBoolSpecialIns))

            params.Add((rptCompany))
            params.Add((rptCompanyAdd))
            params.Add((rptCompanyAdd1))
            params.Add((rptCompanyAdd2))

            params.Add((rptFacotry))
            params.Add((rptFacotryAdd1))
            params.Add((rptFacotryAdd2))
            params.Add((rptStyle))
            params.Add((rptGarment))
            params.Add((rptFabric))
            params.Add((rptSeason))
            params.Add((rptCurr))
            objRptvwr.ReportViewer1.LocalReport.EnableExternalImages = True
            ' The data source names must match the dataset names defined in the RDLC. Each section
            ' table is bound even when it is empty, and the Bool_ parameters let the report handle
            ' that case.
            objRptvwr.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("OrderSheetDs_OrderSheetPrint_Format1", tmpOrderSheet.Tables(0)))
            objRptvwr.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("OrderSheetDs_OrderSheetPrint_TermsAndCond", dsTermsAndCond.Tables(0)))
            objRptvwr.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("OrderSheetDs_OrderSheetPrint_ProductionProcess", dsProdProcess.Tables(0)))
            objRptvwr.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("OrderSheetDs_OrderSheetPrint_PackingIns", dsPackIns.Tables(0)))
            objRptvwr.ReportViewer1.LocalReport.DataSources.Add(New ReportDataSource("OrderSheetDs_OrderSheetPrint_SpecialIns", dsSpecialIns.Tables(0)))
            ' Parameters are set after the data sources and before RefreshReport, so the first
            ' render already uses them.
            objRptvwr.ReportViewer1.LocalReport.SetParameters(params)


            objRptvwr.ShowInTaskbar = True
            ' Print layout at a fixed 100% zoom shows pages as they will print.
            objRptvwr.ReportViewer1.SetDisplayMode(DisplayMode.PrintLayout)
            objRptvwr.ReportViewer1.ZoomPercent = 100
            objRptvwr.ReportViewer1.ZoomMode = ZoomMode.Percent
            objRptvwr.ReportViewer1.RefreshReport()
            ' The viewer is opened non-modally and kept on top, so this method returns as soon as
            ' it is shown.
            objRptvwr.TopMost = True
            objRptvwr.Show()

        Catch ex As Exception
            ' Any failure in the steps above ends up here, including a missing table or row, a
            ' null column or a bad report path.
            MessageBox.Show(ex.Message, Me.Text, MessageBoxButtons.OK, MessageBoxIcon.Information)
        End Try

    End Sub
End Class
