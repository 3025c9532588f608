' Handles master-data lookups for the detail grid, whose rows hold buyer, style, order, fabric
' quality, composition, GSM, width, colour, rolls, quantity, UOM and rate. Pressing F2 or Enter in
' a cell calls GridHelp, which opens the search for that column through BuyerHelp, StyleHelp or
' Retrieve, all backed by clsGblSearch. The chosen value is written into the cell's Text and its
' id into CellTag. The key handler then moves the active cell to the next column to fill. Later
' steps read those tags, such as the buyer id on column 2, the sample type id on column 5 and the
' IPO number on column 6, so the lookups depend on the order in which columns are filled.
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Windows.Forms
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing
Imports ADODB
Imports System.Web.Mail
Imports System.Math
Imports Microsoft.Office.Interop
Imports BOSImage

Imports BOSAttachViewer

Partial Public Class SamFabricReceipt
    Inherits System.Windows.Forms.Form

#Region "Variables"

#End Region

#Region " Private Sub GridDetails_KeyDown"
    ''' <summary>
    ''' Runs the lookup for the active cell, then advances the cursor using one of two
    ''' column-to-column maps. For example, when the lookup leaves rows in HelpDT, the chain is 3 →
    ''' 2 → 4 → 5 → 6, then from 6 either to ColFabQuality or to 8. Escape hides the image panel
    ''' instead.
    ''' </summary>
    Private Sub GridDetails_KeyDownEvent(ByVal sender As Object, ByVal e As AxFPSpreadADO._DSpreadEvents_KeyDownEvent) Handles GridDetails.KeyDownEvent
        With GridDetails
            ' HelpDT is replaced with an empty table before each key, so the row count tested
            ' below reflects only what the lookup for this key put there.
            HelpDT = New DataTable
            If e.keyCode = Keys.F2 Or e.keyCode = Keys.Enter Then
                .Row = .ActiveRow
                .Col = .ActiveCol
                ' GridHelp reads .Text from the current cell, so Row and Col must point at the
                ' active cell before the call.
                GridHelp(.Row, .Col)
                ' With rows in HelpDT the first map is used; otherwise the second map is used, and
                ' any column missing from the chosen map keeps the focus where it is.
                If HelpDT.Rows.Count <> 0 Then
                    ' Select Case runs only the first matching Case. If a named column constant
                    ' equals a literal listed earlier, the earlier branch decides the move.
                    Select Case .ActiveCol
                        Case 3
                            ' Column 3 moves back to column 2, so the buyer is filled after the
                            ' buyer group.
                            GridDetails.SetActiveCell(2, .ActiveRow)
                            GridDetails.Focus()
                        Case 2
                            GridDetails.SetActiveCell(4, .ActiveRow)
                            GridDetails.Focus()

                        Case ColHOD
                            GridDetails.SetActiveCell(ColFabQuality, .ActiveRow)
                            GridDetails.Focus()

                        Case 5
                            GridDetails.SetActiveCell(6, .ActiveRow)
                            GridDetails.Focus()

                        Case 13
                            GridDetails.SetActiveCell(ColFabComposition, .ActiveRow)
                            GridDetails.Focus()
                        Case ColFabComposition
                            GridDetails.SetActiveCell(ColGSM, .ActiveRow)
                            GridDetails.Focus()
                        Case ColGSM
                            GridDetails.SetActiveCell(16, .ActiveRow)
                            GridDetails.Focus()

                        Case 16
                            GridDetails.SetActiveCell(Colcolor, .ActiveRow)
                            GridDetails.Focus()

                        Case Colcolor
                            GridDetails.SetActiveCell(ColNoRoll, .ActiveRow)
                            GridDetails.Focus()

                        Case ColNoRoll
                            GridDetails.SetActiveCell(ColRecQty, .ActiveRow)
                            GridDetails.Focus()

                        Case ColRecQty
                            GridDetails.SetActiveCell(ColRate, .ActiveRow)
                            GridDetails.Focus()
                        Case 4
                            GridDetails.SetActiveCell(5, .ActiveRow)
                            GridDetails.Focus()
                        Case ColSeason
                            GridDetails.SetActiveCell(ColHOD, .ActiveRow)
                            GridDetails.Focus()
                        Case ColUOM
                            GridDetails.SetActiveCell(ColRate, .ActiveRow)
                            GridDetails.Focus()
                        Case ColRackNo
                            GridDetails.SetActiveCell(ColRemarks, .ActiveRow)
                            GridDetails.Focus()
                        Case 8
                            GridDetails.SetActiveCell(9, .ActiveRow)
                            GridDetails.Focus()
                        Case 9
                            GridDetails.SetActiveCell(ColHOD, .ActiveRow)
                            GridDetails.Focus()
                        Case 6
                            ' GridHelp may have moved .Row, so it is reset before the tag is read.
                            ' Col is still 6 because GridHelp restores it after reading column 5.
                            .Row = .ActiveRow
                            ' Column 6's tag holds the IPO number written by StyleHelp. When a
                            ' style was picked, the order columns 8 and 9 are already filled and
                            ' the cursor jumps to ColFabQuality; otherwise it goes to column 8.
                            If Val(.CellTag) Then
                                GridDetails.SetActiveCell(ColFabQuality, .ActiveRow)
                                GridDetails.Focus()
                            Else
                                GridDetails.SetActiveCell(8, .ActiveRow)
                                GridDetails.Focus()
                            End If
                    End Select

                Else

                    ' This map differs from the first. Column 2 skips to 6, column 9 goes to
                    ' ColSeason, ColRecQty goes to ColUOM, and ColRate goes on to ColRackNo.
                    Select Case .ActiveCol
                        Case 8
                            GridDetails.SetActiveCell(9, .ActiveRow)
                            GridDetails.Focus()
                        Case 9
                            GridDetails.SetActiveCell(ColSeason, .ActiveRow)
                            GridDetails.Focus()
                        Case ColSeason
                            GridDetails.SetActiveCell(ColHOD, .ActiveRow)
                            GridDetails.Focus()
                        Case 2
                            GridDetails.SetActiveCell(6, .ActiveRow)
                            GridDetails.Focus()

                        Case ColHOD
                            GridDetails.SetActiveCell(ColFabQuality, .ActiveRow)
                            GridDetails.Focus()

                        Case ColRate
                            GridDetails.SetActiveCell(ColRackNo, .ActiveRow)
                            GridDetails.Focus()
                        Case 13
                            GridDetails.SetActiveCell(ColFabComposition, .ActiveRow)
                            GridDetails.Focus()
                        Case ColNoRoll
                            GridDetails.SetActiveCell(ColRecQty, .ActiveRow)
                            GridDetails.Focus()
                        Case ColRecQty
                            GridDetails.SetActiveCell(ColUOM, .ActiveRow)
                            GridDetails.Focus()

                        Case ColUOM
                            GridDetails.SetActiveCell(ColRate, .ActiveRow)
                            GridDetails.Focus()

                        Case ColFabComposition
                            GridDetails.SetActiveCell(ColGSM, .ActiveRow)
                            GridDetails.Focus()

                        Case ColGSM
                            GridDetails.SetActiveCell(16, .ActiveRow)
                            GridDetails.Focus()

                        Case 16
                            GridDetails.SetActiveCell(Colcolor, .ActiveRow)
                            GridDetails.Focus()

                        Case Colcolor
                            GridDetails.SetActiveCell(ColNoRoll, .ActiveRow)
                            GridDetails.Focus()

                    End Select
                End If
            End If
            ' Escape is checked separately from F2 and Enter, so it never starts a lookup.
            If e.keyCode = Keys.Escape Then
                pnlImage.Visible = False
            End If
        End With

    End Sub

