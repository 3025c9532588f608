' Fills the sample form's grids and picture box from order data. Fabric, trim and process rows
' come from DataTables passed in, while fabric specs, trim specs, size assortments and buyer-order
' images are fetched from WovenService and turned into DataSets. Every grid write first moves the
' spread control's current cell with .Row and .Col and then sets .Text or .CellTag, so each value
' lands wherever the last positioning left it. ReterivalIPo must fill StrSizeCap before
' AlignGrid_Edit and LoadRecords run, because both size the assortment grid from its upper bound.
' On load, the form either opens an existing record read-only or starts a fresh entry.
Option Strict Off
Option Explicit On
Imports Word = Microsoft.Office.Interop.Word
Imports System.drawing.Imaging
Imports System
Imports Microsoft.Office.Interop
Imports System.Windows.Forms
Imports System.drawing
Imports Microsoft.office.Core
Imports AxFPSpread.AxvaSpread
Imports Target.WovenServ
Imports System.IO

Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

#Region "Page level Variable declaration"
    ''' <summary>
    ''' Holds the most recently decoded photo; both image loaders set it and then show it in
    ''' pbxPhoto.
    ''' </summary>
    Dim TempImg As System.Drawing.Image
    ''' <summary>
    ''' Size captions, 1-based: index 0 is left unused, so UBound equals the number of sizes.
    ''' ReterivalIPo fills it and the assortment grid methods read it.
    ''' </summary>
    Dim StrSizeCap() As String

#End Region

