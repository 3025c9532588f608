' Lets the user pick a bulk order (IPONO) or a sample (SAMPNO), optionally narrowed by buyer,
' season and user. It then lists that record's picture rows in a spread grid, saves a grid row
' through a web service, opens an image-marking viewer for a row, and prints a report of marked
' images. Each lookup text box keeps its display text in Text and its numeric id in Tag, and the
' query filters, the saved row and the report parameters all read those Tag values. The four
' lookup functions fill a shared HelpQry and column arrays, show frmHelp, read the chosen row from
' HelpDT, call Display to load the grid and lock the header panel. RadiobuttonBulk or
' RadioButtonSample chooses order or sample, and RadioButtonNew chooses records with no
' ORDER_IMAGE_MARK row over those that have one.
Imports System.Collections.Generic
Imports Microsoft.Reporting.WinForms
Imports System.Data.SqlClient
Imports System.Xml

Public Class frmSamplePicView
    ''' <summary>
    ''' Save skips valid_ToSave only when this equals "Delete"; init resets it to an empty string.
    ''' </summary>
    Private OpType As String

    ''' <summary>
    ''' 1-based grid column indexes. Column 1 holds the sample type with its id in CellTag, column 2
    ''' the picture name with ORDER_IMAGE_MARK_ID in CellTag, and column 3 the image button with
    ''' MARKING_IMAGE_ID in CellTag. Column 4 holds the update time, 5 the updater with the user id,
    ''' and 6 the comments. Several methods use the literals 1, 2, 4 and 6 instead, so a column move
    ''' means editing both.
    ''' </summary>
    Const COlsamptype As Integer = 1
    Const ColPicName As Integer = 2
    Const ColImage As Integer = 3
    Const ColLastUpdt As Integer = 4
    Const ColUpdatedby As Integer = 5
    Const ColHistory As Integer = 6

    ''' <summary>
    ''' Sample and job header fields, used as the declared return type of the four lookup functions
    ''' below.
    ''' </summary>
    Public Structure SampleType
        Dim SampSNo As Integer
        Dim SampNo As Integer
        Dim SampDt As String
        Dim Company As String
        Dim CompanyID As Integer
        Dim seasonID As Integer
        Dim UserID As Integer
        Dim Buyer As String
        Dim BuyerID As Integer
        Dim OrderNo As String
        Dim Style As String
        Dim Garment As String
        Dim GarmentId As Integer
        Dim Country As String
        Dim CountryId As Integer
        Dim ArtNo As String
        Dim JobNo As Long
        Dim jobDt As String
        Dim Ret As Boolean
    End Structure

    ''' <summary>
    ''' Lists orders that have no ORDER_IMAGE_MARK row yet, newest IPONO first, limited to buyer and
    ''' user pairs present in TBLBUYERLOG. Filters on buyer, season and user are added from
    ''' whichever Tag ids are set.
    ''' </summary>
    Public Function IpoNoHelpNew(Optional ByVal StrDefText As String = "") As SampleType
        Dim strCond As String
        ' Val of an empty or zero Tag is 0, so a filter is added only after an id has been picked.
        ' Each fragment starts with " and " so that it can follow "WHERE 1 =1".
        If Val(txtBuyer.Tag) > 0 Then
            strCond = strCond & " and tblbuyermst.buyerid = " & Val(txtBuyer.Tag).ToString
        End If
        If Val(txtseason.Tag) > 0 Then
            strCond = strCond & " and tblseasonmst.seasonid = " & Val(txtseason.Tag).ToString
        End If
        If Val(txtMerchand.Tag) > 0 Then
            strCond = strCond & " and tblusermst.userid = " & Val(txtMerchand.Tag).ToString
        End If
        ' Index 6 gives seven slots, one per selected column. These shared arrays and HelpQry must
        ' be set before frmHelp.PopulateControls is called, because the dialog lists the query
        ' using them.
        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)
        StrColName(0) = "IPONO" : StrColName(1) = "STYLE" : StrColName(2) = "BUYER" : StrColName(3) = "SEASON" : StrColName(4) = "USERNAME" : StrColName(5) = "TOTALQTY" : StrColName(6) = "IPODT"
        StrColCap(0) = "IPONO" : StrColCap(1) = "STYLE" : StrColCap(2) = "BUYER" : StrColCap(3) = "SEASON" : StrColCap(4) = "USERNAME" : StrColCap(5) = "TOTALQTY" : StrColCap(6) = "IPODT"
        StrColWidth(0) = 60 : StrColWidth(1) = 70 : StrColWidth(2) = 130 : StrColWidth(3) = 80 : StrColWidth(4) = 100 : StrColWidth(5) = 70 : StrColWidth(6) = 90
        ' DISTINCT collapses the one-row-per-detail-line produced by the TBLORDERDTL join. The
        ' LEFT JOIN with "ORDER_IMAGE_MARK_ID IS NULL" keeps only orders with no mark row, and
        ' style 103 formats IPODT as dd/mm/yyyy.
        HelpQry = " SELECT DISTINCT TBLORDERHDR.IPONO,STYLENo,BUYER,SEASON,USERNAME,TOTALQTY,CONVERT(VARCHAR(12),IPODT,103) AS IPODT " & _
                  "          FROM TBLORDERHDR 		" & _
                  "INNER JOIN TBLORDERDTL ON TBLORDERHDR.IPONO = TBLORDERDTL.IPONO " & _
                  "   INNER JOIN TBLBUYERMST ON TBLORDERHDR.BUYERID = TBLBUYERMST.BUYERID  " & _
                  "   INNER JOIN TBLSEASONMST ON TBLORDERHDR.F_SEASONID = TBLSEASONMST.SEASONID  " & _
                  "   INNER JOIN TBLUSERMST ON TBLORDERHDR.USERID = TBLUSERMST.USERID " & _
                  "   LEFT OUTER JOIN ORDER_IMAGE_MARK ON TBLORDERHDR.IPONO = ORDER_IMAGE_MARK.IPONO " & _
                  "   INNER JOIN TBLBUYERLOG ON TBLORDERHDR.USERID = TBLBUYERLOG.USERID AND TBLBUYERMST.BUYERID = TBLBUYERLOG.BUYERID" & _
                  " WHERE 1 =1   " & _
                  " AND ORDER_IMAGE_MARK_ID IS NULL "
        ' Len of an unassigned String is 0, so no filter text is added when no Tag was set.
        If Len(strCond) > 0 Then HelpQry += strCond
        HelpQry += " Order by TBLORDERHDR.IPONO Desc"
        Dim clsHlp As New frmHelp
        ' The dialog is shown only when PopulateControls returns True, but HelpDT is checked
        ' afterwards in either case.
        If clsHlp.PopulateControls(1, "Ipono Help", 1, Trim(StrDefText), True) = True Then
            clsHlp.ShowDialog()
        End If
        Try
            ' Only the first HelpDT row is used. For IPONO 1502 with style ST-9, txtStyle shows
            ' "1502 / ST-9" and its Tag holds 1502, which Display reads next.
            If HelpDT.Rows.Count <> 0 Then
                txtStyle.Text = (Val(HelpDT.Rows(0)("IPONO")).ToString & " / " & HelpDT.Rows(0)("Style"))
                txtStyle.Tag = Val(HelpDT.Rows(0)("IPONO"))
                txtBuyer.Text = HelpDT.Rows(0)("Buyer")
                txtseason.Text = HelpDT.Rows(0)("Season")
                txtMerchand.Text = HelpDT.Rows(0)("UserName")
                ' lblStyle.Tag is the key ImageMarkerPrint sends when it prints the whole order or
                ' sample.
                If RadiobuttonBulk.Checked = True Then
                    lblStyle.Tag = HelpDT.Rows(0)("IPONO")
                Else
                    lblStyle.Tag = HelpDT.Rows(0)("SAMPLENO")
                End If
                ' Display needs txtStyle.Tag to be set first. Disabling PanelHeader freezes the
                ' selection until BtnClear enables it again.
                Display()
                PanelHeader.Enabled = False
            End If
        Catch ex As Exception
            ' Any failure while reading the selected row's columns is shown in full and leaves the
            ' form unchanged.
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Same steps as IpoNoHelpNew, except the INNER JOIN to ORDER_IMAGE_MARK keeps only orders that
    ''' already have at least one mark row.
    ''' </summary>
    Public Function IpoNoHelpExisting(Optional ByVal StrDefText As String = "") As SampleType
        Dim strCond As String
        If Val(txtBuyer.Tag) > 0 Then
            strCond = strCond & " and tblbuyermst.buyerid = " & Val(txtBuyer.Tag).ToString
        End If
        If Val(txtseason.Tag) > 0 Then
            strCond = strCond & " and tblseasonmst.seasonid = " & Val(txtseason.Tag).ToString
        End If
        If Val(txtMerchand.Tag) > 0 Then
            strCond = strCond & " and tblusermst.userid = " & Val(txtMerchand.Tag).ToString
        End If
        ReDim StrColName(6)
        ReDim StrColCap(6)
        ReDim StrColWidth(6)
        StrColName(0) = "IPONO" : StrColName(1) = "STYLE" : StrColName(2) = "BUYER" : StrColName(3) = "SEASON" : StrColName(4) = "USERNAME" : StrColName(5) = "TOTALQTY" : StrColName(6) = "IPODT"
        StrColCap(0) = "IPONO" : StrColCap(1) = "STYLE" : StrColCap(2) = "BUYER" : StrColCap(3) = "SEASON" : StrColCap(4) = "USERNAME" : StrColCap(5) = "TOTALQTY" : StrColCap(6) = "IPODT"
        StrColWidth(0) = 60 : StrColWidth(1) = 70 : StrColWidth(2) = 130 : StrColWidth(3) = 80 : StrColWidth(4) = 100 : StrColWidth(5) = 70 : StrColWidth(6) = 90
        ' DISTINCT here also removes the repeats caused by an order having several
        ' ORDER_IMAGE_MARK rows.
        HelpQry = " SELECT DISTINCT TBLORDERHDR.IPONO,STYLENo,BUYER,SEASON,USERNAME,TOTALQTY,CONVERT(VARCHAR(12),IPODT,103) AS IPODT " & _
                  "          FROM TBLORDERHDR 		" & _
                  "INNER JOIN TBLORDERDTL ON TBLORDERHDR.IPONO = TBLORDERDTL.IPONO " & _
                  "   INNER JOIN TBLBUYERMST ON TBLORDERHDR.BUYERID = TBLBUYERMST.BUYERID  " & _
                  "   INNER JOIN TBLSEASONMST ON TBLORDERHDR.F_SEASONID = TBLSEASONMST.SEASONID  " & _
                  "   INNER JOIN TBLUSERMST ON TBLORDERHDR.USERID = TBLUSERMST.USERID " & _
                  "   INNER JOIN ORDER_IMAGE_MARK ON TBLORDERHDR.IPONO = ORDER_IMAGE_MARK.IPONO " & _
                  "   INNER JOIN TBLBUYERLOG ON TBLORDERHDR.USERID = TBLBUYERLOG.USERID AND TBLBUYERMST.BUYERID = TBLBUYERLOG.BUYERID" & _
                  " WHERE 1 =1 "
        If Len(strCond) > 0 Then HelpQry += strCond
        HelpQry += " Order by TBLORDERHDR.IPONO Desc"
        Dim clsHlp As New frmHelp
        If clsHlp.PopulateControls(1, "Ipono Help", 1, Trim(StrDefText), True) = True Then
            clsHlp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                txtStyle.Text = (Val(HelpDT.Rows(0)("IPONO")).ToString & " / " & HelpDT.Rows(0)("Style"))
                txtStyle.Tag = Val(HelpDT.Rows(0)("IPONO"))
                txtBuyer.Text = HelpDT.Rows(0)("Buyer")
                txtseason.Text = HelpDT.Rows(0)("Season")
                txtMerchand.Text = HelpDT.Rows(0)("UserName")
                If RadiobuttonBulk.Checked = True Then
                    lblStyle.Tag = HelpDT.Rows(0)("IPONO")
                Else
                    lblStyle.Tag = HelpDT.Rows(0)("SAMPLENO")
                End If
                Display()
                PanelHeader.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Lists samples that have no ORDER_IMAGE_MARK row, newest SAMPNO first. frmHelp gets 0 as its
    ''' first argument here, where the order lookups pass 1.
    ''' </summary>
    Public Function SampleNoHelpNew(Optional ByVal StrDefText As String = "") As SampleType
        Dim strCond As String
        If Val(txtBuyer.Tag) > 0 Then
            strCond = strCond & " and tblbuyermst.buyerid = " & Val(txtBuyer.Tag).ToString
        End If
        If Val(txtseason.Tag) > 0 Then
            strCond = strCond & " and tblseasonmst.seasonid = " & Val(txtseason.Tag).ToString
        End If
        If Val(txtMerchand.Tag) > 0 Then
            strCond = strCond & " and tblusermst.userid = " & Val(txtMerchand.Tag).ToString
        End If
        ' Index 5 gives the six columns named in the select list.
        ReDim StrColName(5)
        ReDim StrColCap(5)
        ReDim StrColWidth(5)
        StrColName(0) = "SampNo" : StrColName(1) = "Style" : StrColName(2) = "Buyer"
        StrColName(3) = "Season" : StrColName(4) = "UserName" : StrColName(5) = "SampDate"
        StrColCap(0) = "SampNo" : StrColCap(1) = "Style" : StrColCap(2) = "Buyer" : StrColCap(3) = "Season"
        StrColCap(4) = "UserName" : StrColCap(5) = "SampDate"
        StrColWidth(0) = 60 : StrColWidth(1) = 60 : StrColWidth(2) = 120 : StrColWidth(3) = 70 : StrColWidth(4) = 120 : StrColWidth(5) = 40
        ' The LEFT JOIN joins mark rows on SAMPLENO, and "IS NULL" keeps only samples that no mark
        ' row references.
        HelpQry = " SELECT SAMPNO,TBLSAMPLEHDR.STYLE,BUYER,SEASON,USERNAME,CONVERT(VARCHAR(12),SAMPDATE,103) AS SAMPDATE " & _
                  " FROM TBLSAMPLEHDR  " & _
                  "  INNER JOIN TBLBUYERMST ON TBLSAMPLEHDR.BUYERID = TBLBUYERMST.BUYERID  " & _
                  "  INNER JOIN TBLSEASONMST ON TBLSAMPLEHDR.SEASONID = TBLSEASONMST.SEASONID    " & _
                  "  INNER JOIN TBLUSERMST ON TBLSAMPLEHDR.USERID = TBLUSERMST.USERID  " & _
                  "  LEFT OUTER JOIN ORDER_IMAGE_MARK ON TBLSAMPLEHDR.SAMPNO = ORDER_IMAGE_MARK.SAMPLENO  " & _
                  "  INNER JOIN TBLBUYERLOG ON TBLSAMPLEHDR.USERID = TBLBUYERLOG.USERID AND TBLBUYERMST.BUYERID = TBLBUYERLOG.BUYERID" & _
                  " WHERE 1 =1   " & _
                  " AND ORDER_IMAGE_MARK_ID IS NULL "
        If Len(strCond) > 0 Then HelpQry += strCond
        HelpQry += " ORDER BY TBLSAMPLEHDR.SAMPNO DESC"
        Dim clsHlp As New frmHelp
        If clsHlp.PopulateControls(0, "Sample Help", 1, Trim(StrDefText), True) = True Then
            clsHlp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Both txtStyle.Tag and lblStyle.Tag take the sample number, so Display and
                ' ImageMarkerPrint use the same key in sample mode.
                txtStyle.Text = (Val(HelpDT.Rows(0)("SampNo")).ToString & " / " & HelpDT.Rows(0)("Style"))
                txtStyle.Tag = Val(HelpDT.Rows(0)("SampNo"))
                lblStyle.Tag = Val(HelpDT.Rows(0)("SampNo"))
                txtBuyer.Text = HelpDT.Rows(0)("Buyer")
                txtseason.Text = HelpDT.Rows(0)("Season")
                txtMerchand.Text = HelpDT.Rows(0)("UserName")
                Display()
                PanelHeader.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Sample counterpart of IpoNoHelpExisting: the INNER JOIN keeps only samples that have mark
    ''' rows, and DISTINCT removes repeats.
    ''' </summary>
    Public Function SampleNoHelpExisting(Optional ByVal StrDefText As String = "") As SampleType
        Dim strCond As String
        If Val(txtBuyer.Tag) > 0 Then
            strCond = strCond & " and tblbuyermst.buyerid = " & Val(txtBuyer.Tag).ToString
        End If
        If Val(txtseason.Tag) > 0 Then
            strCond = strCond & " and tblseasonmst.seasonid = " & Val(txtseason.Tag).ToString
        End If
        If Val(txtMerchand.Tag) > 0 Then
            strCond = strCond & " and tblusermst.userid = " & Val(txtMerchand.Tag).ToString
        End If
        ReDim StrColName(5)
        ReDim StrColCap(5)
        ReDim StrColWidth(5)
        StrColName(0) = "SampNo" : StrColName(1) = "Style" : StrColName(2) = "Buyer"
        StrColName(3) = "Season" : StrColName(4) = "UserName" : StrColName(5) = "SampDate"
        StrColCap(0) = "SampNo" : StrColCap(1) = "Style" : StrColCap(2) = "Buyer" : StrColCap(3) = "Season"
        StrColCap(4) = "UserName" : StrColCap(5) = "SampDate"
        StrColWidth(0) = 60 : StrColWidth(1) = 60 : StrColWidth(2) = 120 : StrColWidth(3) = 70 : StrColWidth(4) = 120 : StrColWidth(5) = 40
        HelpQry = " SELECT DISTINCT SAMPNO,STYLEno,BUYER,SEASON,USERNAME,CONVERT(VARCHAR(12),SAMPDATE,103) AS SAMPDATE76 " & _
                  " FROM TBLSAMPLEHDR  " & _
                  "  INNER JOIN TBLBUYERMST ON TBLSAMPLEHDR.BUYERID = TBLBUYERMST.BUYERID  " & _
                  "  INNER JOIN TBLSEASONMST ON TBLSAMPLEHDR.SEASONID = TBLSEASONMST.SEASONID  " & _
                  "  INNER JOIN TBLUSERMST ON TBLSAMPLEHDR.USERID = TBLUSERMST.USERID  " & _
                  "  INNER JOIN ORDER_IMAGE_MARK ON TBLSAMPLEHDR.SAMPNO = ORDER_IMAGE_MARK.SAMPLENO  " & _
                  "  INNER JOIN TBLBUYERLOG ON TBLSAMPLEHDR.USERID = TBLBUYERLOG.USERID AND TBLBUYERMST.BUYERID = TBLBUYERLOG.BUYERID" & _
                  " WHERE 1 =1 "
        If Len(strCond) > 0 Then HelpQry += strCond
        HelpQry += " ORDER BY TBLSAMPLEHDR.SAMPNO DESC"
        Dim clsHlp As New frmHelp
        If clsHlp.PopulateControls(0, "Sample Help", 1, Trim(StrDefText), True) = True Then
            clsHlp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                txtStyle.Text = (Val(HelpDT.Rows(0)("SampNo")).ToString & " / " & HelpDT.Rows(0)("Style"))
                txtStyle.Tag = Val(HelpDT.Rows(0)("SampNo"))
                lblStyle.Tag = Val(HelpDT.Rows(0)("SampNo"))
                txtBuyer.Text = HelpDT.Rows(0)("Buyer")
                txtseason.Text = HelpDT.Rows(0)("Season")
                txtMerchand.Text = HelpDT.Rows(0)("UserName")
                Display()
                PanelHeader.Enabled = False
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
    ''' <summary>
    ''' Season lookup seeded with the current text. On success the name and id go to txtseason and
    ''' focus moves on to txtStyle; otherwise focus stays on txtseason.
    ''' </summary>
    Private Function SeasonHelp()
        Dim clsGbl As New clsGblSearch
        Dim GblRsSeason As New clsGblSearch.SeasonType
        GblRsSeason = New clsGblSearch.SeasonType
        GblRsSeason = clsGbl.SeasonMaster(Trim(txtseason.Text))
        If GblRsSeason.Ret = True Then
            txtseason.Text = Trim(GblRsSeason.Season)
            txtseason.Tag = Val(GblRsSeason.SeasonId)
            txtStyle.Focus()
        Else
            txtseason.Focus()
        End If
        GblRsSeason = Nothing
    End Function
    ''' <summary>
    ''' User lookup limited to active status "Y". On success the chosen name and userid go to
    ''' txtMerchand.
    ''' </summary>
    Function MerchandHelp()
        Dim clsGbl As New clsGblSearch
        Dim GblRsusers As New clsGblSearch.UsersType
        GblRsusers = New clsGblSearch.UsersType

        Dim stractivestatus As String
        stractivestatus = "Y"
        GblRsusers = clsGbl.UsersHelp(Trim(txtMerchand.Text), 1, Trim(stractivestatus), "Users Help")
        If GblRsusers.Ret Then
            txtMerchand.Text = GblRsusers.UserName
            txtMerchand.Tag = GblRsusers.userid
        Else
            txtMerchand.Focus()
        End If
    End Function
    ''' <summary>
    ''' Distinct Style lookup whose source table and condition depend on the order or sample choice.
    ''' A buyer is required.
    ''' </summary>
    Private Sub StyleHelp()
        Dim strcond As String = " "
        Dim clsGbl As New clsGblSearch
        Dim tblname As String = ""
        Dim GblRsDistinct As New clsGblSearch.GeneralDistinctHlp
        GblRsDistinct = New clsGblSearch.GeneralDistinctHlp
        ' In bulk mode the next step replaces this with the open-lines filter. For bulk, buyer 12
        ' and season 3, the result is " Closed='N'  and  Buyerid=12 and  SeasonId=3".
        strcond = "1=1"
        If RadiobuttonBulk.Checked = True Then
            tblname = "tblOrderDtl"
            strcond = " Closed='N' "
        ElseIf RadioButtonSample.Checked = True Then
            tblname = "tblsampleHdr"
        End If

        ' With no buyer id the lookup is not shown at all, and focus goes back to txtBuyer.
        If Val(txtBuyer.Tag) <> 0 Then
            strcond += " and  Buyerid=" & Val(txtBuyer.Tag)
        Else
            MsgBox("Select the Buyer", vbInformation, Me.Text)
            txtBuyer.Focus()
            Exit Sub
        End If

        If Val(txtseason.Tag) <> 0 Then
            strcond += " and  SeasonId=" & Val(txtseason.Tag)
        End If

        ' Only the returned Style text is kept; txtStyle.Tag is not changed here.
        GblRsDistinct = clsGbl.GeneralDistinctHelp("Style", "Style", tblname, strcond, Trim(txtStyle.Text))
        If GblRsDistinct.Ret = True Then
            txtStyle.Text = GblRsDistinct.RetVal
        Else
            txtStyle.Focus()
        End If

        GblRsDistinct = Nothing

    End Sub
    ''' <summary>
    ''' Opens the sample type lookup seeded with strdeftx, then writes the returned name and STypeId
    ''' into the grid cell at ActRow and ActCol.
    ''' </summary>
    Private Function GrdSampleTypeHelp(ByVal strdeftx As String, ByVal ActRow As Integer, ByVal ActCol As Integer)
        Dim clsGbl As New clsGblSearch
        Dim GblRsDefn As New clsGblSearch.SType
        GblRsDefn = New clsGblSearch.SType

        ' Errors while writing the cell are ignored, so the cell keeps its previous contents.
        GblRsDefn = clsGbl.SampleTypeMaster(Trim(strdeftx))
        Try
            With grdDetails
                .Row = ActRow
                .Col = ActCol
                .Text = GblRsDefn.SampleType.Trim
                .CellTag = Val(GblRsDefn.STypeId)
            End With
            GblRsDefn = Nothing
        Catch ex As Exception
        End Try
    End Function
    ''' <summary>
    ''' Checks only the header selection and the grid's active row. Other filled rows are not
    ''' checked.
    ''' </summary>
    Private Function valid_ToSave() As Boolean
        If RadiobuttonBulk.Checked = True Then
            If Len(Trim(txtStyle.Text)) = 0 Then
                MsgBox("Select the IpoNo", vbInformation, Me.Text)
                txtStyle.Focus()
                Return False
            End If
        Else
            If Len(Trim(txtStyle.Text)) = 0 Then
                MsgBox("Select the SampleNo", vbInformation, Me.Text)
                txtStyle.Focus()
                Return False
            End If
        End If
        ' Sample type needs a nonzero id in the column 1 CellTag, since typed text alone leaves
        ' the tag at 0. The picture name in column 2 must not be blank. SetActiveCell takes the
        ' column first, then the row.
        With grdDetails
            .Row = .ActiveRow
            .Col = 1
            If Val(.CellTag) = 0 Then
                MsgBox("Select the Sample Type", vbInformation, Me.Text)
                .SetActiveCell(1, .ActiveRow)
                .Focus()
                Return False
            Else
                .Col = 2
                If Len(Trim(.Text)) = 0 Then
                    MsgBox("Enter the Picture Name", vbInformation, Me.Text)
                    .SetActiveCell(2, .ActiveRow)
                    .Focus()
                    Return False
                End If
            End If
        End With
        Return True
    End Function
    ''' <summary>
    ''' Sends the active grid row as a one-row table to BSamplePictureSave, then reads the reply. A
    ''' positive number is stored as the row's marking image id and True is returned. Other
    ''' non-empty text is shown as an error and False is returned. An empty reply also returns True.
    ''' </summary>
    Private Function Save() As Boolean
        ' Validation runs for every mode except "Delete".
        If OpType <> "Delete" Then
            If valid_ToSave() = False Then
                Return False
            End If
        End If
        Dim strError As String
        Dim xmlErrorDoc As XmlDocument
        ' The DataSet and DataTable are both named after the save procedure, and the table's
        ' column names are what GetXMLDoc puts into the XML sent to the service.
        Dim SampleViewDs As New DataSet("USP_ORDER_IMAGE_MARK_SAVE")
        Dim SampleViewDt As DataTable = New DataTable
        Dim SampleViewDr As DataRow
        Dim SampleViewId As Long = 0
        xmlErrorDoc = New XmlDocument()
        Dim Tgt As Target.WovenServ.WovenService
        Tgt = New Target.WovenServ.WovenService
        ' The wait cursor is set back to default on both the failure path and the success path
        ' below.
        Cursor = System.Windows.Forms.Cursors.WaitCursor
        SampleViewDt = New DataTable("USP_ORDER_IMAGE_MARK_SAVE")
        With SampleViewDt
            .Columns.Add("BUYERID", System.Type.GetType("System.Int64"))
            .Columns.Add("SEASONID", System.Type.GetType("System.Int64"))
            .Columns.Add("IPONO", System.Type.GetType("System.Int64"))
            .Columns.Add("SAMPLENO", System.Type.GetType("System.Int64"))
            .Columns.Add("IMAGE_NAME", System.Type.GetType("System.String"))
            .Columns.Add("SAMPLE_TYPE_ID", System.Type.GetType("System.Int64"))
            .Columns.Add("MARKING_IMAGE_ID", System.Type.GetType("System.Int64"))
            .Columns.Add("LAST_UPDATED_BY", System.Type.GetType("System.Int64"))
            .Columns.Add("LAST_UPDATION_TIME", System.Type.GetType("System.DateTime"))
            .Columns.Add("COMMENTS", System.Type.GetType("System.String"))

        End With
        ' Only the active row is saved. Setting Row and Col picks the cell that the following Text
        ' and CellTag reads use.
        With grdDetails
            .Row = .ActiveRow
            SampleViewDr = SampleViewDt.NewRow()
            .Col = 2
            SampleViewDr("BUYERID") = Val(txtBuyer.Tag)
            SampleViewDr("SEASONID") = Val(txtseason.Tag)
            ' Exactly one of IPONO and SAMPLENO gets the selected id from txtStyle.Tag, and the
            ' other gets 0.
            If RadiobuttonBulk.Checked = True Then
                SampleViewDr("IPONO") = Trim(txtStyle.Tag)
            Else
                SampleViewDr("IPONO") = 0
            End If
            If RadioButtonSample.Checked = True Then
                SampleViewDr("SAMPLENO") = Trim(txtStyle.Tag)
            Else
                SampleViewDr("SAMPLENO") = 0
            End If
            .Col = 2
            SampleViewDr("IMAGE_NAME") = Trim(.Text)
            .Col = 1
            SampleViewDr("SAMPLE_TYPE_ID") = Val(.CellTag)
            ' The column 3 CellTag is 0 for a row not saved before, so a new row goes out with
            ' MARKING_IMAGE_ID 0. LAST_UPDATION_TIME is never set and stays DBNull.
            .Col = 3
            SampleViewDr("MARKING_IMAGE_ID") = Val(.CellTag)
            .Col = 4
            ' The current user's id is stored; the text of column 4 is not read.
            SampleViewDr("LAST_UPDATED_BY") = gblUserId
            ' Comments come from column 6, which is also the history button column.
            .Col = 6
            SampleViewDr("COMMENTS") = Trim(.Text)
            SampleViewDt.Rows.Add(SampleViewDr)
        End With
        SampleViewDs.Tables.Add(SampleViewDt)
        Tgt = New Target.WovenServ.WovenService
        Try
            ' Any exception from the service call resets the cursor, shows the message and returns
            ' False without touching the grid.
            strError = Tgt.BSamplePictureSave(GetXMLDoc(SampleViewDs))
        Catch ex As Exception
            Cursor = System.Windows.Forms.Cursors.Default
            MsgBox(ex.Message, vbCritical, Me.Text)
            Return False
        End Try
        Tgt.Dispose()
        Cursor = System.Windows.Forms.Cursors.Default

        ' Val reads only a leading number. A reply of "57" stores 57 in the column 3 CellTag and
        ' calls init. A reply of "Duplicate name" gives 0, so it falls to the message branch.
        If Val(strError) > 0 Then
            grdDetails.Col = 3
            grdDetails.CellTag = Val(strError)
            Cursor = System.Windows.Forms.Cursors.Default
            ' After init, OpType is empty, the header boxes and grid are enabled, and bulk mode is
            ' selected, even if sample mode was active.
            init()
        Else
            ' A reply of "0" or an empty reply is treated as success without storing an id.
            If Len(Trim(strError)) <> 0 Then
                MsgBox(strError, vbCritical, Me.Text)
                Return False
            End If
        End If

        Return True
    End Function

    ''' <summary>
    ''' Reloads the grid from USP_SAMPLEVIEWERLOAD for the selected order or sample. If there is no
    ''' selection it shows a message and leaves the grid as it is.
    ''' </summary>
    Public Sub Display()
        Dim xmlDoc As New XmlDocument
        Dim SampleViewerString As String
        Dim SampleViewerDs As DataSet
        Dim StrCond As String = ""

        Dim clstgt As New Target.WovenServ.WovenService()

        Dim IpoNoParam As New Target.WovenServ.SqlParameter()
        Dim SampleNoParam As New Target.WovenServ.SqlParameter()


        Try

            ' Both parameters are always sent. In bulk mode the tag value goes to @IPONO and
            ' @SAMPLENO is 0, and sample mode is the reverse.
            If Val(txtStyle.Tag) <> 0 Then
                IpoNoParam.DbType = Target.WovenServ.DbType.Int32
                IpoNoParam.ParameterName = "@IPONO"
                SampleNoParam.DbType = Target.WovenServ.DbType.Int32
                SampleNoParam.ParameterName = "@SAMPLENO"
                If RadiobuttonBulk.Checked = True Then
                    IpoNoParam.Value = txtStyle.Tag
                    SampleNoParam.Value = 0
                Else
                    SampleNoParam.Value = txtStyle.Tag
                    IpoNoParam.Value = 0
                End If
            Else
                If RadiobuttonBulk.Checked = True Then
                    Windows.Forms.MessageBox.Show("Select an Ipono", "Image Marker", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                Else
                    Windows.Forms.MessageBox.Show("Select a Sample no", "Image Marker", System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Error)
                End If
                Exit Sub
            End If

            ' params(1) gives a two-element array, in the order @IPONO then @SAMPLENO.
            Dim params(1) As Target.WovenServ.SqlParameter
            params(0) = IpoNoParam
            params(1) = SampleNoParam

            ' The service result is taken as XML text, parsed and turned into a DataSet by
            ' cnvtToDs.
            SampleViewerString = clstgt.FillDatasetFromProcedure("USP_SAMPLEVIEWERLOAD", params).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try
        ' A service exception exits above, so parsing runs only on a returned XML string.
        xmlDoc.LoadXml(SampleViewerString)
        SampleViewerDs = cnvtToDs(xmlDoc)
        ' Setting MaxRows to 0 clears every row, and setting it back to 10 leaves ten blank rows
        ' even when nothing was returned.
        If SampleViewerDs.Tables.Count = 0 Then
            grdDetails.MaxRows = 0
            grdDetails.MaxRows = 10
            Exit Sub
        End If
        grdDetails.MaxRows = 0
        grdDetails.MaxRows = 10
        If SampleViewerDs.Tables(0).Rows.Count > 0 Then
            ' The grid grows only past ten rows: 14 result rows make 14 grid rows, while 3 result
            ' rows leave 7 blank rows below them.
            If SampleViewerDs.Tables(0).Rows.Count > 10 Then grdDetails.MaxRows = SampleViewerDs.Tables(0).Rows.Count

            ' Each result row fills the same-numbered grid row, shifted by one because grid rows
            ' start at 1.
            For i As Integer = 0 To SampleViewerDs.Tables(0).Rows.Count - 1
                With grdDetails
                    .Row = i + 1
                    .Col = 1
                    .Text = Trim(SampleViewerDs.Tables(0).Rows(i)("SAMPLETYPE"))
                    .CellTag = Val(SampleViewerDs.Tables(0).Rows(i)("SAMPLE_TYPE_ID"))
                    .Col = ColPicName
                    .Text = Trim(SampleViewerDs.Tables(0).Rows(i)("IMAGE_NAME"))
                    ' ORDER_IMAGE_MARK_ID rides on the picture name cell; Save does not send it.
                    .CellTag = Val(SampleViewerDs.Tables(0).Rows(i)("ORDER_IMAGE_MARK_ID"))
                    ' The image cell's CellTag is what LoadImage checks. Zero means the row must
                    ' be saved before the viewer can open, and blue text marks rows that already
                    ' have an image id.
                    .Col = ColImage
                    .CellTag = Val(SampleViewerDs.Tables(0).Rows(i)("MARKING_IMAGE_ID"))
                    If Val(SampleViewerDs.Tables(0).Rows(i)("MARKING_IMAGE_ID")) = 0 Then
                        .ForeColor = Color.Black
                    Else
                        .ForeColor = Color.Blue
                    End If
                    ' Column 4 shows the update time as text only; its CellTag is not set.
                    .Col = 4
                    .Text = Trim(SampleViewerDs.Tables(0).Rows(i)("LAST_UPDATION_ON"))
                    .Col = ColUpdatedby
                    .Text = Trim(SampleViewerDs.Tables(0).Rows(i)("LASTUPDATEDNAME"))
                    .CellTag = Val(SampleViewerDs.Tables(0).Rows(i)("LAST_UPDATED_BY"))
                    ' The comments cell also carries MARKING_IMAGE_ID, but the history print reads
                    ' the id from column 3.
                    .Col = 6
                    .Text = Trim(SampleViewerDs.Tables(0).Rows(i)("COMMENTS"))
                    .CellTag = Val(SampleViewerDs.Tables(0).Rows(i)("MARKING_IMAGE_ID"))
                End With
            Next

        End If
    End Sub

    ''' <summary>
    ''' Resets every lookup to empty text with Tag 0, leaves ten blank grid rows, and selects bulk
    ''' and new. PanelHeader itself is enabled by the caller.
    ''' </summary>
    Private Sub Cleartext()
        txtBuyer.Text = ""
        txtBuyer.Tag = 0
        txtStyle.Text = ""
        txtStyle.Tag = 0
        txtseason.Text = ""
        txtseason.Tag = 0
        txtMerchand.Text = ""
        txtMerchand.Tag = 0
        lblStyle.Tag = 0
        ' Setting MaxRows to 0 and then 10 clears the old rows and their CellTag ids.
        grdDetails.MaxRows = 0
        grdDetails.MaxRows = 10
        RadiobuttonBulk.Checked = True
        RadioButtonNew.Checked = True
        txtStyle.Focus()
    End Sub
    ''' <summary>
    ''' Enables or disables the four header lookup boxes together.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtBuyer.Enabled = Ena
        txtStyle.Enabled = Ena
        txtseason.Enabled = Ena
        txtMerchand.Enabled = Ena
    End Sub
    ''' <summary>
    ''' Runs on form load and after each save that returns a positive id.
    ''' </summary>
    Private Sub init()
        OpType = ""
        Ena_Head(True)
        Ena_Det(True)
        txtStyle.Focus()
        RadiobuttonBulk.Checked = True
        lblStyle.Text = "Ipo No/Style"
    End Sub
    ''' <summary>
    ''' Enables or disables the detail grid as a whole.
    ''' </summary>
    Private Sub Ena_Det(ByVal Ena As Boolean)


        grdDetails.Enabled = Ena

    End Sub
    ''' <summary>
    ''' After init, RadioButtonNew is checked so the first lookup lists records not yet marked.
    ''' </summary>
    Private Sub frmSamplePicView_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        init()
        txtStyle.Focus()
        RadioButtonNew.Checked = True
    End Sub

    Public Function RetriveSampleId() As Integer
        Dim errString As String
        Dim StrCond As String = ""
        Dim RetVal As Integer

        Dim clstgt As New Target.WovenServ.WovenService()

        ' For buyer 12 and no season the string becomes " And 1=1  And I.BuyerId= 12".
        StrCond = " And 1=1 "
        If Val(txtBuyer.Tag) <> 0 Then StrCond += " And I.BuyerId= " & Val(txtBuyer.Tag)
        If Val(txtseason.Tag) <> 0 Then StrCond += " And I.SeasonId= " & Val(txtseason.Tag)

        Dim StrParameter As New Target.WovenServ.SqlParameter()


        StrParameter.ParameterName = "@StrCond"
        StrParameter.DbType = Target.WovenServ.DbType.String
        StrParameter.Value = StrCond

        Dim params(0) As Target.WovenServ.SqlParameter
        params(0) = StrParameter


        Try
            ' Exceptions from the procedure call are rethrown to the caller.
            errString = clstgt.ExecuteProcedure("SampleViewerLoad", params)
        Catch ex As Exception
            Throw ex
        End Try

        Return RetVal

    End Function
    Public Function Save_ImageDetails() As Integer
        Dim errString As String
        Dim SampleViewerString As String
        Dim StrCond As String
        Dim clstgt As New Target.WovenServ.WovenService

        Try
            Dim StrParameter As New Target.WovenServ.SqlParameter
            StrParameter.ParameterName = "@StrCond"
            StrParameter.Value = StrCond
            StrParameter.DbType = Target.WovenServ.DbType.String

            Dim params(0) As Target.WovenServ.SqlParameter
            params(0) = StrParameter
            ' The XML result is read into a local string and not used further in this method.
            SampleViewerString = clstgt.FillDatasetFromProcedure("USP_SAMPLEVIEWERLOAD", params).OuterXml
        Catch ex As Exception
            MsgBox(ex.Message(), MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' The keystroke is dropped whenever CheckNumber returns True.
    ''' </summary>
    Private Sub txtStyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStyle.KeyPress
        e.Handled = CheckNumber(txtStyle.Text, 0, e, txtStyle.SelectionStart)
    End Sub
    ''' <summary>
    ''' Emptying the box resets its Tag to 0, so a stale id no longer filters the lookups or goes
    ''' into a save.
    ''' </summary>
    Private Sub txtseason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtseason.KeyUp
        If Len(Trim(txtseason.Text)) = 0 Then txtseason.Tag = 0
    End Sub

    ''' <summary>
    ''' Resetting the style Tag to 0 makes Display show its "Select" message until a new lookup is
    ''' made.
    ''' </summary>
    Private Sub txtStyle_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyUp
        If Len(Trim(txtStyle.Text)) = 0 Then txtStyle.Tag = 0
    End Sub

    ''' <summary>
    ''' An empty user box clears the user filter in the lookup queries.
    ''' </summary>
    Private Sub txtMerchand_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMerchand.KeyUp
        If Len(Trim(txtMerchand.Text)) = 0 Then txtMerchand.Tag = 0
    End Sub

    ''' <summary>
    ''' Same reset for the buyer box, which StyleHelp requires to be nonzero.
    ''' </summary>
    Private Sub txtBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyUp
        If Trim(txtBuyer.Text) = "" Then txtBuyer.Tag = 0
    End Sub

    ''' <summary>
    ''' Behaviour depends on whether a buyer id is already set. With no id, Enter or F2 opens the
    ''' buyer lookup. With an id set, most keys move focus to txtseason, so the chosen buyer cannot
    ''' be retyped in place.
    ''' </summary>
    Private Sub txtBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtBuyer.KeyDown

        If Val(txtBuyer.Tag) = 0 Then
            Dim clsGbl As New clsGblSearch
            Dim GblRsBuyer As New clsGblSearch.BuyerType
            GblRsBuyer = New clsGblSearch.BuyerType
            ' Keys other than Enter and F2 do nothing while no buyer is chosen, so the user can
            ' type a search text first.
            If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
                GblRsBuyer = clsGbl.BuyerHelp(Trim(txtBuyer.Text), True, 0)
                If GblRsBuyer.Ret Then
                    txtBuyer.Text = Trim(GblRsBuyer.Buyer)
                    txtBuyer.Tag = Val(GblRsBuyer.BuyerId)
                    If txtseason.Enabled = True Then txtseason.Focus()
                Else
                    txtBuyer.Focus()
                End If
            End If
        Else
            ' KeyDown fires before Backspace edits the text. The Tag is cleared only when the box
            ' was already blank, and otherwise the deletion goes ahead with the id still set.
            If e.KeyCode = Keys.Back Then
                If Trim(txtBuyer.Text) = "" Then
                    txtBuyer.Tag = 0
                Else
                    Exit Sub
                End If
            Else
                txtseason.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' The user lookup opens on Enter or F2 only while no user id is set and the box is enabled.
    ''' </summary>
    Private Sub txtMerchand_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtMerchand.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            ' Tag is compared late-bound, and an unset Tag counts as 0 here, so the lookup still
            ' opens.
            If txtMerchand.Tag <> 0 Or txtMerchand.Enabled = False Then
                Exit Sub
            Else
                Call MerchandHelp()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 opens the season lookup only when no season id is set. Otherwise it just moves
    ''' focus to txtStyle.
    ''' </summary>
    Private Sub txtseason_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtseason.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            If txtseason.Tag = 0 And txtseason.Enabled = True Then
                Call SeasonHelp()
            Else
                txtStyle.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Enter or F2 picks one of four lookups. For example, sample mode with RadioButtonNew
    ''' unchecked calls SampleNoHelpExisting and relabels the field "Sample No".
    ''' </summary>
    Private Sub txtStyle_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            If RadioButtonNew.Checked = True Then
                If RadiobuttonBulk.Checked = True Then
                    Call IpoNoHelpNew()
                Else
                    lblStyle.Text = "Sample No"
                    Call SampleNoHelpNew()
                End If
            Else
                If RadiobuttonBulk.Checked = True Then
                    Call IpoNoHelpExisting()
                Else
                    lblStyle.Text = "Sample No"
                    Call SampleNoHelpExisting()
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Only column 1 reacts to keys. Enter or F2 opens the sample type lookup seeded with the cell
    ''' text, and Backspace clears both the text and its id tag.
    ''' </summary>
    Private Sub grdDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_KeyDownEvent) Handles grdDetails.KeyDownEvent
        If e.keyCode = Keys.Enter Or e.keyCode = Keys.F2 Then
            Select Case grdDetails.ActiveCol
                Case 1
                    grdDetails.Row = grdDetails.ActiveRow
                    grdDetails.Col = grdDetails.ActiveCol
                    ' Row and Col are set first so that grdDetails.Text reads the active cell.
                    Call GrdSampleTypeHelp(Trim(grdDetails.Text), grdDetails.ActiveRow, grdDetails.ActiveCol)
            End Select
        ElseIf e.keyCode = Keys.Back Then
            ' The id is cleared together with the text, so valid_ToSave then rejects the row until
            ' a type is picked again.
            Select Case grdDetails.ActiveCol
                Case 1
                    grdDetails.Row = grdDetails.ActiveRow
                    grdDetails.Col = grdDetails.ActiveCol
                    grdDetails.Text = ""
                    grdDetails.CellTag = CStr(0)
            End Select
        End If

    End Sub

    Private Sub btnShow_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs)

    End Sub

    ''' <summary>
    ''' Puts the default cursor back whenever the mouse moves over the grid.
    ''' </summary>
    Private Sub grdDetails_MouseMoveEvent(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_MouseMoveEvent) Handles grdDetails.MouseMoveEvent
        Me.Cursor = Windows.Forms.Cursors.Default
    End Sub

    ''' <summary>
    ''' Clicking the label sends a simulated F2 through the season KeyDown handler, so the same Tag
    ''' and enabled checks apply.
    ''' </summary>
    Private Sub lblSeason_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblSeason.Click
        Dim keydownEvent As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtseason_KeyDown(sender, keydownEvent)
    End Sub

    ''' <summary>
    ''' After the lookup runs, focus goes to the grid so the user can start on the detail rows.
    ''' </summary>
    Private Sub lblStyle_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        Dim keydownEvent As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtStyle_KeyDown(sender, keydownEvent)
        grdDetails.Focus()
    End Sub

    Private Sub lblMer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblMer.Click
        Dim keydownEvent As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtMerchand_KeyDown(sender, keydownEvent)
    End Sub

    ''' <summary>
    ''' PanelHeader must be re-enabled here because every successful lookup disables it.
    ''' </summary>
    Private Sub BtnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClear.Click
        Cleartext()
        PanelHeader.Enabled = True
    End Sub

    ''' <summary>
    ''' The Boolean from Save is discarded, because Save shows its own error messages.
    ''' </summary>
    Private Sub BtnUpdate_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Save()
    End Sub

    ''' <summary>
    ''' Reloads the grid for the current selection.
    ''' </summary>
    Private Sub Button1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Call Display()
    End Sub

    ''' <summary>
    ''' Closes the form without saving.
    ''' </summary>
    Private Sub lblExit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblExit.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Routes through txtBuyer_KeyDown, which opens the lookup only while no buyer id is set.
    ''' </summary>
    Private Sub lblBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblBuyer.Click
        Dim keydownEvent As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        txtBuyer_KeyDown(sender, keydownEvent)
    End Sub

    ''' <summary>
    ''' Passing 0 prints the history for the whole order or sample held in lblStyle.Tag rather than
    ''' for a single image.
    ''' </summary>
    Private Sub buttonViewHistory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles buttonViewHistory.Click
        ImageMarkerPrint(0)
    End Sub

    ''' <summary>
    ''' Adds one blank row at the bottom of the grid for a new picture entry.
    ''' </summary>
    Private Sub btnColorAdd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnColorAdd.Click
        grdDetails.MaxRows = grdDetails.MaxRows + 1
    End Sub

    ''' <summary>
    ''' Changes the caption only; any existing selection and grid rows stay as they are.
    ''' </summary>
    Private Sub RadiobuttonBulk_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadiobuttonBulk.CheckedChanged
        lblStyle.Text = "Ipo No/Style"
    End Sub

    ''' <summary>
    ''' Same caption switch for sample mode.
    ''' </summary>
    Private Sub RadioButtonSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RadioButtonSample.CheckedChanged
        lblStyle.Text = "Sample No"
    End Sub


    ''' <summary>
    ''' Opens the image-marking viewer for the active row's image cell. A row with no marking image
    ''' id is saved first so that the viewer gets a real id.
    ''' </summary>
    Private Sub LoadImage()
        Dim objTarget As New Target.WovenServ.WovenService
        If grdDetails.ActiveCol = ColImage Then

            With grdDetails
                .Row = .ActiveRow
                .Col = .ActiveCol
                Dim flgOk As Boolean = True
                ' On a positive reply, Save stores the new id in column 3 of the active row and
                ' leaves Col there, so .CellTag below reads the new id.
                If Val(.CellTag) = 0 Then
                    flgOk = Save()
                End If
                ' If the save fails, the viewer is not opened.
                If flgOk Then
                    Try
                        Dim picMarker As New Kokarako.ImageMarker.UIHost.ImageMarker()
                        Dim marker As New Kokarako.ImageMarker.Business.MarkingImageLookUp
                        marker.Id = Val(.CellTag)
                        ' The viewer gets the current user's id, the user code and the marking
                        ' image id.
                        picMarker.Show(gblUserId, gblUserDet.strUserCode, Val(.CellTag))

                    Catch ex As Exception
                        MsgBox(ex.Message)
                    End Try
                End If
            End With
        End If
    End Sub

    ''' <summary>
    ''' Prints the history of one marked image when the history button is pressed. Rows whose column
    ''' 3 id is 0 print nothing.
    ''' </summary>
    Private Sub ImageMarkerPrintIndividualHistoryPrint()
        Dim objTarget As New Target.WovenServ.WovenService
        If grdDetails.ActiveCol = ColHistory Then

            With grdDetails
                .Row = .ActiveRow
                ' The id is read from the image column (3), not from the history column that was
                ' clicked.
                .Col = ColImage
                Dim flgOk As Boolean = True

                If Val(.CellTag) <> 0 Then
                    ImageMarkerPrint(Val(.CellTag))
                End If

            End With
        End If
    End Sub

    ''' <summary>
    ''' Queries USP_IMAGEMARKER and shows the result in the SamplePictureViewer report. A nonzero
    ''' markingImageId selects that one image. With 0, lblStyle.Tag is sent as IPONO or SAMPLENO
    ''' according to the mode.
    ''' </summary>
    Private Sub ImageMarkerPrint(ByVal markingImageId As Integer)

        Dim dsrepo As New DataSet
        Dim retgrp As Integer
        Dim getgrp As String
        Dim params As List(Of ReportParameter)
        Dim idx As Long
        Dim Cnt As Long

        Dim xmlDoc As New XmlDataDocument()
        Dim objTarget As New Target.WovenServ.WovenService()
        Dim paramMarkingImageId As New Target.WovenServ.SqlParameter()
        Dim paramPictureId As New Target.WovenServ.SqlParameter()
        Dim paramSampleNo As New Target.WovenServ.SqlParameter()


        Dim rptname As String
        Dim spltGrpStr() As String
        Dim spltGrpStr1() As String
        Dim spltGrpStr2() As String
        Dim strname As New ReportParameter
        Dim seasonName As New ReportParameter
        Dim Ipono As New ReportParameter
        Dim ordtype As New ReportParameter
        Dim buyerName As New ReportParameter


        Dim params1() As Target.WovenServ.SqlParameter
        Dim xmlImageMarkerDoc As String
        ' An empty grid stops the report before any service call is made.
        If grdDetails.MaxRows = 0 Then
            System.Windows.Forms.MessageBox.Show("Records Not Found", Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If
        ' The parameter named paramPictureId carries @IPONO.
        paramPictureId.ParameterName = "@IPONO"
        paramPictureId.DbType = Target.WovenServ.DbType.Int32

        paramSampleNo.ParameterName = "@SAMPLENO"
        paramSampleNo.DbType = Target.WovenServ.DbType.Int32

        paramMarkingImageId.ParameterName = "@MARKING_IMAGE_ID"
        paramMarkingImageId.DbType = Target.WovenServ.DbType.Int64
        paramMarkingImageId.Value = markingImageId

        ' All three parameters start at 0, and the branch below sets at most one nonzero key.
        paramSampleNo.Value = 0
        paramPictureId.Value = 0

        ' For bulk with lblStyle.Tag 1502 and id 0, the values sent are (1502, 0, 0). For id 57
        ' they are (0, 0, 57).
        If paramMarkingImageId.Value = 0 Then
            If RadiobuttonBulk.Checked = True Then
                If Val(lblStyle.Tag) <> 0 Then
                    paramPictureId.Value = Val(lblStyle.Tag)
                    paramSampleNo.Value = 0
                    paramMarkingImageId.Value = 0
                End If
            ElseIf RadioButtonSample.Checked = True Then
                If Val(lblStyle.Tag) <> 0 Then
                    paramSampleNo.Value = Val(lblStyle.Tag)
                    paramPictureId.Value = 0
                    paramMarkingImageId.Value = 0
                End If
            End If
        End If

        ' The array has three elements, matching the three procedure parameters in this order.
        params1 = New Target.WovenServ.SqlParameter(2) {}
        params1(0) = paramPictureId
        params1(1) = paramSampleNo
        params1(2) = paramMarkingImageId
        ' Service exceptions here are not caught in this method.
        xmlImageMarkerDoc = objTarget.FillDatasetFromProcedure("USP_IMAGEMARKER", params1).OuterXml

        xmlDoc.LoadXml(xmlImageMarkerDoc)
        ' The XML is turned back into a DataSet with the same helper that Display uses.
        dsrepo = cnvtToDs(xmlDoc)
        ' Each empty outcome shows a message and stops before any report window is created.
        If dsrepo Is Nothing Then
            System.Windows.Forms.MessageBox.Show("Records Not Found", Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If

        If dsrepo.Tables.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("Chat history not found", Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If

        If dsrepo.Tables(0).Rows.Count = 0 Then
            System.Windows.Forms.MessageBox.Show("Records Not Found", Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If
        ' With no selection and no image id the query ran with all zeros, and its result is not
        ' shown.
        If Val(lblStyle.Tag) = 0 And markingImageId = 0 Then
            System.Windows.Forms.MessageBox.Show("Records Not Found", Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
            Exit Sub
        End If

        Dim frm As New frmRDLCReportViewer
        Dim loc As String
        ' The report definition is loaded from the RDLC folder beside the executable, so the file
        ' must be deployed there.
        loc = Application.StartupPath + "\RDLC\SamplePictureViewer.rdlc"
        frm.ReportViewer1.LocalReport.ReportPath = loc


        ' The parameter names Buyer, Season, IpoNoSample and OrderType must match those defined in
        ' the RDLC file, or SetParameters fails.
        strname.Name = "Buyer"
        strname.Values.Add(Trim(txtBuyer.Text))

        seasonName.Name = "Season"
        seasonName.Values.Add(Trim(txtseason.Text))
        ' IpoNoSample shows the txtStyle text when an id is selected and "ALL" otherwise, in both
        ' modes.
        If RadiobuttonBulk.Checked = True Then
            Ipono.Name = "IpoNoSample"
            If txtStyle.Tag <> 0 Then
                Ipono.Values.Add(Trim(txtStyle.Text))
            Else
                Ipono.Name = "IpoNoSample"
                Ipono.Values.Add("ALL")
            End If
        Else
            If txtStyle.Tag <> 0 Then
                Ipono.Name = "IpoNoSample"
                Ipono.Values.Add(Trim(txtStyle.Text))

            Else
                Ipono.Name = "IpoNoSample"
                Ipono.Values.Add("ALL")
            End If
        End If

        ' OrderType is the literal "Bulk" or "Sample", following the radio choice.
        If RadiobuttonBulk.Checked = True Then
            ordtype.Name = "OrderType"
            ordtype.Values.Add("Bulk")
        Else
            ordtype.Name = "OrderType"
            ordtype.Values.Add("Sample")
        End If

        ' Only four parameters are passed to the report.
        params = New List(Of ReportParameter)()
        params.Add(strname)
        params.Add(seasonName)
        params.Add(Ipono)
        params.Add(ordtype)

        ' The data source name must match the dataset name inside the report definition. Only the
        ' first result table is bound.
        frm.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("SampleImageViewer_DataSet_USP_IMAGEMARKER", dsrepo.Tables(0)))
        ' Parameters are set after the data source is added and before RefreshReport renders the
        ' report.
        frm.ReportViewer1.LocalReport.SetParameters(params)
        frm.ShowInTaskbar = True
        frm.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        frm.ReportViewer1.ZoomPercent = 100
        frm.ReportViewer1.ZoomMode = Microsoft.Reporting.WinForms.ZoomMode.Percent
        frm.ReportViewer1.RefreshReport()
        ' The report window is kept on top and shown modeless, so this form stays usable.
        frm.TopMost = True
        frm.Show()

    End Sub

    ''' <summary>
    ''' Grid buttons dispatch by column: the image column opens the marker viewer, and the history
    ''' column prints that image's history.
    ''' </summary>
    Private Sub grdDetails_ButtonClicked(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_ButtonClickedEvent) Handles grdDetails.ButtonClicked
        If grdDetails.ActiveCol = ColImage Then
            LoadImage()
        ElseIf grdDetails.ActiveCol = ColHistory Then
            ImageMarkerPrintIndividualHistoryPrint()
        End If
    End Sub
End Class
