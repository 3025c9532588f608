' Lets the fabric specification form save and delete a specification through the WovenService, and
' load colour and size data for an order. Save copies every grid row into a DataSet, adds one row
' listing deleted ids from the form-level DelStr, and posts the set as XML. An empty service reply
' means success, which resets the form; any other reply is shown as an error. GetColorSizeDircect
' fills the form-level Ds, and GetColorSizeDircectDS then filters Ds, so the first must run before
' the second. The remaining handlers keep Tag ids in step with text boxes and open the search
' dialogs.
Imports System.Windows.Forms
Imports System.Data.SqlTypes
Imports IsstNumberintoWords.clsNumInWrd

Partial Public Class FrmFabricSpec1
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Grid column indexes read by Save; columns 1, 2, 4, 5, 6, 8, 9 and 16 are read by plain
    ''' number instead.
    ''' </summary>
    Private Const COLGARSIZE As Integer = 10
    Private Const COLPOSITION As Integer = 11
    Private Const COLORDERQTY As Integer = 12
    Private Const COLCONS As Integer = 13
    Private Const COLTOTALQTY As Integer = 15
    Private Const COLRATE As Integer = 17
    Private Const COLRATEUOM As Integer = 18
    Private Const COLAMOUNT As Integer = 19
    Private Const ColCurrc As Integer = 20
    Private Const COLSOURCE As Integer = 21
    Private Const ColSuppliedby As Integer = 22
    Private Const ColSupplier As Integer = 23
    Private Const COLREQDT As Integer = 25
    Private Const Colspno As Integer = 26

    ''' <summary>
    ''' Builds one tblFabSpec row per grid row (1 to MaxRows), plus a one-row "Del" table, and sends
    ''' both to FabricSpecSave. Numeric columns go through Val, so a blank or non-numeric cell is
    ''' sent as 0, not as an error.
    ''' </summary>
    Public Sub Save()
        Dim objCommand As Target.WovenServ.WovenService
        Dim DS As New DataSet("FabSpec")
        Dim Dt As New DataTable("tblFabSpec")
        Dim StrRes As String
        Dim Dr As DataRow
        Dim DelDt As New DataTable("Del")
        Dim DelDr As DataRow
        Dim StrTemp As String
        Dim UsrCd As String
        ' DelDt always gets exactly one row, so the service can expect the Del table whether or
        ' not anything was removed.
        DelDt.Columns.Add("Delid", Type.GetType("System.String"))

        ' The column names and types set the shape of the XML that FabricSpecSave reads, so a
        ' rename or removal here has to match the service.
        With Dt
            .Columns.Add("Approved", Type.GetType("System.String"))
            .Columns.Add("Ipono", Type.GetType("System.Int32"))
            .Columns.Add("Spno", Type.GetType("System.Int32"))
            .Columns.Add("InsertId", Type.GetType("System.Int32"))
            .Columns.Add("FabId", Type.GetType("System.Int32"))
            .Columns.Add("Fabric_ColorId", Type.GetType("System.Int32"))
            .Columns.Add("Ref1", Type.GetType("System.String"))
            .Columns.Add("StylishId", Type.GetType("System.Int32"))
            .Columns.Add("OrderId", Type.GetType("System.Int32"))
            .Columns.Add("Garment_ColorId", Type.GetType("System.Int32"))
            .Columns.Add("Garment_SizeId", Type.GetType("System.Int32"))
            .Columns.Add("Pos", Type.GetType("System.String"))
            .Columns.Add("QtyPcs", Type.GetType("System.Int32"))
            .Columns.Add("Cons", Type.GetType("System.Double"))
            .Columns.Add("Allow", Type.GetType("System.Double"))
            .Columns.Add("Estimate", Type.GetType("System.Double"))
            .Columns.Add("Qty_UOMID", Type.GetType("System.Int32"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("Rate_UOMId", Type.GetType("System.Int32"))
            .Columns.Add("Amount", Type.GetType("System.Double"))
            .Columns.Add("Currc", Type.GetType("System.String"))
            .Columns.Add("Source", Type.GetType("System.String"))
            .Columns.Add("SuppliedBy", Type.GetType("System.String"))
            .Columns.Add("VendorId", Type.GetType("System.Int32"))
            .Columns.Add("Remarks", Type.GetType("System.String"))
            .Columns.Add("FabReqMadeDt", Type.GetType("System.String"))
            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("FabReqDt", Type.GetType("System.String"))
        End With

        With grdFabricDetails
            For Intcount = 1 To .MaxRows
                .Row = Intcount
                'Header Part
                Dr = Dt.NewRow
                .Col = 1
                Dr("approved") = Trim(.Text)

                ' Every row carries the same IPO number from the header text box, since the grid
                ' holds no column for it.
                Dr("IPONO") = Val(txtIpono.Text)
                .Col = Colspno
                Dr("spno") = Val(.Text)
                .Col = COLREMARKS
                ' Ids are kept in CellTag and display text in Text; the remarks cell's tag holds
                ' the row's existing insert id, read back as InsertId.
                Dr("InsertId") = Val(.CellTag)
                .Col = 2
                Dr("FabId") = Trim(.CellTag)
                .Col = 4
                Dr("Fabric_ColorId") = Val(.CellTag)
                .Col = 5
                Dr("Ref1") = Trim(.Text)
                .Col = 6
                Dr("StylishId") = Val(.CellTag)
                .Col = 8
                Dr("OrderId") = Val(.CellTag)
                .Col = 9
                Dr("Garment_ColorId") = Val(.CellTag)

                .Col = COLGARSIZE
                Dr("Garment_SizeId") = Val(.CellTag)
                .Col = COLPOSITION
                Dr("Pos") = Trim(.Text)
                .Col = COLORDERQTY
                Dr("QtyPcs") = Val(.Text)
                .Col = COLCONS
                Dr("Cons") = Val(.Text)
                .Col = COLALLOW
                Dr("Allow") = Val(.Text)
                .Col = COLTOTALQTY
                Dr("Estimate") = Val(.Text)
                .Col = 16
                Dr("Qty_UomID") = Val(.CellTag)
                .Col = COLRATE
                Dr("Rate") = Val(.Text)
                .Col = COLRATEUOM
                Dr("Rate_UomId") = Val(.CellTag)
                .Col = COLAMOUNT
                Dr("Amount") = Val(.Text)
                .Col = ColCurrc
                Dr("Currc") = Trim(.Text)
                .Col = COLSOURCE
                Dr("Source") = Trim(.Text)
                .Col = ColSuppliedby
                Dr("SuppliedBy") = Trim(.Text)
                .Col = ColSupplier
                Dr("Vendorid") = Val(.CellTag)
                .Col = COLREMARKS
                Dr("Remarks") = Trim(.Text)
                ' All rows share the header request date, converted by DtToYMD.
                Dr("FabReqMadeDt") = DtToYMD(CDate(DtReqDt.Text))
                ' The form-level Optype (for example "New") is stamped on each row, so the service
                ' sees one mode for the whole save.
                Dr("Optype") = Optype
                .Col = COLREQDT
                ' A row whose required-date cell does not parse as a date is sent as "19000101"
                ' rather than failing the whole save.
                If IsDate(.Text) Then
                    Dr("FabReqDt") = DtToYMD(CDate(.Text))
                Else
                    Dr("FabReqDt") = "19000101"
                End If
                Dt.Rows.Add(Dr)
            Next
            DS.Tables.Add(Dt)
            DelDr = DelDt.NewRow
            ' A non-zero length counts as True. The last character of DelStr is cut off, so
            ' "12,15," becomes "12,15". When DelStr is blank, DelId is "Z".
            If Len(Trim(DelStr)) Then
                StrTemp = Mid(DelStr, 1, Len(Trim(DelStr)) - 1)
            Else
                StrTemp = "Z"
            End If
            DelDr("DelId") = Trim(StrTemp)
            DelDt.Rows.Add(DelDr)
            DS.Tables.Add(DelDt)
        End With
        objCommand = New Target.WovenServ.WovenService
        ' GetXMLDoc turns the two-table DataSet into the XML document the service takes.
        StrRes = objCommand.FabricSpecSave(GetXMLDoc(DS))
        ' Only an empty or all-space reply is success. On success the history is saved, the form
        ' is reset by Init and the toolbar, and focus returns to the buyer box. On failure the
        ' grid is kept so the user can retry.
        If Len(Trim(StrRes)) = 0 Then
            HistorySave()
            MsgBox("Records Saved", MsgBoxStyle.Information, Me.Text)
            Init()
            ToolbarWhenLoad(tbrGeneral)
            TxtBuyer.Focus()
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
            'do not save
        End If
    End Sub

    ''' <summary>
    ''' Restores the white background set in place of the GotFocus highlight.
    ''' </summary>
    Private Sub TxtBuyer_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.LostFocus
        TxtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub

    Private Sub txtIpono_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpono.LostFocus
        txtIpono.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub

    Private Sub TxtItCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItCode.LostFocus
        DisposeError()
    End Sub

    Private Sub txtCons_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtCons.LostFocus
        DisposeError()
    End Sub

    Private Sub LstDesign_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstDesign.LostFocus
        DisposeError()
    End Sub

    Private Sub LstSize_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles LstSize.LostFocus
        DisposeError()
    End Sub

    ''' <summary>
    ''' Makes three ColorSizeRet calls for the order, with types "Size", "Color" and "", and merges
    ''' them into ColSizeDs as tblColor, tblSize and tblColSize. The size table is only added if the
    ''' colour call returned a table. Each table is renamed before use because the converted XML
    ''' names are not relied on.
    ''' </summary>
    Public Sub GetColorSize(ByVal lngOrderid As Long)
        Dim objCommand As Target.WovenServ.WovenService
        Dim mDtSize As New DataSet("Size")
        Dim objXmlDoc As Xml.XmlDocument
        Dim lngInd As Long
        Dim lngIndCount As Long
        Dim dtColor As DataTable
        Dim dtSize As DataTable

        Dim ColDt As DataTable
        Dim SizeDt As DataTable

        Try
            objXmlDoc = New Xml.XmlDocument
            ' ColSizeDs is replaced at the start, so data from an earlier order does not survive a
            ' reload.
            ColSizeDs = New DataSet

            mDtSize = New DataSet("Size")

            objCommand = New Target.WovenServ.WovenService
            objXmlDoc.LoadXml(objCommand.ColorSizeRet(Val(lngOrderid), "Size", "").OuterXml)
            mDtSize = cnvtToDs(objXmlDoc)
            If mDtSize.Tables.Count Then
                mDtSize.Tables(0).TableName = "tblSize"
            End If
            objXmlDoc.LoadXml(objCommand.ColorSizeRet(Val(lngOrderid), "Color", "").OuterXml)
            ColSizeDs = cnvtToDs(objXmlDoc)
            If ColSizeDs.Tables.Count Then
                ColSizeDs.Tables(0).TableName = "tblColor"
                If mDtSize.Tables.Count Then
                    Try
                        ' Copy is required because a DataTable already in mDtSize cannot be added
                        ' to a second DataSet.
                        ColSizeDs.Tables.Add(mDtSize.Tables("tblSize").Copy)
                    Catch ex As System.NullReferenceException
                        MsgBox(ex.ToString)
                    End Try
                End If
            End If

            ' An empty type string asks for the combined colour/size rows. mDtSize is reused for
            ' the reply, which is why tblSize was copied out first.
            objXmlDoc.LoadXml(objCommand.ColorSizeRet(Val(lngOrderid), "", "").OuterXml)
            mDtSize = cnvtToDs(objXmlDoc)
            If mDtSize.Tables.Count Then
                mDtSize.Tables(0).TableName = "tblColSize"
                Try
                    ColSizeDs.Tables.Add(mDtSize.Tables("tblColSize").Copy)
                Catch ex As System.NullReferenceException
                    MsgBox(ex.ToString)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            End If

            mDtSize.Dispose()
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Sub

    ''' <summary>
    ''' Filters the tblName table of the form-level Ds using a DataTable.Select expression. Matches
    ''' are imported into a clone that has the same schema. With no match the returned DataSet has
    ''' no tables. If any step throws, the message is shown and the function returns Nothing.
    ''' </summary>
    Public Function GetColorSizeDircectDS(ByVal tblName As String, ByVal Strcond As String) As DataSet
        Dim dr As DataRow
        Dim drA() As DataRow
        Dim DtTemp As DataTable
        Try

            drA = Ds.Tables(tblName).Select(Strcond)
            If drA.Length > 0 Then
                DtTemp = New DataTable
                ' Clone copies only the columns and constraints, so ImportRow can add the selected
                ' rows without them leaving Ds.
                DtTemp = Ds.Tables(tblName).Clone
                For Each dr In drA
                    DtTemp.ImportRow(dr)
                Next

            End If
            Dim Ds1 As New DataSet
            If Not (DtTemp Is Nothing) Then
                Ds1.Tables.Add(DtTemp)
            End If
            GetColorSizeDircectDS = Ds1

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Fetches colour/size data for the given order, type and condition, and stores it in the
    ''' form-level Ds as well as returning it. GetColorSizeDircectDS reads that stored copy.
    ''' </summary>
    Public Function GetColorSizeDircect(ByVal LngOrderid As Long, ByVal Strtype As String, ByVal Strcond As String) As DataSet
        Dim ObjCommand As New Target.WovenServ.WovenService
        Dim ObjXMLDoc As System.Xml.XmlDocument
        ObjXMLDoc = New System.Xml.XmlDocument
        ObjXMLDoc.LoadXml(ObjCommand.ColorSizeRet(LngOrderid, Strtype, Strcond).OuterXml)
        Ds = New DataSet
        Ds = cnvtToDs(ObjXMLDoc)
        GetColorSizeDircect = Ds
    End Function

    ''' <summary>
    ''' Blocks deletion if any row's first column reads "Close", and reports the first such row by
    ''' its 1-based grid number. Otherwise the whole specification for the IPO number in txtIpono is
    ''' deleted. The reply is handled like Save: an empty reply means success and resets the form.
    ''' </summary>
    Private Sub Delete()
        Dim lngRow As Integer
        Dim StrRes As String
        Dim objCommand As Target.WovenServ.WovenService
        With grdFabricDetails
            For lngRow = 1 To .MaxRows
                .Row = lngRow
                .Col = 1
                If Trim(.Text) = "Close" Then
                    MsgBox("Po raised for this Item or Request Received for this Item,Can't Delete - Row No=" & CStr(lngRow), MsgBoxStyle.Information, Me.Text)
                    Exit Sub
                End If
            Next
        End With
        objCommand = New Target.WovenServ.WovenService
        StrRes = objCommand.FabricSpecDel(txtIpono.Text)
        If Len(Trim(StrRes)) = 0 Then
            HistorySave()
            MsgBox("Records Deleted", MsgBoxStyle.Information, Me.Text)
            Init()
            ToolbarWhenLoad(tbrGeneral)
            TxtBuyer.Focus()
        Else
            MsgBox(StrRes, MsgBoxStyle.Critical, Me.Text)
        End If
    End Sub

    ''' <summary>
    ''' Wired to txtcurrency despite its name. Clearing the text also clears the stored id, so a
    ''' stale currency id is not used after the box is emptied.
    ''' </summary>
    Private Sub txtContent_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtcurrency.KeyUp
        If Len(txtcurrency.Text) = 0 Then txtcurrency.Tag = ""
    End Sub

    ''' <summary>
    ''' Creates a new trim item master record (Optype "New", TrimId 0, active, with zero stock and
    ''' rate) and returns the id the service gives back. The reply is shown to the user as-is. If it
    ''' starts with "OK" or "EX" in any case, the digits after those two letters are the id; for
    ''' example "OK125" returns 125 and "ex40" returns 40. Any other reply, or an exception from the
    ''' call, returns 0.
    ''' </summary>
    Public Function GetTrimid(ByVal IntTypeId As Long, ByVal IntContentId As Long, ByVal StrTrimDes As String, ByVal StrTrimSize As String, ByVal StrTrimColor As String, ByVal StrTrimStyle As String, ByVal StrTrimUnit As String, ByVal StrTrimtype As String) As Long
        Dim objDt As New DataTable
        Dim drTemp As DataRow
        Dim dsTemp As New DataSet
        objDt = New DataTable("tblItemMst")
        dsTemp = New DataSet("ItemMaster")

        With objDt
            .Columns.Add("Optype", Type.GetType("System.String"))
            .Columns.Add("TrimId", Type.GetType("System.Int32"))
            .Columns.Add("TypeId", Type.GetType("System.Int32"))
            .Columns.Add("ContentId", Type.GetType("System.Int32"))
            .Columns.Add("ItemCode", Type.GetType("System.String"))
            .Columns.Add("UserCode", Type.GetType("System.String"))
            .Columns.Add("ItemDesc", Type.GetType("System.String"))
            .Columns.Add("ItSize", Type.GetType("System.String"))
            .Columns.Add("ItColor", Type.GetType("System.String"))
            .Columns.Add("ItStyle", Type.GetType("System.String"))
            .Columns.Add("ItemType", Type.GetType("System.String"))
            .Columns.Add("Unit", Type.GetType("System.String"))
            .Columns.Add("SecUnit", Type.GetType("System.String"))
            .Columns.Add("ConvCalc", Type.GetType("System.Int32"))
            .Columns.Add("StockReq", Type.GetType("System.String"))
            .Columns.Add("Rate", Type.GetType("System.Double"))
            .Columns.Add("OpStock", Type.GetType("System.Double"))
            .Columns.Add("StockQty", Type.GetType("System.Double"))
            .Columns.Add("Active", Type.GetType("System.String"))
        End With

        drTemp = objDt.NewRow

        drTemp("Optype") = "New"
        drTemp("TrimId") = 0
        drTemp("TypeId") = Val(IntTypeId)
        drTemp("ContentId") = Val(IntContentId)
        drTemp("ItemCode") = ""
        drTemp("UserCode") = "Abc"
        drTemp("ItemDesc") = Trim(StrTrimDes)
        drTemp("ItSize") = Trim(StrTrimSize)
        drTemp("ItColor") = Trim(StrTrimColor)
        drTemp("ItStyle") = Trim(StrTrimStyle)
        drTemp("ItemType") = Trim(StrTrimtype)
        drTemp("Unit") = Trim(StrTrimUnit)
        drTemp("SecUnit") = ""
        drTemp("ConvCalc") = 0
        drTemp("StockReq") = "O"
        drTemp("Rate") = 0
        drTemp("OpStock") = 0
        drTemp("StockQty") = 0
        drTemp("Active") = "Y"

        objDt.Rows.Add(drTemp)
        dsTemp.Tables.Add(objDt)
        Dim objCommand As Target.WovenServ.WovenService
        Dim Strres As String
        Dim RetRec As Long

        ' The wait cursor is reset on both the exception path and the normal path, so an error in
        ' the service call does not leave it showing.
        Me.Cursor = Cursors.WaitCursor
        objCommand = New Target.WovenServ.WovenService
        Try
            Strres = objCommand.bTrimSave(GetXMLDoc(dsTemp))
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
        Me.Cursor = Cursors.Default
        MsgBox(Strres)

        If UCase(Microsoft.VisualBasic.Left(Strres, 2)) = "OK" Or UCase(Microsoft.VisualBasic.Left(Strres, 2)) = "EX" Then
            RetRec = Val(Mid(Strres, 3))
        End If
        objCommand.Dispose()
        GetTrimid = RetRec
    End Function

    ''' <summary>
    ''' Returns the characters of StrUserCode before its first digit, then removes StrParaCode from
    ''' the end of that prefix if it ends with it. Example: "ABC12" with "C" gives prefix "ABC",
    ''' which ends in "C", so "AB" is returned. Errors are swallowed.
    ''' </summary>
    Private Function GetUserCode(ByVal StrUserCode As String, ByVal StrParaCode As String) As String
        Dim IntI As Integer
        Dim strTemp As String

        Try
            For IntI = 1 To Len(StrUserCode)
                If IsNumeric(Mid(StrUserCode, IntI, 1)) Then
                    Exit For
                Else : strTemp = strTemp & Mid(StrUserCode, IntI, 1)
                End If
            Next
            If Len(StrParaCode) > 0 And Len(strTemp) > 0 Then
                If Microsoft.VisualBasic.Right(strTemp, Len(StrParaCode)) = StrParaCode Then strTemp = Microsoft.VisualBasic.Left(strTemp, Len(strTemp) - Len(StrParaCode))
            End If
            GetUserCode = strTemp
        Catch ex As Exception
        End Try
    End Function

    ''' <summary>
    ''' Any key opens the supplier search, unless a supplier id is already stored in the Tag.
    ''' </summary>
    Private Sub txtSupplier_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyDown
        If Val(txtSupplier.Tag) > 0 Then Exit Sub
        SupplierHelp()

    End Sub

    ''' <summary>
    ''' Emptying the box clears the stored supplier id, so the next key press opens the search
    ''' again.
    ''' </summary>
    Private Sub txtSupplier_KeyUp1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSupplier.KeyUp
        If Len(txtSupplier.Text) = 0 Then txtSupplier.Tag = ""
    End Sub

    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the supplier box.
    ''' </summary>
    Private Sub Label23_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Label23.Click
        Dim KeyArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        Call txtSupplier_KeyDown1(sender, KeyArgs)
    End Sub

    Private Sub txtItem_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItem.TextChanged

    End Sub

    ''' <summary>
    ''' Only a confirmed selection changes the label. The label shows the company name and its Tag
    ''' holds the numeric id, which other filters read through Val.
    ''' </summary>
    Private Sub CompanyHelp()
        Dim ObjGblSearch As New clsGblSearch
        Dim RetItemSearch As clsGblSearch.CompanyType
        RetItemSearch = ObjGblSearch.CompanyHelp("")
        If RetItemSearch.Ret = True Then
            lblCompany.Text = Trim(RetItemSearch.Company)
            lblCompany.Tag = Val(RetItemSearch.CompanyId)
        End If

    End Sub

    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the buyer box.
    ''' </summary>
    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim KeyArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        Call TxtBuyer_KeyDown(sender, KeyArgs)
    End Sub

    Private Sub TxtBuyer_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtBuyer.GotFocus
        TxtBuyer.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    Private Sub txtIpono_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIpono.GotFocus
        txtIpono.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
    End Sub

    ''' <summary>
    ''' Works as a toggle: with a company chosen, a click clears the id and shows "For All
    ''' Companies"; with none chosen, it opens the company search.
    ''' </summary>
    Private Sub lblCompany_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblCompany.Click
        If Val(lblCompany.Tag) <> 0 Then
            lblCompany.Text = ""
            lblCompany.Tag = ""
            lblCompany.Text = "For All Companies"
        Else
            CompanyHelp()
        End If
    End Sub

    ''' <summary>
    ''' Picks an earlier order to repeat. This only works in "New" mode, when no repeat order is set
    ''' yet and the grid is still empty, so a repeat is never mixed with rows entered by hand.
    ''' </summary>
    Private Sub TxtRepeatno_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtRepeatno.KeyDown
        Dim strItemdesc As String
        Dim ObjItemSearch As clsGblSearch.IPONO
        Dim ObjGblSear As clsGblSearch

        If Optype <> "New" Then Exit Sub
        If Val(TxtRepeatno.Tag) > 0 Then Exit Sub
        If grdFabricDetails.MaxRows > 0 Then
            MsgBox("Already Some Items Inserted in the List,Cannot be Repeated", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        ObjGblSear = New clsGblSearch
        Cursor.Current = Cursors.WaitCursor
        ' The search filter is built from "1=1" so that each later clause can start with "and".
        ' With company 3 the text becomes " and 1=1 and CompanyId=3 and  Assorted='Y' and
        ' TrimSpec='Y' and Cancelled='N'".
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            strItemdesc = "1=1"
            If Val(lblCompany.Tag) > 0 Then strItemdesc = strItemdesc & " and CompanyId=" & Val(lblCompany.Tag)
            If Len(strItemdesc) > 0 Then strItemdesc = strItemdesc & " and "

            strItemdesc = strItemdesc & " Assorted='Y' and TrimSpec='Y'"
            strItemdesc = strItemdesc & " and Cancelled='N'"

            ObjItemSearch = New clsGblSearch.IPONO
            If Len(strItemdesc) > 0 Then strItemdesc = " and " & strItemdesc
            ObjItemSearch = ObjGblSear.IPOHelp("", strItemdesc, True, False, False, 1)
            If ObjItemSearch.Ret = True Then
                ' The box shows "ipono/style", and the Tag keeps the order id that later code
                ' reads.
                TxtRepeatno.Text = ObjItemSearch.Ipono & "/" & ObjItemSearch.Style
                TxtRepeatno.Tag = Val(ObjItemSearch.Orderid)

                ' A repeat also needs the current IPO to have an id in txtIpono.Tag; if either id
                ' is 0 the user is warned.
                If Val(txtIpono.Tag) = 0 Or Val(TxtRepeatno.Tag) = 0 Then
                    MsgBox("Please Select Order Properly", MsgBoxStyle.Information, Me.Text)
                    Exit Sub

                End If
            Else
                If Val(txtIpono.Tag) = 0 Or Val(TxtRepeatno.Tag) = 0 Then
                    Exit Sub
                End If

            End If

        End If
        Cursor.Current = Cursors.Default

    End Sub

    ''' <summary>
    ''' Clicking the label acts like pressing F2 in the repeat-number box.
    ''' </summary>
    Private Sub lblRepeat_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblRepeat.Click
        Dim KeyArgs As KeyEventArgs = New KeyEventArgs(Keys.F2)
        Call TxtRepeatno_KeyDown(sender, KeyArgs)
    End Sub

    Public Sub Repeat_InsertItemsWithNoOption(ByVal RDt As DataTable)
        Dim lngOrderid As Long
        Dim dblCons As Double
        Dim dblAllow As Double

        If RDt.Rows.Count = 0 Then Exit Sub

    End Sub

    ''' <summary>
    ''' Looks up the buyer's short code with a query run through ExecuateQuery. ds is an Object, so
    ''' tables, rows and item are resolved at run time. When no table comes back the result is "".
    ''' Val turns the id into a number before it is joined into the query text.
    ''' </summary>
    Public Function BuyerShortCode(ByVal lngBuyerid As Long) As String
        Dim StrQry As String
        Dim ds As Object = New DataSet

        StrQry = "Select ShCode from tblbuyerMst where BuyerId=" & Val(lngBuyerid)
        ds = ExecuateQuery(StrQry)
        If ds.tables.count <> 0 Then
            If ds.tables(0).rows.count <> 0 Then
                ' Only the first matching row is used, trimmed of spaces.
                BuyerShortCode = Trim(ds.tables(0).rows(0).item("ShCode"))
            End If
        Else
            BuyerShortCode = ""
        End If

    End Function


End Class