#End Region

#Region "GridHelp"



    ''' <summary>
    ''' Picks the search for a column. The caller must already have set .Row and .Col to the cell,
    ''' because the first read of .Text uses them. lngActRow is used only to move back to the row
    ''' when checking the sample type.
    ''' </summary>
    Private Sub GridHelp(ByVal lngActRow As Long, ByVal lngActCol As Long)

        With GridDetails
            Select Case lngActCol
                Case 3
                    ' Columns 3 and 2 share BuyerHelp and differ only by the second argument,
                    ' which is empty for column 3 and "Buyer" for column 2.
                    BuyerHelp(Trim(.Text), "")

                Case 2

                    BuyerHelp(Trim(.Text), "Buyer")


                Case 6
                    ' The style text is taken from column 6 before the column is changed to 5 on
                    ' the next lines.
                    Dim strStyle As Object = Trim(.Text)
                    Dim rapd As Object
                    Dim ApprovedType As String
                    Dim splts() As String
                    .Row = lngActRow : .Col = 5
                    rapd = Trim(.Text)
                    ' A style search needs a sample type chosen through the lookup. Only a nonzero
                    ' tag counts, so text typed into column 5 without a lookup is rejected.
                    If Val(.CellTag) = 0 Then

                        MsgBox("Please Select the Sample Type", MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
                        GridDetails.SetActiveCell(5, .ActiveRow)
                        GridDetails.Focus()
                        Exit Sub
                    End If

                    Dim txtI As Boolean = True
                    ' Only the first space-separated word of the sample type is compared. For
                    ' example, "SMS Sample" gives "SMS", which matches the list, so no style
                    ' search is opened.
                    splts = rapd.Split(New Char() {" "c})
                    ApprovedType = splts(0)
                    Dim sampleTypes() As String = {"Development", "Torsatra", "SMS"}
                    For Each strType As String In sampleTypes
                        ' The comparison is case-sensitive because ignoreCase is False, so "sms"
                        ' does not match and the style search still runs.
                        If String.Compare(ApprovedType, strType, False) = 0 Then
                            txtI = False
                        End If
                    Next
                    If txtI Then
                        StyleHelp(Trim(strStyle))
                    End If

                    ' Puts the grid back on column 6 so the key handler reads column 6's tag, not
                    ' column 5's.
                    .Col = 6

                Case 4
                    ' The remaining columns go through Retrieve. It relocates the cell itself from
                    ' ActiveRow and its own column choice, so it does not use the row and column
                    ' passed here.
                    Retrieve("Division")

                Case ColSeason
                    Retrieve("Season")

                Case 5
                    Retrieve("Sample")


                Case 13
                    Retrieve("Fabric Type")

                Case 14
                    Retrieve("Content")

                Case 15
                    Retrieve("GSM")

                ' Column 20 is tested as a literal here, while the UOM branch of Retrieve reads
                ' and writes ColUOM.
                Case 20
                    Retrieve("UOM")

                Case 16
                    Retrieve("Width")

                Case 17
                    Retrieve("Color")

                Case ColHOD
                    Retrieve("HOD")

            End Select
        End With

    End Sub

#End Region
#Region "Retrive"
    ''' <summary>
    ''' Runs one clsGblSearch dialog by name and writes the result into the active row. Division,
    ''' Season, Sample, Fabric Type and Content write back without checking a Ret flag. GSM, UOM,
    ''' Width, Color and HOD change the cell only when Ret is True.
    ''' </summary>
    Private Sub Retrieve(ByVal type As String)

        Dim myGBlsearch As New clsGblSearch
        ' The busy cursor is reset both at the end and in the error path, because Exit Sub in the
        ' Catch skips the final reset.
        Cursor = Cursors.AppStarting
        Try
            Select Case type
                Case "Division"
                    Dim DivType As New clsGblSearch.DivisionType
                    With GridDetails
                        .Row = GridDetails.ActiveRow
                        ' Column 1 is set to 1 on the row before the lookup. Sample, Fabric Type
                        ' and StyleHelp set the same marker.
                        .Row = GridDetails.ActiveRow : .Col = 1 : .Text = 1
                        .Col = 4
                        ' The current cell text is passed as the starting search value, and the
                        ' returned name replaces it.
                        DivType = myGBlsearch.DivisionMaster(Trim(.Text))
                        .Text = Trim(DivType.Division)
                        ' The cell keeps the name as text and the numeric id in CellTag. Val turns
                        ' a missing id into 0, which the column-5 check in GridHelp treats as "not
                        ' chosen".
                        .CellTag = Val(DivType.DivId)

                    End With

                Case "Season"
                    Dim SeasonType As New clsGblSearch.SeasonType
                    With GridDetails
                        .Row = GridDetails.ActiveRow
                        .Row = GridDetails.ActiveRow : .Col = 1 : .Text = 1
                        .Col = ColSeason
                        SeasonType = myGBlsearch.SeasonMaster(Trim(.Text))
                        .Text = Trim(SeasonType.Season)
                        .CellTag = Val(SeasonType.SeasonId)
                        SeasonType = New clsGblSearch.SeasonType
                    End With
                Case "Sample"
                    Dim STypeHelp As New clsGblSearch.SType
                    With GridDetails
                        .Row = GridDetails.ActiveRow
                        .Col = 5
                        STypeHelp = myGBlsearch.SampleTypeMaster(Trim(.Text))
                        ' The write-back for Sample has its own Try. An exception here is caught
                        ' locally and does not reach the message box in the outer handler.
                        Try
                            .Row = GridDetails.ActiveRow
                            .Col = 1
                            .Text = 1
                            .Col = 5
                            .Text = STypeHelp.SampleType.Trim()
                            .CellTag = Val(STypeHelp.STypeId)
                            STypeHelp = New clsGblSearch.SType
                        Catch ex As Exception

                        End Try
                    End With

                Case "Fabric Type"
                    Dim ItemtypeHelp As New clsGblSearch.ItemType
                    With GridDetails
                        .Row = GridDetails.ActiveRow
                        .Row = GridDetails.ActiveRow : .Col = 1 : .Text = 1
                        .Col = ColFabQuality
                        ' The fabric type is read from and written to ColFabQuality, whatever
                        ' column triggered the lookup. The extra arguments pass True, "F" and True
                        ' to the search.
                        ItemtypeHelp = myGBlsearch.ItemTypeMaster(Trim(.Text), True, "F", True)
                        .Col = ColFabQuality
                        .Text = Trim(ItemtypeHelp.ItemType)
                        .CellTag = Val(ItemtypeHelp.TypeId)
                    End With

                Case "Content"
                    Dim Contenthelp As New clsGblSearch.ContentType
                    With GridDetails
                        .Row = GridDetails.ActiveRow
                        .Col = ColFabComposition
                        Dim STRVal As Char = "F"c
                        Contenthelp = myGBlsearch.ContentMaster(Trim(.Text), True, STRVal, True)
                        .Col = ColFabComposition
                        .Text = Trim(Contenthelp.Content)
                        ' Unlike the other lookups, the content id is stored as trimmed text, not
                        ' passed through Val.
                        .CellTag = Trim(Contenthelp.ContentId)
                    End With
                Case "GSM"
                    Dim GSMHelp As New clsGblSearch
                    Dim gsmhelp2 As New clsGblSearch.ItemCodeType


                    Dim strorder As String
                    With GridDetails
                        .Row = GridDetails.ActiveRow

                        .Col = ColGSM

                        ' The search text is always empty, so the GSM list opens unfiltered
                        ' whatever the cell holds. Only the text is written; the tag is left as it
                        ' was.
                        gsmhelp2 = GSMHelp.GSMFabMasterHelp(Trim(""), strorder, True, 5, "O")
                        If gsmhelp2.Ret = True Then
                            .Col = ColGSM

                            .Text = Trim(gsmhelp2.GSM)
                        End If
                    End With
                Case "UOM"
                    Dim uomhelp As New clsGblSearch
                    Dim uom As New clsGblSearch.UOMCode
                    With GridDetails
                        .Row = GridDetails.ActiveRow
                        .Col = ColUOM
                        ' On success, both the UOM code and its numeric id are stored. When Ret is
                        ' False, the cell keeps its previous value.
                        uom = uomhelp.UOMMaster(Trim(.Text), True, "F", True)
                        If uom.Ret = True Then
                            .Row = GridDetails.ActiveRow
                            .Col = ColUOM
                            .Text = Trim(uom.UOMCode)
                            .CellTag = Val(uom.UOMId)
                        End If
                    End With
                Case "Width"
                    Dim ddWidth As New clsGblSearch
                    Dim width As New clsGblSearch.FabricReceiptType
                    With GridDetails
                        .Row = GridDetails.ActiveRow
                        .Col = 16
                        ' Width and Color call the same search. The third argument is True for
                        ' width and False for colour, and each branch copies only its own field.
                        width = ddWidth.FabRecWidthcolorHelp(Trim(.Text), True, True, 0)
                        If width.Ret = True Then
                            .Col = 16
                            .Text = Trim(width.Width)
                        End If
                    End With
                Case "Color"
                    Dim ddcolor As New clsGblSearch
                    Dim color As New clsGblSearch.FabricReceiptType
                    With GridDetails
                        .Row = GridDetails.ActiveRow
                        .Col = Colcolor
                        color = ddcolor.FabRecWidthcolorHelp(Trim(.Text), True, False, 0)
                        If color.Ret = True Then
                            .Col = Colcolor
                            .Text = Trim(color.Color)
                        End If
                    End With
                Case "HOD"
                    Dim ddUser As New clsGblSearch
                    Dim userHelp As New clsGblSearch.UsersType
                    With GridDetails
                        .Row = GridDetails.ActiveRow
                        .Col = ColHOD
                        ' The user search is given the cell text, 2, "Y" and the dialog caption.
                        ' Only the returned user name is written, with no tag.
                        userHelp = ddUser.UsersHelp(Trim(.Text), 2, "Y", "Users Help")
                        If userHelp.Ret = True Then
                            .Col = ColHOD
                            .Text = Trim(userHelp.UserName)
                        End If
                    End With
            End Select
        Catch ex As Exception
            ' Any exception from a search or a cell write ends the lookup with a message. Cells
            ' already written before the failure stay changed.
            MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OKOnly, Me.Text)
            Cursor = Cursors.Default
            Exit Sub
        End Try
        myGBlsearch = Nothing
        Cursor = Cursors.Default
    End Sub
