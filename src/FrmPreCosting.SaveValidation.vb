' Validates the pre-costing form before a save and pushes the final factory price into linked
' work-order and LC-request rows. HeaderValidate_ToSave checks the header lookups and text boxes.
' DetailValidate_ToSave then walks the fabric, trims, process and misc grids, calling
' validate_Group for the fabric group flags. Each check stops at the first problem, shows a
' message, focuses the offending control and returns False. The two Update functions share the
' cost number in txtCostNo.Tag: each first reads a linked id through a chain of joins, and only
' when that id is above zero runs the matching update through the WovenService call.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Imports System.Data
Imports System.Data.SqlClient
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Reads the work order's SuppCostNo that links back to this factory costing, and when one
    ''' exists writes the final factory price into the work order detail rates.
    ''' </summary>
    Private Function UpdateWorkOrderSheetFactoryPrice() As Boolean
        Dim Str As String
        Dim s1 As String
        Dim s2 As String
        Dim WowCls As New WovenServ.WovenService
        Dim DS As DataSet
        Try
            ' The cost number is spliced in as a number, so a Tag of "125" gives "where FH.CostNo=
            ' 125". A blank or non-numeric Tag gives Val 0 and filters on CostNo 0.
            Str = " select isnull(Wh.SuppCostNo,'') SuppCostNo" & _
                  " from  tblPreCostHdr as PH" & _
                  " Left Outer Join  tblfactoryCostHdr as FH on FH.Ref_CostNo=PH.CostsNo" & _
                  " Left Outer Join tblWoHdr as WH on Wh.SuppCostNo=Ph.CostNo  " & _
                  " Left Outer Join tblWoDtl as WD on WD.WoNo=WH.WoNo" & _
                  " where FH.CostNo= " & Val(txtCostNo.Tag) & ""
            ' No rows means no work order to update. Any failure ends the call in the Catch, which
            ' shows the error message.
            DS = modCommon.ExecuateQuery(Str)
            ' Only the first returned row is inspected. The isnull turns a missing SuppCostNo into
            ' '', which Val reads as 0, so an unlinked costing skips the update.
            If DS.Tables.Count > 0 AndAlso Val(DS.Tables(0).Rows(0).Item("SuppCostNo")) > 0 Then
                ' Uses the same join chain as the select, so every tblWoDtl row of work orders
                ' tied to this pre-cost gets Rate set to FinFactoryPrice rounded to 2 decimals,
                ' e.g. 4.567 becomes 4.57.
                s1 = " update tblWoDtl set Rate=ROUND(" & _
                " FH.FinFactoryPrice, 2)  from  tblPreCostHdr as PH" & _
                      " Left Outer Join  tblfactoryCostHdr as FH on FH.Ref_CostNo=PH.CostsNo" & _
                      " Left Outer Join tblWoHdr as WH on Wh.SuppCostNo=Ph.CostNo  " & _
                      " Left Outer Join tblWoDtl as WD on WD.WoNo=WH.WoNo" & _
                      " where FH.CostNo= " & Val(txtCostNo.Tag) & ""
                ' The read above goes through modCommon.ExecuateQuery, while the write goes
                ' through the WovenService call.
                s2 = WowCls.ExecuteQuery(s1).OuterXml
                ' Shown only when ExecuteQuery returns without throwing; an exception skips it and
                ' reaches the Catch.
                MsgBox("Final Factory Price will be Updated in Factory order sheet", MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Counterpart for LC requests: the join chain runs from the LC request detail through order
    ''' detail and order header to the pre-cost header, and on to the factory cost header for this
    ''' cost number.
    ''' </summary>
    Private Function UpdateLCRequestFactoryPrice() As Boolean
        Dim Str As String
        Dim s1 As String
        Dim s2 As String
        Dim WowCls As New WovenServ.WovenService
        Dim DS As DataSet
        Try
            ' The select uses the same where clause as the update, so the check and the write
            ' cover the same set of LC request rows.
            Str = "   select isnull(LD.LCRequestID,'') as LCRequestID " & _
                  " from tblLCRequestDtl as Ld" & _
                  " left outer join tblorderdtl as od on  od.OrderId=Ld.OrderId" & _
                  " left outer join tblorderhdr as oh on od.IpoNo=oh.IpoNo" & _
                  " left outer join tblPreCostHdr as ph on oh.F_CostNO=ph.CostNo  " & _
                  "  left outer join tblfactoryCostHdr as fh on ph.CostsNo= fh.Ref_CostNo " & _
                  " where  fh.CostNo= " & Val(txtCostNo.Tag) & ""
            DS = modCommon.ExecuateQuery(Str)
            ' No rows, or an empty LCRequestID (Val 0), means no LC request, so nothing is updated.
            ' Any failure ends the call in the Catch, which shows the error message.
            If DS.Tables.Count > 0 AndAlso Val(DS.Tables(0).Rows(0).Item("LCRequestID")) > 0 Then
                ' Both prices are set in one statement. FactoryFOB takes the factory cost's
                ' FinFactoryPrice unrounded, unlike the work order Rate, and FOB takes the
                ' pre-cost header's ArrivedPrice_Buyer.
                s1 = " update tblLCRequestDtl set FactoryFOB = fh.FinFactoryPrice," & _
                     "FOB=Ph.ArrivedPrice_Buyer" & _
                     " from tblLCRequestDtl as Ld" & _
                     " left outer join tblorderdtl as od on  od.OrderId=Ld.OrderId" & _
                     " left outer join tblorderhdr as oh on od.IpoNo=oh.IpoNo" & _
                     " left outer join tblPreCostHdr as ph on oh.F_CostNO=ph.CostNo  " & _
                     "  left outer join tblfactoryCostHdr as fh on ph.CostsNo= fh.Ref_CostNo " & _
                    " where  fh.CostNo= " & Val(txtCostNo.Tag) & ""
                s2 = WowCls.ExecuteQuery(s1).OuterXml
                MsgBox("Factory FOB will be Updated in LC Request", MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Function
    ''' <summary>
    ''' Checks header fields in a fixed order. The first empty one gets a message and focus, and the
    ''' function returns False, so the user fixes one field per save attempt.
    ''' </summary>
    Private Function HeaderValidate_ToSave() As Boolean
        Try
            HeaderValidate_ToSave = False

            ' Lookup boxes keep the chosen id in Tag, so a typed but unselected value still fails:
            ' a Tag of Nothing or "" gives Val 0.
            If Val(txtBuyer.Tag) = 0 Then
                MsgBox("Select the Buyer", MsgBoxStyle.Information, Me.Text)
                txtBuyer.Focus()
                Exit Function
            End If
            ' An existing cost number is required for any operation other than "New"; a new
            ' costing has none yet.
            If OpType <> "New" Then
                If Val(txtCostNo.Tag) = 0 Then
                    MsgBox("Select the CostNo", MsgBoxStyle.Information, Me.Text)
                    txtCostNo.Focus()
                    Exit Function
                End If
            End If
            If Val(txtUOM.Tag) = 0 Then
                MsgBox("Select the UOM", MsgBoxStyle.Information, Me.Text)
                txtUOM.Focus()
                Exit Function
            End If
            If Val(txtMerch.Tag) = 0 Then
                MsgBox("Select the Merchandiser", MsgBoxStyle.Information, Me.Text)
                txtMerch.Focus()
                Exit Function
            End If
            If Val(txtCompany.Tag) = 0 Then
                MsgBox("Select the Company", MsgBoxStyle.Information, Me.Text)
                txtCompany.Focus()
                Exit Function
            End If
            If Val(txtSeason.Tag) = 0 Then
                MsgBox("Select the Season", MsgBoxStyle.Information, Me.Text)
                txtSeason.Focus()
                Exit Function
            End If
            If Val(txtDivision.Tag) = 0 Then
                MsgBox("Select the Division", MsgBoxStyle.Information, Me.Text)
                txtDivision.Focus()
                Exit Function
            End If
            If Val(txtGarment.Tag) = 0 Then
                MsgBox("Select the Garment", MsgBoxStyle.Information, Me.Text)
                txtGarment.Focus()
                Exit Function
            End If
            ' Free-text fields are checked on their trimmed Text, so a value of only spaces counts
            ' as empty.
            If Trim(txtStyle.Text) = "" Then
                MsgBox("Enter the Style", MsgBoxStyle.Information, Me.Text)
                txtStyle.Focus()
                Exit Function
            End If
            If Trim(txtCostSize.Text) = "" Then
                MsgBox("Enter the CostSize", MsgBoxStyle.Information, Me.Text)
                txtCostSize.Focus()
                Exit Function
            End If
            If Trim(txtCurrency.Text) = "" Then
                MsgBox("Enter the Currency", MsgBoxStyle.Information, Me.Text)
                txtCurrency.Focus()
                Exit Function
            End If
            If Trim(txtFabric.Text) = "" Then
                MsgBox("Enter the Fabric", MsgBoxStyle.Information, Me.Text)
                txtFabric.Focus()
                Exit Function
            End If


            ' Reached only after every check above has passed.
            HeaderValidate_ToSave = True
        Catch ex As Exception
            ' An exception also leaves the result at the False set on entry, so a failed
            ' validation never lets a save proceed.
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Validates the detail grids in tab order: fabric, trims, process, then misc. Within a grid it
    ''' goes row by row and left to right, so the message and focused cell point at the first
    ''' missing value.
    ''' </summary>
    Private Function DetailValidate_ToSave() As Boolean
        Dim FabricFlag As Boolean = False, TrimsFlag As Boolean = False, ProcessFlag As Boolean = False
        DetailValidate_ToSave = False
        Try
            With GrdFabric
                ' Rows are 1-based up to MaxRows. Only rows whose column 1 ("Sel") reads 1 are
                ' checked; unselected rows may hold anything.
                For Rowcnt As Integer = 1 To .MaxRows
                    ' The grid reads Text and CellTag from the current Row and Col, so each check
                    ' sets Col just before reading.
                    .Row = Rowcnt
                    .Col = 1
                    '-->"Sel"
                    If Val(.Text) = 1 Then
                        .Col = 2
                        ' Column 2 keeps the chosen fabric id in CellTag, like the header lookups
                        ' keep theirs in Tag.
                        If Val(.CellTag) = 0 Then
                            MsgBox("Select the Fabric", MsgBoxStyle.Information, Me.Text)
                            ' Switching to the grid's tab first makes the cell visible before
                            ' focus. SetActiveCell takes the column first, then the row.
                            TabDetail.SelectedIndex = 0
                            .SetActiveCell(2, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 5
                        '-->"Consump"
                        If Val(.Text) = 0 Then
                            MsgBox("Enter the Consumption", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 0
                            .SetActiveCell(5, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 6
                        '-->"ConsumUOM"
                        If Val(.CellTag) = 0 Then
                            MsgBox("Select the Consumption UOM", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 0
                            .SetActiveCell(6, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 7
                        '-->"Cost"
                        If Val(.Text) = 0 Then
                            MsgBox("Enter the Cost", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 0
                            .SetActiveCell(7, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 8
                        '-->"CostUOM"
                        If Val(.CellTag) = 0 Then
                            MsgBox("Select the Cost Unit", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 0
                            .SetActiveCell(8, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 9
                        '-->Currency
                        If Trim(.Text) = "" Then
                            MsgBox("Select or Enter the Currency ", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 0
                            .SetActiveCell(9, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 12
                        '-->Group
                        If Trim(.Text) = "" Then
                            MsgBox("Select the Group", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 0
                            .SetActiveCell(12, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 13
                        '-->Source
                        If Trim(.Text) = "" Then
                            MsgBox("Select the Source", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 0
                            .SetActiveCell(13, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        ' Set only after every column of this selected row has passed.
                        FabricFlag = True
                    End If
                Next
                ' At least one selected and complete fabric row is needed; otherwise focus goes to
                ' the Sel cell of row 1.
                If FabricFlag = False Then
                    MsgBox("Select Atleast One Row In Fabric Details", MsgBoxStyle.Information, Me.Text)
                    TabDetail.SelectedIndex = 0
                    .SetActiveCell(1, 1)
                    .Focus()
                    Exit Function
                End If
                FabricFlag = False
                ' Runs only after all selected fabric rows pass. It is called with no row, so on
                ' failure it shows its message without changing any cell.
                If validate_Group() = False Then Exit Function
            End With
            ' The trims grid uses its own layout: consumption, its UOM, cost, cost unit and
            ' currency sit in columns 3 to 7, and source is in column 9.
            With GrdTrims
                For Rowcnt As Integer = 1 To .MaxRows
                    .Row = Rowcnt
                    .Col = 1
                    '-->"Sel"
                    If Val(.Text) = 1 Then
                        .Col = 2
                        If Val(.CellTag) = 0 Then
                            MsgBox("Select the Trims Desc.", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 1
                            .SetActiveCell(2, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 3
                        '-->"Consump"
                        If Val(.Text) = 0 Then
                            MsgBox("Enter the Consumption", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 1
                            .SetActiveCell(3, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 4
                        '-->"ConsumUOM"
                        If Val(.CellTag) = 0 Then
                            MsgBox("Select the Consumption UOM", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 1
                            .SetActiveCell(4, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 5
                        '-->"Cost"
                        If Val(.Text) = 0 Then
                            MsgBox("Enter the Cost", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 1
                            .SetActiveCell(5, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 6
                        '-->"CostUOM"
                        If Val(.CellTag) = 0 Then
                            MsgBox("Select the Cost Unit", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 1
                            .SetActiveCell(6, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 7
                        '-->Currency
                        If Trim(.Text) = "" Then
                            MsgBox("Select or Enter the Currency ", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 1
                            .SetActiveCell(7, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 9
                        '-->Source
                        If Trim(.Text) = "" Then
                            MsgBox("Select the Source", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 1
                            .SetActiveCell(9, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        TrimsFlag = True
                    End If
                Next
                If TrimsFlag = False Then
                    MsgBox("Select Atleast One Row In Trim Details", MsgBoxStyle.Information, Me.Text)
                    TabDetail.SelectedIndex = 1
                    .SetActiveCell(1, 1)
                    .Focus()
                    Exit Function
                End If
                TrimsFlag = False
            End With

            ' Process rows need a process name, a currency and a non-zero cost in columns 2 to 4.
            With GrdProcess
                For Rowcnt As Integer = 1 To .MaxRows
                    .Row = Rowcnt
                    .Col = 1
                    '-->"Sel"
                    If Val(.Text) = 1 Then
                        .Col = 2
                        '-->"Proc"
                        If Trim(.Text) = "" Then
                            MsgBox("Enter the Process", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 2
                            .SetActiveCell(2, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 3
                        '-->"Currency"
                        If Trim(.Text) = "" Then
                            MsgBox("Enter or Select the Currency", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 2
                            .SetActiveCell(3, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        .Col = 4
                        '-->"Cost"
                        If Val(.Text) = 0 Then
                            MsgBox("Enter the Cost/Dozn", MsgBoxStyle.Information, Me.Text)
                            TabDetail.SelectedIndex = 2
                            .SetActiveCell(4, Rowcnt)
                            .Focus()
                            Exit Function
                        End If
                        ProcessFlag = True
                    End If
                Next
                If ProcessFlag = False Then
                    MsgBox("Select Atleast One Row In Process Details", MsgBoxStyle.Information, Me.Text)
                    TabDetail.SelectedIndex = 2
                    .SetActiveCell(1, 1)
                    .Focus()
                    Exit Function
                End If
                ProcessFlag = False
            End With


            ' Row 9, column 2 of the misc grid holds the markup, checked only when the form's Tag
            ' is "precost" or "CostingApprova".
            With GrdMisc
                .Row = 9
                .Col = 2
                If (Me.Tag = "precost" Or Me.Tag = "CostingApprova") Then
                    ' With Option Strict Off the string "0.000" is converted to the number 0 for
                    ' this comparison, so any markup reading as zero, including a blank cell,
                    ' fails.
                    If Val(.Text) = "0.000" Then
                        MsgBox("Please Enter the Markup", MsgBoxStyle.Information, Me.Text)
                        TabDetail.SelectedIndex = 3
                        .SetActiveCell(2, 9)
                        .Focus()
                        Exit Function
                    End If
                End If
            End With

            ' True only when every grid check above and validate_Group have passed.
            DetailValidate_ToSave = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Counts, for each of group1 to group4 in fabric column 12, how many rows have column 11 set
    ''' to 1, the flag the message calls MainFabric. Every row is scanned, selected or not.
    ''' </summary>
    Private Function validate_Group(Optional ByVal ActRow As Integer = 0) As Boolean
        ' -1 means no row carries that group; it becomes 0 on the first row that does, before any
        ' flagged row is counted.
        Dim group1 As Integer = -1, Group2 As Integer = -1, Group3 As Integer = -1, Group4 As Integer = -1
        validate_Group = False

        With GrdFabric
            For Rowcnt As Integer = 1 To .MaxRows
                .Row = Rowcnt
                .Col = 12
                ' The group name is trimmed and lower-cased, so "Group1 " matches. Names other
                ' than group1 to group4 are ignored.
                If LCase(Trim(.Text)) = "group1" Then
                    .Col = 11
                    If group1 = -1 Then group1 = 0
                    If Val(.Text) = 1 Then group1 += 1
                ElseIf LCase(Trim(.Text)) = "group2" Then
                    If Group2 = -1 Then Group2 = 0
                    .Col = 11
                    If Val(.Text) = 1 Then Group2 += 1
                ElseIf LCase(Trim(.Text)) = "group3" Then
                    If Group3 = -1 Then Group3 = 0
                    .Col = 11
                    If Val(.Text) = 1 Then Group3 += 1
                ElseIf LCase(Trim(.Text)) = "group4" Then
                    If Group4 = -1 Then Group4 = 0
                    .Col = 11
                    If Val(.Text) = 1 Then Group4 += 1
                End If
            Next
            ' Each group must be absent (-1) or have exactly one flagged row. Two group1 rows both
            ' flagged give group1 = 2 and fail; group2 rows with none flagged give Group2 = 0 and
            ' also fail.
            If ((group1 = 1 Or group1 = -1) And (Group2 = 1 Or Group2 = -1) And (Group3 = 1 Or Group3 = -1) And (Group4 = 1 Or Group4 = -1)) = False Then
                MsgBox("Select Only One MainFabric For Each Group")
                ' When a row number is passed, its column 11 flag is cleared back to 0 so that row
                ' stops counting. With the default 0, no cell is touched.
                If ActRow <> 0 Then
                    .Row = ActRow
                    .Col = 11
                    .Text = 0
                End If
                Exit Function
            End If

        End With
        validate_Group = True
    End Function

End Class
