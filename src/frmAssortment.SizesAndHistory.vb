' Handles the assortment grid's size columns and loads a booked order into the form. Columns 1 to
' 5 are fixed; each column from 6 on holds one size, with the size name as row-0 text and the size
' id in that header cell's CellTag. The add-size button, the size lookup and the header key
' handler all read or write those header cells and tags. LoadOrders fills the header fields from
' the order query. HistorySave writes a history entry from those fields, OpType and the
' track-changes note that the label click collects.
#Region "Imports"
Imports System.XML
Imports System.Data.SqlClient
Imports AxFPSpread
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
#End Region

Partial Public Class frmAssortment
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "
#End Region

    ''' <summary>
    ''' Builds one column per entry in the selected comma list; only the whole string is trimmed,
    ''' not each entry. For example, "S,M,L" adds columns 6, 7 and 8 headed S, M and L, and txtSizes
    ''' shows 3.
    ''' </summary>
    Private Sub Btn_AddSize_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Btn_AddSize.Click
        Dim mloop As Integer
        Dim i As Integer = 5
        Dim strsize() As String
        strsize = Split(Trim(Me.CmbSizes.SelectedItem), ",")
        ' Resetting to 5 first drops the size columns added by any earlier selection.
        grdAssort.MaxCols = 5
        txtSizes.Text = Val(strsize.Length)
        For mloop = 0 To strsize.Length - 1
            grdAssort.MaxCols = grdAssort.MaxCols + 1
            i += 1
            grdAssort.Row = 0 : grdAssort.Col = i
            grdAssort.Text = strsize(mloop)
            grdAssort.FontBold = True
            grdAssort.ColWidth(i) = 8
            ' Every existing data row of the new column gets the same cell type and alignment
            ' codes.
            For mlooprw As Integer = 1 To grdAssort.MaxRows
                grdAssort.Col = i : grdAssort.Row = mlooprw
                grdAssort.CellType = 1
                grdAssort.TypeHAlign = 1
            Next
        Next
        Me.grdAssort.Refresh()
    End Sub
    ''' <summary>
    ''' Opens the size lookup and writes the chosen size's name and id into the given cell.
    ''' </summary>
    Private Sub SizeMasterHelp(ByVal ActCol As Integer, ByVal ActRow As Integer)
        Dim lPtrSearch As New clsGblSearch
        Dim UseCriteria As String
        Dim irecord As clsGblSearch.SizeType
        Dim IDS As String = ""
        UseCriteria = ""
        Try
            ' Header tags from column 6 on that are non-zero are joined into a list of sizes
            ' already used. Tags 3 and 7 give "3,7" once the trailing comma is cut, so the
            ' criteria become " And SizeId Not In(3,7)".
            For i As Integer = 6 To grdAssort.MaxCols
                With grdAssort
                    .Row = 0 : .Col = i
                    If Val(.CellTag) <> 0 Then
                        IDS = IDS & Trim(.CellTag) & ","
                    End If
                End With
            Next
            If IDS.Length > 0 Then
                IDS = Microsoft.VisualBasic.Left(IDS, IDS.Length - 1)
                UseCriteria = " And SizeId Not In(" & IDS & ")"

            Else
                UseCriteria = ""
            End If
            irecord = lPtrSearch.SizeMasterHelp(UseCriteria, "Size Master", "", 1, "Sizes")
            ' Only a confirmed pick changes the grid; otherwise the cell keeps its old text and
            ' tag.
            If irecord.Ret = True Then
                With grdAssort
                    .Row = ActRow : .Col = ActCol
                    .Text = irecord.Sizes
                    .CellTag = CStr(irecord.SizeId)
                    Me.Refresh()
                End With
            End If
            irecord = Nothing
            lPtrSearch = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Sub grdAssort_KeyUpEvent(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_KeyUpEvent) Handles grdAssort.KeyUpEvent
        ' A header size cell left blank has its tag reset to 0, so SizeMasterHelp stops excluding
        ' that size.
        If grdAssort.ActiveRow = 0 And grdAssort.ActiveCol > 5 Then
            grdAssort.Row = grdAssort.ActiveRow
            grdAssort.Col = grdAssort.ActiveCol
            If Trim(grdAssort.Text).Length = 0 Then
                grdAssort.CellTag = 0
            End If
        End If
    End Sub
    Public Sub LoadOrders(ByVal lngIpono As Integer)
        Dim DsTemp As New DataSet, StrSql As String
        Dim DrHdr As DataRow

        ' Only the first row of the unassorted orders for this IPO number, ordered by OrderSlno,
        ' fills the form.
        StrSql = "select Orderid,BuyerID,Buyer,Company,CompanyID,Qty,Garment,Ipono,OrderNo,Season,Style,FabSpec,TrimSpec,Rate,ArtNo," & _
                "ModelNo,WDQty from QryBookedOrders where Assorted='N' and Ipono=" & Val(lngIpono) & " Order by OrderSlno"
        DsTemp = ExecuateQuery(StrSql)
        If DsTemp.Tables.Count = 0 Then Exit Sub
        ' With no matching row, the form is left as it was.
        If DsTemp.Tables(0).Rows.Count > 0 Then
            OpType = "New"
            ToolbarWhenAdd(Me.tbrGeneral)
            Clear()
            Ena_DisHdr(True) : Ena_DisDtl(False)
            DrHdr = DsTemp.Tables(0).Rows(0)
            Me.txtBuyer.Text = Trim(DrHdr.Item("Buyer"))
            Me.txtBuyer.Tag = Val(DrHdr.Item("BuyerId"))
            Me.txtArtNo.Text = Trim(DrHdr.Item("ArtNo"))
            Me.txtCompany.Text = Trim(DrHdr.Item("Company"))
            Me.txtCompany.Tag = Val(DrHdr.Item("CompanyId"))
            Me.txtTotalQty.Text = Val(DrHdr.Item("Qty"))
            Me.TxtGarment.Text = Trim(DrHdr.Item("Garment"))
            Me.txtIpoNo.Text = Val(DrHdr.Item("Ipono"))
            Me.txtIpoNo.Tag = Val(DrHdr.Item("Orderid"))
            Me.txtOrderNo.Text = Trim(DrHdr.Item("OrderNo"))
            Me.TxtSeason.Text = Trim(DrHdr.Item("Season"))
            Me.txtStyle.Text = Trim(DrHdr.Item("Style"))
            Me.txtModelNo.Text = Trim(DrHdr.Item("ModelNo"))
            ' The rate is kept in txtStyle.Tag, not in a text box.
            Me.txtStyle.Tag = Val(DrHdr.Item("Rate"))
            Me.dblWoQty = Val(DrHdr.Item("WdQty"))
            Me.StrFabSpec = Trim(DrHdr.Item("FabSpec"))
            Me.StrTrimSpec = Trim(DrHdr.Item("TrimSpec"))
            ' The header is disabled once it is filled, then detail entry is enabled and the grid
            ' gets focus at row 1, column 1.
            Ena_DisHdr(False) : Ena_DisDtl(True)
            AlignGrid_New()
            Me.grdAssort.LeftCol = 1 : Me.grdAssort.Col = 1 : Me.grdAssort.Row = 1
            Me.grdAssort.Focus() : Me.grdAssort.Action = 0 : Me.grdAssort.Refresh()
            DrHdr = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Sets the shared History_ fields and then calls SaveHistory, so OpType must already hold the
    ''' current operation.
    ''' </summary>
    Private Sub HistorySave(ByVal reason As String)
        'Save Transaction Type in History Table
        History_Form_Id = 33
        History_Transaction_Comments = "Ipono : " & Trim(txtIpoNo.Text) & " OrderNo :" & Trim(Me.txtOrderNo.Text) & " Style : " & Trim(txtStyle.Text)
        History_Transaction_Type = OpType
        ' Track-changes text is cut to 200 characters.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(Me.LabelTrackChanges.Tag), 200)
        History_Reason = reason
        SaveHistory()
    End Sub
    Private Sub LabelTrackChanges_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' A cancelled input box stores an empty string, which HistorySave then records.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "", -1, -1)
    End Sub
End Class
