' Builds the filter header for the projected profit report as HTML. It also keeps a checked list
' of report columns in step with layouts saved by WriteXml and read back by ReadXml, under keys
' chosen from the form's Tag and the cmbStyle index. Choosing a layout in cmbStyle refills the
' column list, and ReadXmlChkEvent then restores the saved checks. BtnPack saves them again and
' hides the selector panels. Filter boxes share their Tag as state: a nonzero Tag means a chosen
' value, and several key and text handlers reset it when a box is emptied.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports VB = Microsoft.VisualBasic
Imports Microsoft.Office.Interop.Word
Imports Microsoft.Office.Core
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmProjectedProfitReport
    Inherits System.Windows.Forms.Form
#Region " Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Builds the HTML header by adding one table row for each filter that holds a selection. The
    ''' layout checked in chkStyle gives only Buyer and IpoNo rows; otherwise up to seven rows are
    ''' possible. strVal is never assigned when no row is added, so the function returns Nothing
    ''' rather than an empty table.
    ''' </summary>
    Private Function PrintHead() As String
        Dim strVal As String
        Dim strHead As String
        Dim blnFirst As Boolean
        ' The style layout uses a borderless-padding table with no fixed width, while the other
        ' branch uses a fixed-width table.
        If chkStyle.Checked = True Then
            With txtBuyer
                ' Val of an empty Tag is 0, so a box whose Tag was cleared by its key handlers
                ' drops out of the header even if text remains.
                If Val(.Tag) <> 0 Then
                    blnFirst = True
                    strHead = strHead & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                            "<TD><Font Size  = 2>Buyer:</Font></TD><TD><Font Size  = 2>" & Trim(.Text) & "</Font></TD></TR>"
                End If
            End With
            With txtIPONO
                ' The IPO row tests the text, not the Tag, so Val reads leading digits: "0045"
                ' gives 45 and shows a row, while "" or "abc" gives 0 and shows none.
                If Val(.Text) <> 0 Then
                    blnFirst = True
                    strHead = strHead & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                            "<TD><Font Size  = 2>IpoNo :</Font></TD><TD><Font Size  = 2>" & Trim(.Text) & "</Font></TD></TR>"
                End If
            End With


            ' blnFirst stays False when no row was added, which keeps an empty bordered table out
            ' of the output.
            If blnFirst Then
                strVal = "<Table Cellspacing  = 0 CellPadding  = 0 Border=1 bordercolordark=White  bordercolorlight=Gray>" & _
                   strHead & "</Table><BR>"
            End If
            PrintHead = strVal

        Else


            With txtCompany
                If Val(.Tag) <> 0 Then
                    blnFirst = True
                    strHead = strHead & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                            "<TD><Font Size  = 2> Company:</Font></TD><TD><Font Size  = 2>" & Trim(.Text) & "</Font></TD></TR>"
                End If
            End With

            With txtBuyer
                If Val(.Tag) <> 0 Then
                    blnFirst = True
                    strHead = strHead & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                            "<TD><Font Size  = 2>Buyer:</Font></TD><TD><Font Size  = 2>" & Trim(.Text) & "</Font></TD></TR>"
                End If
            End With
            With txtOrdNo
                If Val(.Tag) <> 0 Then
                    blnFirst = True
                    ' The IPO part goes through Val, so "0045" prints as 45 and an empty IPO box
                    ' prints 0. A Tag-selected order therefore shows as "45/ORD1" here and again
                    ' in the Order No row below.
                    strHead = strHead & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                            "<TD><Font Size  = 2>IpoNo/Style:</font></TD><TD><Font Size  = 2>" & Val(txtIPONO.Text) & "/" & Trim(.Text) & "</Font></TD></TR>"
                End If
            End With
            With txtGarment
                If Val(.Tag) <> 0 Then
                    blnFirst = True
                    strHead = strHead & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                            "<TD><Font Size  = 2>Garment:</font></TD><TD><Font Size  = 2>" & Trim(.Text) & "</Font></TD></TR>"
                End If
            End With
            With txtSeason
                If Val(.Tag) <> 0 Then
                    blnFirst = True
                    strHead = strHead & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                            "<TD><Font Size = 2>Season:</Font></TD><TD><Font Size  = 2>" & Trim(.Text) & "</Font></TD></TR>"
                End If
            End With

            With txtOrdNo
                ' Unlike the rows above, this one needs only non-blank text, so a typed order
                ' number without a lookup Tag still appears.
                If Trim(.Text) <> "" Then
                    blnFirst = True
                    strHead = strHead & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                            "<TD><Font Size  = 2>Order No:</font></TD><TD><Font Size  = 2>" & Trim(.Text) & "</Font></TD></TR>"
                End If
            End With
            With txtIPONO
                If Val(.Text) <> 0 Then
                    blnFirst = True
                    strHead = strHead & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                            "<TD><Font Size  = 2>IpoNo :</Font></TD><TD><Font Size  = 2>" & Trim(.Text) & "</Font></TD></TR>"
                End If
            End With
            If blnFirst Then
                strVal = "<Table bordercolordark = white bordercolorlight = gray Cellspacing  = 0  Border  =1 width = 675>" & _
                   strHead & "</Table><BR>"
            End If
            PrintHead = strVal
        End If


    End Function

    ''' <summary>
    ''' Connects the shared modCommon focus handlers to eight filter boxes; txtStyle is not among
    ''' them. AddHandler does not check for an existing subscription, so calling this twice makes
    ''' each handler run twice per focus change.
    ''' </summary>
    Private Sub Init()
        AddHandler txtCompany.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler txtBuyer.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler txtGarment.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler txtSeason.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler txtCountry.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler txtIPONO.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler txtCurrency.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler txtOrdNo.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler txtCompany.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler txtBuyer.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler txtGarment.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler txtSeason.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler txtCountry.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler txtIPONO.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler txtCurrency.LostFocus, AddressOf modCommon.TextLostFocus

        AddHandler txtOrdNo.LostFocus, AddressOf modCommon.TextLostFocus

    End Sub

    ''' <summary>
    ''' Clearing the Tag once the box is empty makes PrintHead drop the Season row.
    ''' </summary>
    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        If Len(txtSeason.Text) = 0 Then
            txtSeason.Tag = ""

        End If
    End Sub
    Private Sub chkStyle_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStyle.CheckStateChanged

    End Sub
    ''' <summary>
    ''' Saves the current column choices under a key built from the form's Tag and, for BOR and
    ''' BORC, from the cmbStyle index. Indexes other than 0 and 1, and any other Tag, save nothing.
    ''' </summary>
    Private Sub BtnPack_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnPack.Click
        Dim i As Int32
        Dim j As Int32


        ' Refuses to save an empty layout, leaving both panels open.
        If ChkLstCol.CheckedItems.Count = 0 Then
            MsgBox("Please select Any One Value", MsgBoxStyle.Critical, "Order Status for Fabric")
            Exit Sub
        End If

        PnlFieldSelector.Visible = False
        GrpCustomize.Visible = False
        If Me.Tag = "BOR" Then

            Select Case cmbStyle.SelectedIndex
                Case 0 'style wise
                    WriteXml("StyleWise")
                    ' The key column is checked after the save. If the list has no "Style" item,
                    ' IndexOf returns -1 and SetItemChecked throws.
                    ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Style"), True)
                Case 1 'color wise
                    WriteXml("ColorWise")
                    ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Color"), True)
            End Select

        ElseIf Me.Tag = "BORC" Then
            Select Case cmbStyle.SelectedIndex
                Case 0 'style wise
                    WriteXml("BORCStyleWise")
                    ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Style"), True)
                Case 1 'color wise
                    WriteXml("BORCColorWise")
                    ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Color"), True)
            End Select
        ElseIf Me.Tag = "POR" Then
            WriteXml("POR")
        ElseIf Me.Tag = "SOR" Then
            WriteXml("SOR")
        ElseIf Me.Tag = "ASOR" Then
            WriteXml("ASOR")
        End If
    End Sub

    ''' <summary>
    ''' Any exception from ReportCond is shown in a message box titled with the form caption, so the
    ''' form stays open.
    ''' </summary>
    Private Sub BtnGraph_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles BtnGraph.Click
        Try
            ReportCond(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
    Private Sub lblReport_Click(ByVal sender As Object, ByVal e As EventArgs) Handles lblReport.Click

    End Sub
    ''' <summary>
    ''' On close, the fabric and trim status forms save their layouts. Fabric status splits its key
    ''' on chkStyle.
    ''' </summary>
    Private Sub frmFilters_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles MyBase.Closing
        If Me.Tag = "OrdFabStatus" Then
            If chkStyle.Checked = True Then
                WriteXml("StyleFabricStatus")
            Else
                WriteXml("FabricStatus")
            End If
        ElseIf Me.Tag = "OrdTrimStatus" Then
            WriteXml("TrimStatus")
        End If

    End Sub

    Private Sub chkStyle_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStyle.CheckedChanged

    End Sub

    ''' <summary>
    ''' The list is refilled before ReadXmlChkEvent runs, so the saved checks are applied to the new
    ''' items. Index 3 uses the style item set and every other index uses the default set.
    ''' </summary>
    Private Sub cmbStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStyle.SelectedIndexChanged


        If cmbStyle.SelectedIndex = 3 Then
            ListAddStyle()
        Else
            ListAdd()
        End If

        ' The graph button starts disabled here; ReadXmlChkEvent re-enables it only for BOR in the
        ' style-wise layout.
        BtnGraph.Enabled = False
        ReadXmlChkEvent()
    End Sub

    ''' <summary>
    ''' Uses the same Tag and index keys as BtnPack, so a layout saved there is read back here. For
    ''' BORC it also forces the Style or Color column on after reading.
    ''' </summary>
    Public Sub ReadXmlChkEvent()
        If Me.Tag = "BOR" Then
            Select Case cmbStyle.SelectedIndex
                Case 0 'style wise
                    ReadXml("StyleWise")
                    BtnGraph.Enabled = True

                Case 1 'color wise
                    ReadXml("ColorWise")

            End Select

        ElseIf Me.Tag = "BORC" Then
            Select Case cmbStyle.SelectedIndex
                Case 0 'style wise
                    ReadXml("BORCStyleWise")
                    ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Style"), True)
                Case 1 'color wise
                    ReadXml("BORCColorWise")
                    ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Color"), True)
            End Select
        ElseIf Me.Tag = "POR" Then
            ReadXml("POR")
        ElseIf Me.Tag = "SOR" Then
            ReadXml("SOR")
        ElseIf Me.Tag = "ASOR" Then
            ReadXml("ASOR")
        End If

    End Sub
    Private Sub chkSuppress_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkSuppress.CheckedChanged
        ' The suppress flag is kept as the inverse of the check box, so checking it sets
        ' blnNoSuppress to False.
        blnNoSuppress = Not (chkSuppress.Checked)
    End Sub

    Private Sub lblStyle_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        Help("Style", "")
    End Sub

    ''' <summary>
    ''' Enter and F2 both open the Style lookup. Backspace wipes the whole text and Tag rather than
    ''' one character.
    ''' </summary>
    Private Sub txtStyle_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        If e.KeyCode = Keys.Enter Then
            Help("Style", "")
        ElseIf e.KeyCode = Keys.F2 Then
            Help("Style", "")
        ElseIf e.KeyCode = Keys.Back Then
            txtStyle.Tag = ""
            txtStyle.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' KeyPress fires before the key changes the text, so this sees the text as it was before the
    ''' key. TextChanged below also covers code that empties the box.
    ''' </summary>
    Private Sub txtStyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStyle.KeyPress
        If txtStyle.Text.Length = 0 Then
            txtStyle.Tag = ""
            Exit Sub
        End If

    End Sub

    Private Sub txtStyle_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtStyle.TextChanged
        If txtStyle.Text.Length = 0 Then
            txtStyle.Tag = ""
            Exit Sub
        End If

    End Sub

    ''' <summary>
    ''' Same key scheme as txtStyle, but the lookup is opened with the "IPO" key.
    ''' </summary>
    Private Sub txtIPONO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPONO.KeyDown
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Help("IPO", "")
        ElseIf e.KeyCode = Keys.Back Then
            txtIPONO.Tag = ""
            txtIPONO.Text = ""
        End If

    End Sub

    ''' <summary>
    ''' Runs on the text from before the key, so the Tag is cleared only if the box was already
    ''' empty.
    ''' </summary>
    Private Sub txtIPONO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPONO.KeyPress
        If txtIPONO.Text.Length = 0 Then
            txtIPONO.Tag = ""
            Exit Sub
        End If
    End Sub

    ''' <summary>
    ''' Resets the Tag whenever the text becomes empty, whether by typing or by code such as the
    ''' Backspace branch above.
    ''' </summary>
    Private Sub txtIPONO_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtIPONO.TextChanged
        If txtIPONO.Text.Length = 0 Then
            txtIPONO.Tag = ""
            Exit Sub
        End If
    End Sub

End Class
