' Builds the HTML table rows for printed trim and fabric requisitions, and runs the filter panel
' that picks which trim items go on the print. The filter path starts at the item-type lookup
' (TrimHelp, reached by Enter, F2 or the link label). It then runs through CmdFilter_Click into
' ListDetails, which calls the TrimRequestIPO procedure through the web service and loads the
' second result table into grdOrder. Each grid row gets 1 in column 1 and its TrimID as the column
' 4 cell tag. PrintTrim later walks a dataset of the same shape and emits a row only where the
' grid carries that TrimID and a 1, so ListDetails must fill the grid first. PrintFabric has no
' grid step, and in both the colour, consumption, process and remarks boxes decide which cells
' appear.
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.OleDb
Imports System.xml
Imports ADODB
Imports VB = Microsoft.VisualBasic
Imports FPUSpreadADO
Imports System.Drawing
Imports Microsoft.Office.Interop.Word

Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared

Partial Public Class frmIPOReq
    Inherits System.Windows.Forms.Form

#Region "AreaDefinedForPrinting"

    ''' <summary>
    ''' Returns the concatenated TR markup for the selected trim rows of Ds.Tables(1). On any
    ''' exception it shows the message and, because the Return is skipped, the function returns
    ''' Nothing.
    ''' </summary>
    Private Function PrintTrim(ByVal Ds As DataSet) As String
        Dim sHead, sBody, sEnd, sFoot As String
        ' Var is the grid row being matched; it starts at 1 because ListDetails writes grid rows
        ' at Itm + 1.
        Dim Var As Integer = 1

        Try
            For Itm As Integer = 0 To Ds.Tables(1).Rows.Count - 1
                With Ds.Tables(1).Rows(Itm)
                    grdOrder.Row = Var : grdOrder.Col = 4
                    ' A dataset row is used only when its TrimID equals the cell tag on grid row
                    ' Var, column 4. Rows that do not match are skipped without advancing Var, so
                    ' grid and dataset are walked in step. For example, with grid TrimIDs 10 and
                    ' 12 and dataset rows 10, 11, 12, row 11 is passed over and 12 meets grid row
                    ' 2.
                    If Val(grdOrder.CellTag) = Val(.Item("TrimID")) Then
                        grdOrder.Row = Var : grdOrder.Col = 1
                        ' Column 1 holds 1 when the item is ticked, and ListDetails starts every
                        ' row at 1. Any other value leaves the row off the print but still
                        ' advances Var.
                        If CDbl(Val(grdOrder.Text)) = 1.0 Then
                            sBody = sBody & "<TR bordercolordark=White " & " bordercolorlight=Gray> <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Type")) & " / " & Trim(.Item("Content")) & "&nbsp;</FONT> </TD>"
                            ' When Divide is non-zero the description gains its pack details, e.g.
                            ' ItemDesc Button, Divide 12, Unit Pcs gives Button/(12/Pcs).
                            If Trim(.Item("Divide")) <> 0 Then
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ItemDesc")) & _
                                    "/(" & Trim(.Item("Divide")) & "/" & Trim(.Item("Unit")) & ")&nbsp;</FONT></TD>"
                            Else
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ItemDesc")) & _
                                  "&nbsp;</FONT></TD>"
                            End If
                            sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ItStyle")) & _
                                    "&nbsp;</FONT></TD>"
                            ' With the colour box ticked, the colour and size cells pair the item
                            ' value with the order value (ITColor/Color, ItSize/ASize); otherwise
                            ' only the item value is shown.
                            If chkColor.Checked Then
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ITColor")) & "/" & Trim(.Item("Color")) & _
                                "&nbsp;</FONT> </TD>"
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ItSize")) & "/" & Trim(.Item("ASize")) & _
                                "&nbsp;</FONT></TD>"
                            Else
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ITColor")) & _
                                "&nbsp;</FONT> </TD>"
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ItSize")) & _
                                "&nbsp;</FONT></TD>"
                            End If
                            ' Consumption, process and remarks cells are added only when their
                            ' boxes are ticked, so the number of cells per row depends on these
                            ' three options.
                            If chkShowCons.Checked = True Then
                                sBody = sBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Cons")) & _
                              "&nbsp;</FONT> </TD>"
                            End If
                            sBody = sBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("QtyPcs")) & _
                            "&nbsp;</FONT> </TD>"
                            sBody = sBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Estimate")) & _
                             "&nbsp;</FONT> </TD>"
                            sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Unit")) & _
                            "&nbsp;</FONT> </TD>"
                            sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Source")) & _
                            "&nbsp;</FONT> </TD>"
                            If chkProcess.Checked = True Then
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ProcessText")) & _
                            "&nbsp;</FONT> </TD>"
                            End If

                            If chkRemarks.Checked = True Then
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Remarks")) & _
                                "&nbsp;</FONT> </TD>"
                            End If

                            ' 01/01/1900 is treated as no date. An empty cell is still written so
                            ' the row keeps its column count, and this cell also closes the row.
                            If .Item("TrimReqDt") <> "01/01/1900" Then
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("TrimReqDt")) & _
                                "&nbsp;</FONT> </TD></TR>"
                            Else
                                sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD></TR>"
                            End If
                        End If
                        ' Var moves on after every matched row, whether or not that row was
                        ' ticked.
                        Var = Var + 1
                    End If
                End With
            Next
            Return sBody
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function


    ''' <summary>
    ''' Returns TR markup for every row of Ds.Tables(1), with no grid selection step. As in
    ''' PrintTrim, an exception shows a message box and the function returns Nothing.
    ''' </summary>
    Private Function PrintFabric(ByVal Ds As DataSet) As String
        Dim sHead, sBody, sEnd, sFoot As String
        Dim Var As Integer = 1

        Try
            For Itm As Integer = 0 To Ds.Tables(1).Rows.Count - 1
                With Ds.Tables(1).Rows(Itm)
                    sBody = sBody & "<TR bordercolordark=White " & " bordercolorlight=Gray><TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ItemType")) & " / " & Trim(.Item("Content")) & _
                         "&nbsp;</FONT> </TD>"
                    sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("WeavenType")) & " / " & _
                        Trim(.Item("Reference")) & _
                        "&nbsp;</FONT> </TD>"
                    sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Counts")) & _
                    "&nbsp;</FONT> </TD>"
                    ' With colour on the cell shows FabColor/GrColor, otherwise FabColor alone.
                    If chkColor.Checked Then
                        sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("FabColor")) & "/" & Trim(.Item("GrColor")) & _
                       "&nbsp;</FONT> </TD>"
                    Else
                        sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("FabColor")) & _
                       "&nbsp;</FONT> </TD>"
                    End If

                    sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Width")) & _
                  "&nbsp;</FONT> </TD>"
                    If chkShowCons.Checked = True Then
                        sBody = sBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Cons")) & _
                    "&nbsp;</FONT> </TD>"
                    End If
                    sBody = sBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("QtyPcs")) & _
                   "&nbsp;</FONT> </TD>"
                    sBody = sBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Allow")) & _
                   "&nbsp;</FONT> </TD>"
                    sBody = sBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Estimate")) & _
          "&nbsp;</FONT> </TD>"
                    sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black >" & Trim(.Item("Unit")) & _
          "&nbsp;</FONT> </TD>"
                    sBody = sBody & " <TD Align=Right><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Source")) & _
         "&nbsp;</FONT> </TD>"
                    If chkProcess.Checked = True Then
                        sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("ProcessText")) & _
                        "&nbsp;</FONT> </TD>"
                    End If
                    If chkRemarks.Checked = True Then
                        sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("Remarks")) & _
                         "&nbsp;</FONT> </TD>"
                    End If
                    ' The 01/01/1900 date means none and yields an empty cell. The row is closed
                    ' separately below, so both branches share the closing tag.
                    If .Item("FabReqDt") <> "01/01/1900" Then

                        sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>" & Trim(.Item("FabReqDt")) & _
                      "&nbsp;</FONT> </TD>"
                    Else

                        sBody = sBody & " <TD><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>"
                    End If
                    sBody = sBody & "</TR>"

                End With
            Next

            Return sBody
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

    ''' <summary>
    ''' Opens the item-type search limited to the entered IPO and stores the chosen type on
    ''' txtItCode, with its TypeId in the Tag that ListDetails reads as the Q.TypeId filter. Nothing
    ''' happens without an IPO number.
    ''' </summary>
    Private Sub TrimHelp()
        If Val(txtIpoNo.Text) = 0 Then
            MsgBox("Please Select the IpoNo", MsgBoxStyle.Critical, Me.Text)
            txtIpoNo.Focus()
            Exit Sub
        End If

        Dim HelpS As New clsGblSearch
        Dim Ret As clsGblSearch.ItemType
        Dim Str As String
        ' For IPO 1234 the search receives " And O.IpoNo = 1234".
        If Val(txtIpoNo.Text) <> 0 Then
            Str = " And O.IpoNo = " & Val(txtIpoNo.Text)
        End If
        Ret = HelpS.OrderItemType(Str, Trim(txtItCode.Text), True)
        ' Text and Tag change only when the search reports a choice; otherwise both keep their
        ' values.
        If Ret.Ret Then
            txtItCode.Text = Trim(Ret.ItemType)
            txtItCode.Tag = Trim(Ret.TypeId)
        End If
    End Sub

    ''' <summary>
    ''' Shows the footer panel; cmdFooterclose hides it again.
    ''' </summary>
    Private Sub cmdFooter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFooter.Click
        PanFooter.Visible = True
    End Sub
    Private Sub cmdFooterclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdFooterclose.Click
        PanFooter.Visible = False


    End Sub
    ''' <summary>
    ''' Enter and F2 both open the item-type search, the same as the link label.
    ''' </summary>
    Private Sub txtItCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItCode.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            TrimHelp()
        End If
    End Sub

    Private Sub txtItCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtItCode.KeyPress

    End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        TrimHelp()
    End Sub

    ''' <summary>
    ''' Emptying the box clears the stored TypeId, so the next ListDetails call drops the Q.TypeId
    ''' filter. Typing a code without using the search leaves the old Tag in place.
    ''' </summary>
    Private Sub txtItCode_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtItCode.KeyUp
        If Len(txtItCode.Text) = 0 Then
            txtItCode.Tag = ""
        End If
    End Sub

    Private Sub txtItCode_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtItCode.TextChanged

    End Sub

    ''' <summary>
    ''' Filtering runs only when the form's Tag is TRIMIPO and an IPO number is present; it shows
    ''' the item panel and reloads grdOrder.
    ''' </summary>
    Private Sub CmdFilter_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdFilter.Click
        If Me.Tag = "TRIMIPO" Then
            If Val(txtIpoNo.Text) = 0 Then
                Exit Sub
            End If
            GroupBox5.Visible = True
            ListDetails()
        End If
    End Sub

    ''' <summary>
    ''' Builds a condition fragment from the filter controls, runs TrimRequestIPO through the web
    ''' service and fills grdOrder from the second result table. Failures show a message and leave
    ''' the grid as it was.
    ''' </summary>
    Private Sub ListDetails()
        Dim XmlString As String
        Dim ColorId As Integer
        Dim strType, StrClrType, StrCond, strCond1 As String
        Dim XmlDoc As New XmlDocument
        Dim SrvReq As New WovenServ.WovenService
        Dim Ds As New Dataset
        Dim objparam As WovenServ.SqlParameter
        Dim oParrayList() As WovenServ.SqlParameter


        If chkColor.Checked = True Then
            ColorId = 1
        ElseIf chkColor.Checked = False Then
            ColorId = 0
        End If

        ' Every branch adds terms with a leading " And", and " And 1=1" stands in when no choice
        ' applies. For example, Local, approved only, Trim and TypeId 5 give " And
        ' S.Source='Local'  and S.Approved = 'Y'  And Q.ItemType='T' And Q.TypeId = 5".
        If OptLocal.Checked = True Then
            StrCond = StrCond & " And S.Source='Local'"
        ElseIf optimported.Checked = True Then
            StrCond = StrCond & " And S.Source='Import'"
        Else
            StrCond = StrCond & " And 1=1 "
        End If
        If RbtnApproved.Checked = True Then
            StrCond = StrCond & "  and S.Approved = 'Y' "
        End If

        If cbotype.Text = "Trim" Then
            StrCond = StrCond & " And Q.ItemType='T'"
        ElseIf cbotype.Text = "Packing" Then
            StrCond = StrCond & " And Q.ItemType='P'"
        Else
            StrCond = StrCond & " And 1=1"
        End If

        ' The Tag is set only by TrimHelp, so a code typed by hand adds no TypeId filter.
        If Val(txtItCode.Tag) <> 0 Then
            StrCond = StrCond & " And Q.TypeId = " & Val(txtItCode.Tag)
        End If

        Try
            objparam = New WovenServ.SqlParameter
            Dim objParam1 As New WovenServ.SqlParameter
            Dim objParam2 As New WovenServ.SqlParameter
            Dim objParam3 As New WovenServ.SqlParameter

            objparam.ParameterName = "@IPONO"
            objparam.DbType = WovenServ.DbType.Int64
            objparam.Value = Val(txtIpoNo.Text)

            objParam1.ParameterName = "@intType"
            objParam1.DbType = WovenServ.DbType.Int64
            objParam1.Value = ColorId

            objParam2.ParameterName = "@strCond"
            objParam2.DbType = WovenServ.DbType.String
            objParam2.Value = StrCond

            ' @ShowCons passes the consumption box as Y or N, just as @intType passes the colour
            ' box as 1 or 0.
            objParam3.ParameterName = "@ShowCons"
            objParam3.DbType = WovenServ.DbType.String
            If chkShowCons.Checked = True Then
                objParam3.Value = "Y"
            Else
                objParam3.Value = "N"
            End If
            ' ReDim with 3 gives four slots, indices 0 to 3, one per parameter.
            ReDim oParrayList(3)
            oParrayList(0) = objparam
            oParrayList(1) = objParam1
            oParrayList(2) = objParam2
            oParrayList(3) = objParam3

            ' The service result is taken as XML text, reloaded into an XmlDocument and turned
            ' into a DataSet by cnvtToDs.
            XmlString = SrvReq.FillDatasetFromProcedure("TrimRequestIPO", oParrayList).OuterXml

            XmlDoc.LoadXml(XmlString)
            Ds = cnvtToDs(XmlDoc)
        Catch Ex As Exception
            ' Service or XML failures set the cursor back to default, report the message and
            ' return before the grid is touched.
            Me.Cursor = Cursors.Default
            MsgBox(Ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End Try

        ' An Error table in the result carries the failure text in its first row; the grid is left
        ' unchanged.
        If Ds.Tables.Contains("Error") Then
            MsgBox(Ds.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, Me.Text)
            Exit Sub
        End If

        ' The grid is filled only when exactly four tables come back; any other count leaves it as
        ' it was. MaxRows is set to the row count of table 1, so rows from an earlier, longer load
        ' are dropped.
        If Ds.Tables.Count = 4 Then
            grdOrder.MaxRows = Val(Ds.Tables(1).Rows.Count)
            For Itm As Long = 0 To Ds.Tables(1).Rows.Count - 1
                With Ds.Tables(1).Rows(Itm)
                    ' Each row starts ticked with 1 in column 1, and its TrimID goes into the
                    ' column 4 cell tag. These are the two values PrintTrim checks when printing.
                    grdOrder.SetText(1, Itm + 1, Val(1))
                    grdOrder.SetText(2, Itm + 1, Trim(.Item("Type")))
                    grdOrder.SetText(3, Itm + 1, Trim(.Item("Content")))
                    grdOrder.SetText(4, Itm + 1, Trim(.Item("ItemDesc")))
                    grdOrder.SetText(5, Itm + 1, Trim(.Item("Itcolor")))
                    grdOrder.SetText(6, Itm + 1, Trim(.Item("ItStyle")))
                    grdOrder.SetText(7, Itm + 1, Trim(.Item("ITSize")))
                    grdOrder.Row = Itm + 1
                    grdOrder.Col = 4
                    grdOrder.CellTag = Val(.Item("TrimID"))

                End With
            Next
        End If


    End Sub

    ''' <summary>
    ''' Hides the item panel without clearing grdOrder.
    ''' </summary>
    Private Sub CmdClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles CmdClose.Click
        GroupBox5.Visible = False
    End Sub

#End Region


End Class