#End Region
    ''' <summary>
    ''' Searches orders that match the row's company, buyer and IPO, then fills division, season,
    ''' order and model in one step. The search text comes from column 4 or ColSeason, whichever is
    ''' active.
    ''' </summary>
    Private Sub DivisionSeasonHelp()
        Dim strDivision As String
        Dim myGBlsearch As New clsGblSearch
        Dim ddOrder As New clsGblSearch.OrderType
        Dim varP As String
        ' The filter starts as "1=1" so each optional clause can be appended with " and". For
        ' example, company 3, buyer tag 12 and IPO 450 give "1=1 and C.CompanyId=3 and
        ' oh.BuyerId=12 and oh.IpoNo =450".
        Dim strPasval As String = "1=1"
        strDivision = ""
        With GridDetails
            ' A company id of 0 or less adds no company clause.
            If Val(gblCompDet.CompanyId) > 0 Then
                strPasval += " and C.CompanyId=" & Val(gblCompDet.CompanyId)
            End If
            .Row = .ActiveRow
            .Col = 2
            ' The buyer filter takes the number from the tag of column 2, not from its cell text.
            If Val(.CellTag) <> 0 Then
                strPasval += " and oh.BuyerId=" & Val(.CellTag)
            End If
            .Row = .ActiveRow
            .Col = 7
            ' The IPO number comes from column 7's text; an empty or zero value adds no clause.
            If Val(.Text) <> 0 Then
                strPasval += " and oh.IpoNo =" & Val(Trim(.Text))
            End If
            ' From column 4, the search receives "div" as its third argument. From ColSeason it
            ' receives an empty string, which lets the search tell the two callers apart.
            If .ActiveCol = 4 Then
                .Col = 4
                varP = Trim(.Text)
                strDivision = "div"
            End If
            If .ActiveCol = ColSeason Then
                .Col = ColSeason
                varP = Trim(.Text)
            End If
        End With

        ddOrder = myGBlsearch.orderRefForReceipthelp(Trim(varP), strPasval, strDivision)
        With GridDetails
            ' All four columns are overwritten from the same order record, so picking a division
            ' also replaces the season, order and model on the row.
            .Row = .ActiveRow
            .Col = 4
            .Text = Trim(ddOrder.Division)
            .CellTag = Val(ddOrder.Division_Id)
            .Col = ColSeason
            .Text = Trim(ddOrder.Season)
            .CellTag = Val(ddOrder.F_SeasonId)
            .Col = 8
            .Text = Trim(ddOrder.OrderNo)
            .CellTag = Val(ddOrder.OrderId)
            .Col = 9
            .Text = Trim(ddOrder.ModelNo)
        End With
    End Sub


    ''' <summary>
    ''' Opens an IPO or style search filtered by company and the row's buyer, then fills the whole
    ''' row header from the chosen record. The filled columns are IPO, style, order, model,
    ''' division, season, user name, buyer and buyer group.
    ''' </summary>
    Private Sub StyleHelp(ByVal style As String)
        Dim DD1 As New clsGblSearch
        Dim strpas As String = ""
        Dim rapd As clsGblSearch.IPOsOnly
        Dim ddIpo As New clsGblSearch.IPONO
        With GridDetails
            .Row = .ActiveRow
            ' The buyer filter reads column 2's tag, which a buyer lookup or an earlier style pick
            ' has set.
            .Col = 2

            ' The cborderWise check box selects between two searches. They use different column
            ' prefixes in the filter, and only the order-wise search excludes closed entries.
            If cborderWise.Checked Then
                If Val(gblCompDet.CompanyId) > 0 Then
                    strpas += " and CompanyId=" & Val(gblCompDet.CompanyId)
                End If

                If Val(GridDetails.CellTag) > 0 Then
                    strpas += " and BuyerID=" & Val(GridDetails.CellTag)
                End If
                ' For example, company 3 and buyer 12 give " and CompanyId=3 and BuyerID=12 and
                ' Closed='N'".
                strpas += " and Closed='N'"
                ddIpo = DD1.IPOHelpForFabReceipt(Trim(style), strpas, False, True, True, 3)
                ' Pending window messages are processed after the dialog closes and before the
                ' grid is written.
                Application.DoEvents()
                If ddIpo.Ret = True Then
                    GridDetails.Row = GridDetails.ActiveRow
                    ' Row is reset to the active row before writing, and column 1 gets the same
                    ' marker that Retrieve sets.
                    GridDetails.Col = 1 : GridDetails.Text = 1 : GridDetails.Row = GridDetails.ActiveRow : GridDetails.Col = 7 : GridDetails.Text = Trim(ddIpo.Ipono) : GridDetails.CellType = 5
                    ' Column 6's tag receives the IPO number, which the key handler tests to jump
                    ' straight to the fabric columns.
                    GridDetails.Col = 6 : GridDetails.Text = Trim(ddIpo.Style) : GridDetails.CellTag = Trim(ddIpo.Ipono)
                    GridDetails.Col = 8 : GridDetails.Text = ddIpo.Orderno : GridDetails.CellTag = ddIpo.OrderId : GridDetails.CellType = 5
                    GridDetails.Col = 9 : GridDetails.Text = ddIpo.ModelNo : GridDetails.CellType = 5
                    ' Division and season get both names and ids, so the later lookups on those
                    ' columns start from values already chosen.
                    GridDetails.Col = 4 : GridDetails.Text = ddIpo.Division : GridDetails.CellTag = ddIpo.DivisionId : GridDetails.CellType = 5
                    GridDetails.Col = ColSeason : GridDetails.Text = ddIpo.Season : GridDetails.CellTag = ddIpo.SeasonID : GridDetails.CellType = 5
                    GridDetails.Col = 11 : GridDetails.Text = ddIpo.UserName
                    GridDetails.Col = 2 : GridDetails.Text = ddIpo.Buyer : GridDetails.CellTag = ddIpo.BuyerID : GridDetails.CellType = 5
                    GridDetails.Col = 3 : GridDetails.Text = ddIpo.BuyerGrp : GridDetails.CellTag = ddIpo.BuyerGrpId : GridDetails.CellType = 5
                End If
            Else
                ' This filter uses the c. and b. prefixes and adds no Closed clause. For example,
                ' company 3 and buyer 12 give " and c.CompanyId=3 and b.BuyerID=12".
                If Val(gblCompDet.CompanyId) > 0 Then
                    strpas += " and c.CompanyId=" & Val(gblCompDet.CompanyId)
                End If
                If Val(GridDetails.CellTag) > 0 Then
                    strpas += " and b.BuyerID=" & Val(GridDetails.CellTag)
                End If

                ' The second search receives True, False, False where the order-wise search
                ' receives False, True, True. Both receive 3 as the last argument.
                rapd = DD1.IPONOHelpOnlyForFabReceipt(Trim(style), strpas, True, False, False, 3)
                Application.DoEvents()
                If rapd.Ret = True Then
                    GridDetails.Row = GridDetails.ActiveRow
                    ' The fields are the same as in the order-wise branch but come from the
                    ' IPOsOnly result.
                    GridDetails.Col = 1
                    GridDetails.Text = 1
                    GridDetails.Row = GridDetails.ActiveRow
                    GridDetails.Col = 7
                    GridDetails.Text = Trim(rapd.IPONO)
                    GridDetails.CellType = 5
                    GridDetails.Col = 6
                    GridDetails.Text = Trim(rapd.StyleNo)
                    GridDetails.CellTag = Trim(rapd.IPONO)
                    GridDetails.Col = 8
                    GridDetails.Text = rapd.orderno
                    GridDetails.CellTag = rapd.OrderId
                    GridDetails.CellType = 5
                    GridDetails.Col = 9
                    GridDetails.Text = rapd.modelNo
                    GridDetails.CellType = 5
                    GridDetails.Col = 4
                    GridDetails.Text = rapd.Division
                    GridDetails.CellTag = rapd.DivisionId
                    GridDetails.CellType = 5
                    GridDetails.Col = ColSeason
                    GridDetails.Text = rapd.Season
                    GridDetails.CellTag = rapd.SeasonID
                    GridDetails.CellType = 5
                    GridDetails.Col = 11
                    GridDetails.Text = rapd.userName
                    GridDetails.Col = 2
                    GridDetails.Text = rapd.Buyer
                    GridDetails.CellTag = rapd.BuyerId
                    GridDetails.CellType = 5
                    GridDetails.Col = 3
                    GridDetails.Text = rapd.BuyerGrp
                    GridDetails.CellTag = rapd.buyerGrpId
                    GridDetails.CellType = 5

                End If


            End If

        End With
    End Sub

End Class