#Region "Form General Functions"

    'Variables Added for Fabric Details
    Private Const ColFABSupplier As Integer = 17
    ''' <summary>
    ''' Supplier and remarks columns of grdFabDetails, placed after the source column at 16.
    ''' </summary>
    Private Const ColFABRemarks As Integer = 18


    ''' <summary>
    ''' Copies only the rows whose GroupList ends in CnfGroup into grdFabDetails, packing them from
    ''' grid row 1 in table order. MaxRows follows the full table count, with a floor of 10, not the
    ''' matched count. Example: GroupList values "A1", "B2", "C1" with CnfGroup "1" fill grid rows 1
    ''' and 2 with the first and third rows. Any error shows a message box, and rows already written
    ''' stay in the grid.
    ''' </summary>
    Private Sub LoadFabric(ByVal FabDt As DataTable, ByVal CnfGroup As String)
        Dim i As Integer
        Try

            If FabDt.Rows.Count > 10 Then
                grdFabDetails.MaxRows = FabDt.Rows.Count
            Else : grdFabDetails.MaxRows = 10
            End If

            With grdFabDetails
                For j As Integer = 0 To FabDt.Rows.Count - 1
                    ' Only the last character of the trimmed GroupList is compared, so a CnfGroup
                    ' longer than one character never matches and no row is loaded.
                    If CnfGroup <> Strings.Right(Trim(FabDt.Rows(j).Item("GroupList")), 1) Then Continue For
                    ' i counts matches only, which keeps the grid rows contiguous when table rows
                    ' are skipped.
                    i = i + 1
                    .Row = i
                    .Col = 1
                    ' Columns 1 and 8 are set to 1 for every loaded row.
                    .Text = 1
                    .Col = 2
                    .Text = FabDt.Rows(j).Item("Fabric")
                    ' Each text/ID pair keeps the description in .Text and the numeric id in the
                    ' same cell's CellTag, where Val turns non-numeric text into 0.
                    .CellTag = Val(FabDt.Rows(j).Item("FabId"))
                    .Col = 8
                    .Text = 1
                    .Col = 3
                    .Text = Trim(FabDt.Rows(j).Item("Content"))
                    .Col = 4
                    .Text = Val(FabDt.Rows(j).Item("GSM"))
                    .Col = 9
                    .Text = Val(FabDt.Rows(j).Item("Cons"))
                    .Col = 10
                    .Text = Trim(FabDt.Rows(j).Item("ConsUom"))
                    .CellTag = Val(FabDt.Rows(j).Item("Cons_UOMId"))
                    .Col = 16
                    .Text = Trim(FabDt.Rows(j).Item("Source"))
                    .Col = ColFABSupplier
                    .Text = Trim(FabDt.Rows(j).Item("Supplier"))
                    .CellTag = Val(FabDt.Rows(j).Item("SupplierId"))
                    .Col = ColFABRemarks
                    .Text = Trim(FabDt.Rows(j).Item("Remarks"))
                    .Col = 13
                    .Text = Trim(FabDt.Rows(j).Item("StylishDesc"))
                    .CellTag = Val(FabDt.Rows(j).Item("StylishId"))
                    .Col = 14
                    .Text = Val(FabDt.Rows(j).Item("FromTorsatra"))
                Next
            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Writes every trim row, with no filter, to grid row index+1. It follows the same 10-row floor
    ''' and the same text-plus-CellTag-id pattern as LoadFabric.
    ''' </summary>
    Private Sub LoadTrims(ByVal TrimDt As DataTable)
        Dim i As Integer
        Try
            If TrimDt.Rows.Count > 10 Then
                grdTrimDetails.MaxRows = TrimDt.Rows.Count
            Else : grdTrimDetails.MaxRows = 10
            End If
            With grdTrimDetails

                For i = 0 To TrimDt.Rows.Count - 1
                    .Row = i + 1
                    .Col = 1
                    .Text = 1
                    .Col = 2
                    .Text = Trim(TrimDt.Rows(i).Item("ItemDesc"))
                    .CellTag = Val(TrimDt.Rows(i).Item("TrimId"))

                    .Col = 6
                    .Text = Val(TrimDt.Rows(i).Item("Cons"))
                    .Col = 7
                    .Text = Trim(TrimDt.Rows(i).Item("ConsUOMDesc"))
                    .CellTag = Val(TrimDt.Rows(i).Item("Cons_UOMId"))

                    .Col = 5
                    ' Column 5 is set to 1 for each loaded trim.
                    .Text = 1
                    .Col = 12
                    .Text = Trim(TrimDt.Rows(i).Item("Source"))
                    .Col = 13
                    .Text = Trim(TrimDt.Rows(i).Item("Supplier"))
                    .CellTag = Val(TrimDt.Rows(i).Item("SupplierId"))

                    .Col = 14
                    .Text = Trim(TrimDt.Rows(i).Item("Remarks"))
                    .Col = 10
                    .Text = Trim(TrimDt.Rows(i).Item("StylishDesc"))
                    .CellTag = Val(TrimDt.Rows(i).Item("StylishId"))

                    .Col = 11
                    .Text = Val(TrimDt.Rows(i).Item("FromTorsatra"))
                Next

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Fills only column 1 of grdProcessDetails. The CellTag here keeps the trimmed id as text
    ''' rather than passing it through Val.
    ''' </summary>
    Private Sub LoadProcess(ByVal ProcDt As DataTable)
        Dim i As Integer
        Try
            If ProcDt.Rows.Count > 10 Then
                grdProcessDetails.MaxRows = ProcDt.Rows.Count
            Else : grdProcessDetails.MaxRows = 10
            End If
            With grdProcessDetails

                For i = 0 To ProcDt.Rows.Count - 1
                    .Row = i + 1
                    .Col = 1
                    .Text = Trim(ProcDt.Rows(i).Item("Process"))
                    .CellTag = Trim(ProcDt.Rows(i).Item("ProcesId"))
                Next

            End With

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Reads only the first row of the SampleImage table. It stores that row's ImageId in
    ''' pbxPhoto.Tag and shows the decoded picture. Unlike the grid loaders, it passes errors to the
    ''' caller instead of showing a message, so an empty table fails on Rows(0) in the caller.
    ''' </summary>
    Private Sub RetriveSampleImage(ByVal SampleDS As DataSet)
        Try
            If SampleDS.Tables.Contains("SampleImage") = True Then
                ' Length is late-bound under Option Strict Off; for a byte array it is the byte
                ' count, so a value of 10 bytes or fewer leaves the current picture unchanged.
                If Val(SampleDS.Tables("SampleImage").Rows(0).Item("SamplePic").length) > 10 Then

                    pbxPhoto.Tag = Val(SampleDS.Tables("SampleImage").Rows(0).Item("ImageId"))
                    Dim objsize As Byte() = CType(SampleDS.Tables("SampleImage").Rows(0).Item("SamplePic"), Byte())
                    ' Image.FromStream decodes the bytes; the stream stays referenced by the
                    ' decoded image.
                    Dim ms As New MemoryStream(objsize)
                    TempImg = Image.FromStream(ms)
                    pbxPhoto.Image = TempImg
                    pbxPhoto.SizeMode = PictureBoxSizeMode.StretchImage
                    If Not pbxPhoto.Image Is Nothing Then
                        lblnotfound.Visible = False
                        BtnClearImg.Enabled = True
                    Else
                        lblnotfound.Visible = True
                    End If

                End If
            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Sub
  
    ''' <summary>
    ''' Calls ImageRetrive even when intImageId is 0 or negative; the id check only decides whether
    ''' the result is displayed. It uses the first row's Imagedata and then resets pbxPhoto.Tag to
    ''' 0, whereas RetriveSampleImage stores the image id there.
    ''' </summary>
    Private Function RetriveImageFromBuyerOrder(ByVal intImageId As Integer) As Object
        Dim obj As New WovenService
        Dim ds As New DataSet
        ds = obj.ImageRetrive(intImageId)
        ' And evaluates both sides, so an empty result set is tested together with the id rather
        ' than short-circuiting.
        If ds.Tables.Count > 0 And intImageId > 0 Then

            Dim objsize As Byte() = CType(ds.Tables(0).Rows(0).Item("Imagedata"), Byte())
            Dim ms As New MemoryStream(objsize)
            TempImg = Image.FromStream(ms)
            pbxPhoto.Image = TempImg
            pbxPhoto.SizeMode = PictureBoxSizeMode.StretchImage
            If Not pbxPhoto.Image Is Nothing Then
                lblnotfound.Visible = False
                BtnClearImg.Enabled = True
            Else
                lblnotfound.Visible = True
            End If
            pbxPhoto.Tag = 0
        End If
    End Function
    ''' <summary>
    ''' The service call and XML conversion run before the Try, so failures there reach the caller,
    ''' while grid errors only show a message. MaxRows is set to the exact spec count with no 10-row
    ''' floor, and an empty result leaves the grid untouched.
    ''' </summary>
    Private Sub RetrieveTrimSpec(ByVal LngIpono As Long)
        Dim objOrder As New WovenService
        Dim dsSpec As New DataSet
        Dim docSpec As New Xml.XmlDocument
        Dim i As Integer
        Dim DblCell As Double

        docSpec.LoadXml(objOrder.bTrimSpecRetFormSampleReq(Val(LngIpono)).OuterXml)
        dsSpec = cnvtToDs(docSpec)
        ' Rows written before an error stay in the grid.
        Try
            If dsSpec.Tables.Count = 0 OrElse dsSpec.Tables(0).Rows.Count = 0 Then Exit Sub
            grdTrimDetails.MaxRows = dsSpec.Tables(0).Rows.Count
            For i = 0 To dsSpec.Tables(0).Rows.Count - 1
                With dsSpec.Tables(0).Rows(i)
                    grdTrimDetails.Row = i + 1
                    grdTrimDetails.Col = 1
                    grdTrimDetails.Text = "1"
                    grdTrimDetails.Col = 2
                    grdTrimDetails.Text = Trim(.Item("ItemCode"))
                    grdTrimDetails.CellTag = Val(.Item("TrimID"))
                    ' Column 3 shows the garment colour, and its id is kept in the CellTag.
                    grdTrimDetails.Col = 3

                    grdTrimDetails.Text = Trim(.Item("Garment"))
                    grdTrimDetails.CellTag = Val(.Item("Garment_ColorId"))

                    grdTrimDetails.Col = 6
                    grdTrimDetails.Text = Val(.Item("Cons"))
                    grdTrimDetails.Col = 7
                    grdTrimDetails.Text = Trim(.Item("UomCode"))
                    grdTrimDetails.CellTag = Val(.Item("UOMId"))
                    grdTrimDetails.Col = 8
                    grdTrimDetails.Text = Val(.Item("Allow"))
                    grdTrimDetails.Col = 10
                    grdTrimDetails.Text = Trim(.Item("StylishDesc"))
                    grdTrimDetails.CellTag = Val(.Item("StylishId"))
                    grdTrimDetails.Col = 12
                    grdTrimDetails.Text = Trim(.Item("source"))
                    grdTrimDetails.Col = 14
                    grdTrimDetails.Text = Trim(.Item("Remarks"))
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Unlike RetrieveTrimSpec, the service call sits inside the Try, so a failed request shows a
    ''' message instead of throwing. The XML is parsed with GetDataSet rather than cnvtToDs, and
    ''' MaxRows is set to the exact row count.
    ''' </summary>
    Private Sub RetrieveFabSpec(ByVal LngIpono As Long)
        Dim objOrder As New WovenService
        Dim dsSpec As New DataSet
        Dim strResult As String
        Dim i As Integer
        Dim DblCell As Double
        Try
            strResult = objOrder.FabricSpecRetrieve(LngIpono).OuterXml
            dsSpec = GetDataSet(strResult, "")
            If dsSpec.Tables.Count = 0 OrElse dsSpec.Tables(0).Rows.Count = 0 Then Exit Sub
            grdFabDetails.MaxRows = dsSpec.Tables(0).Rows.Count
            For i = 0 To dsSpec.Tables(0).Rows.Count - 1
                With dsSpec.Tables(0).Rows(i)
                    grdFabDetails.Row = i + 1
                    grdFabDetails.Col = 1
                    grdFabDetails.Text = "1"
                    grdFabDetails.Col = 2
                    grdFabDetails.Text = Trim(.Item("ItemCode"))
                    grdFabDetails.CellTag = Val(.Item("FabID"))
                    grdFabDetails.Col = 3
                    grdFabDetails.Text = Trim(.Item("Composition"))

                    grdFabDetails.Col = 4
                    grdFabDetails.Text = Val(.Item("GSM"))
                    grdFabDetails.Col = 6
                    grdFabDetails.Text = Trim(.Item("ColorDesc"))
                    grdFabDetails.CellTag = Val(.Item("Fabric_ColorId"))

                    grdFabDetails.Col = 7
                    grdFabDetails.Text = Trim(.Item("Garment"))
                    grdFabDetails.CellTag = Val(.Item("Garment_ColorId"))

                    grdFabDetails.Col = 9
                    ' Cons and Allow are written with Trim rather than Val, so they keep the text
                    ' as received, not a converted number.
                    grdFabDetails.Text = Trim(.Item("Cons"))
                    grdFabDetails.Col = 10
                    grdFabDetails.Text = Trim(.Item("UOMCode"))
                    grdFabDetails.CellTag = Val(.Item("UOMId"))
                    grdFabDetails.Col = 11
                    grdFabDetails.Text = Trim(.Item("Allow"))
                    grdFabDetails.Col = 13
                    grdFabDetails.Text = Trim(.Item("StylishDesc"))
                    grdFabDetails.CellTag = Val(.Item("StylishId"))
                    grdFabDetails.Col = 16
                    grdFabDetails.Text = Trim(.Item("Source"))
                    grdFabDetails.Col = ColFABRemarks
                    grdFabDetails.Text = Trim(.Item("Remarks"))
                End With
            Next
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    ''' <summary>
    ''' Rebuilds grdAssort as a single header row: "Color" in column 1, one column per size, and
    ''' "Total" last. Example: three sizes give an upper bound of 3, so MaxCols is 5, sizes go in
    ''' columns 2 to 4 and the total in 5. StrSizeCap must already be dimensioned, or UBound throws.
    ''' </summary>
    Private Function AlignGrid_Edit() As Long
        Dim i As Integer

        With grdAssort
            .MaxRows = 1
            .MaxCols = 1 + UBound(StrSizeCap) + 1
            .Row = 1
            .Col = 1
            .Text = "Color"
            .FontBold = True
            .Row = 1
            For i = 1 To UBound(StrSizeCap)
                .Col = 1 + i
                .Text = StrSizeCap(i)

                .set_ColWidth(.Col, 8)
                .FontBold = True
                .TypeMaxEditLen = 8
                ' Each size header cell gets cell type 5, width 8 and an edit length of 8.
                .CellType = 5
            Next i
            .Col = .MaxCols
            .Text = "Total"
            .FontBold = True
        End With
    End Function
    ''' <summary>
    ''' Makes two AssortRet calls for the same order: "Size" gets the size captions that shape the
    ''' grid, then "Record" gets the quantities that LoadRecords writes into it. No tables means
    ''' nothing happens; an empty size table shows a message and stops before the grid is touched.
    ''' </summary>
    Private Sub ReterivalIPo(ByVal lngOrderid As Long)
        Dim objPO As New WovenService
        Dim ds As New DataSet
        Dim dt As New DataTable
        Dim i As Integer
        Dim doc As New Xml.XmlDocument
        doc.LoadXml(objPO.AssortRet(lngOrderid, "Size").OuterXml)
        ds = New DataSet
        dt = New DataTable("Test")

        ds = cnvtToDs(doc)
        Dim DRow As DataRow
        If ds.Tables.Count <> 0 Then
            If ds.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Sub
            End If
            ' ReDim to the row count gives indices 0 to Count, and filling starts at 1, so UBound
            ' equals the size count.
            ReDim StrSizeCap(ds.Tables(0).Rows.Count)
            For i = 0 To ds.Tables(0).Rows.Count - 1
                DRow = ds.Tables(0).Rows(i)
                StrSizeCap(i + 1) = DRow.Item("ASize")
            Next
            AlignGrid_Edit()
            doc = New Xml.XmlDocument
            doc.LoadXml(objPO.AssortRet(lngOrderid, "Record").OuterXml)
            ds = New DataSet
            ds = cnvtToDs(doc)

            If LoadRecords(ds) Then
            End If
        End If

    End Sub
    ''' <summary>
    ''' The records table is flat, with NumCols consecutive rows per colour, one per size. LRows is
    ''' the row count divided by the size count; assigning the Double to an Integer rounds it.
    ''' Example: 12 rows with 4 sizes give 3 colour lines. The method returns True whenever it
    ''' finishes without an exception.
    ''' </summary>
    Private Function LoadRecords(ByVal LDS As DataSet) As Boolean
        Dim i As Integer
        Dim k, j, l, NumCols, LRows As Integer, lblerr As Boolean = False
        Dim curRow As Integer, LngQty As Long, HdrProc As Boolean
        NumCols = UBound(StrSizeCap)
        LRows = LDS.Tables(0).Rows.Count / NumCols
        i = 0
        With grdAssort

            .MaxRows = 1
            .LeftCol = 1


            For l = 1 To LRows
                ' A new grid row is added only when a group's first row has Type "S". Otherwise
                ' writing continues at curRow as advanced by the previous group, without growing
                ' MaxRows.
                If LDS.Tables(0).Rows(i).Item("Type") = "S" Then
                    .MaxRows = .MaxRows + 1
                    curRow = .MaxRows
                    j = 0
                    HdrProc = False
                    SolidFixedChanges(curRow)
                End If
                .Row = curRow
                .Col = 1
                .Text = Trim(LDS.Tables(0).Rows(i).Item("ColorDesc"))
                .Row = curRow + j
                .Col = .MaxRows
                .Text = Val(LDS.Tables(0).Rows(i).Item("HdrOrderQty"))
                .TypeHAlign = 1
                .TypeNumberDecPlaces = 0
                ' Each pass consumes one source row through i, so the k-th row of a group goes
                ' under size column 1+k, matching AlignGrid_Edit's layout.
                For k = 1 To NumCols
                    If Not HdrProc Then
                        .Row = curRow
                        .Col = 1 + k
                        .Text = Val(LDS.Tables(0).Rows(i).Item("DtlOrderQty"))
                        .TypeHAlign = 1
                        ' Running sum of the group's size quantities, written to the Total column
                        ' below. Example: 10, 20 and 30 give 60.
                        LngQty = LngQty + Val(LDS.Tables(0).Rows(i).Item("DtlOrderQty"))
                    End If
                    i = i + 1

                Next k
                If Not HdrProc Then
                    .Row = curRow
                    .Col = .MaxCols
                    .CellType = 5

                    .Text = Val(LngQty)
                    .TypeHAlign = 1
                End If
                ' Reset so the next colour's total starts from zero.
                LngQty = 0
                curRow = curRow + j + 1
            Next l

        End With
        LoadRecords = True
    End Function
    Private Sub SolidFixedChanges(ByVal lngCurRow As Long)
        With grdAssort
        End With
    End Sub

#End Region
    
 


#Region "Form General Events"
    ''' <summary>
    ''' Sets GuIdentity before anything else and shows the entry-finished checkbox only when the
    ''' form's Tag is "Approved".
    ''' </summary>
    Private Sub frmSample_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        GuIdentity = "T"
        If Me.Tag = "Approved" Then
            chkEntryFinished.Visible = True
        Else : chkEntryFinished.Visible = False
        End If
        ' View mode loads record gblCommonno through GenRetrieve and disables editing. It hides
        ' toolbar buttons 0 and 5, then clears the global flag so the next opening starts as a new
        ' entry through Init.
        If gblBlnSampView = True Then 'Called From SampleView Class
            Me.Show()

            GenRetrieve(Val(gblCommonno), False, 0)
            GroupBox1.Enabled = False
            Ena_Det(False)
            ToolbarWhenLoad(tbrGeneral)
            tbrGeneral.Buttons(0).Visible = False
            tbrGeneral.Buttons(5).Visible = False
            gblBlnSampView = False
        Else
            Me.Show()
            Init()
        End If
        Panel1.Visible = False
        GroupBox2.Visible = False
        Label13.Visible = True
        Label24.Visible = True
        txtPatternUse.Visible = True
        txtWashDesc.Visible = True
        ' Set after either branch, so the merchandiser shown is the current user when loading
        ' ends.
        txtMerchand.Text = gblUserName
        txtMerchand.Tag = gblUserId
    End Sub
    ''' <summary>
    ''' Colours the checkbox green when checked and purple otherwise.
    ''' </summary>
    Private Sub chkEntryFinished_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If chkEntryFinished.Checked = True Then
            chkEntryFinished.ForeColor = Color.Green

        Else : chkEntryFinished.ForeColor = Color.Purple
        End If
    End Sub
    ''' <summary>
    ''' Checking shows the IPO number and order date fields with their captions. Both branches make
    ''' order number and style editable and hide the replacement-sample fields; unchecking changes
    ''' only the colour and does not hide the IPO fields again.
    ''' </summary>
    Private Sub OptRegular_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OptRegular.CheckedChanged
        If OptRegular.Checked = True Then
            OptRegular.ForeColor = Color.Green
            lblIpoNo.Visible = True
            txtIpoNo.Visible = True
            lblDate.Visible = True
            txtOrderDT.Visible = True
            lblIpoNo.Text = "Ipo No."
            lblDate.Text = "Order Dt."
            txtOrderNo.ReadOnly = False
            txtStyle.ReadOnly = False
            lblRep.Visible = False
            txtRepSampNo.Visible = False
        Else
            OptRegular.ForeColor = Color.Purple
            txtOrderNo.ReadOnly = False
            txtStyle.ReadOnly = False
            lblRep.Visible = False
            txtRepSampNo.Visible = False
        End If
    End Sub

#End Region

End Class
