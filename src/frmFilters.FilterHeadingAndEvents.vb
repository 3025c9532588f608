' Holds the report heading and the control events of the filter form. Each lookup text box keeps
' its selected value in Tag and its display in Text, and the key handlers clear the Tag whenever a
' box is emptied, so a blank box stops counting as a filter. PrintHead reads those Tags to build
' an HTML table of the active filters. The form's own Tag picks the report kind, and
' BtnPack_Click, ReadXmlChkEvent and frmFilters_Closing use it to choose the key passed to
' WriteXml or ReadXml. Changing cmbStyle reloads the list, disables the graph button and then
' reads the saved choices again.
#Region " Imports "

Imports System.Data.OleDb
Imports System.Drawing.Printing
Imports System.Drawing.Imaging
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports CrystalDecisions.Windows.Forms

#End Region
Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    ''' <summary>
    ''' Emptying the box resets its Tag, and Val("") is 0, so PrintHead then leaves out the Season
    ''' row.
    ''' </summary>
    Private Sub txtSeason_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtSeason.KeyUp
        If Len(txtSeason.Text) = 0 Then txtSeason.Tag = ""
    End Sub

#End Region

    ''' <summary>
    ''' Builds one HTML table row per active filter, as a label cell and a value cell, and wraps the
    ''' rows in a bordered table followed by &lt;BR&gt;. The set of rows depends on chkStyle.
    ''' </summary>
    Private Function PrintHead() As String
        Dim blnflag As Boolean
        Dim strHead As String, strTemp As String
        ' When style mode is checked, only the Buyer and IpoNo rows are possible.
        If chkStyle.Checked = True Then
            ' Val of an empty or non-numeric Tag is 0, so a row appears only for a nonzero numeric
            ' Tag. For example, a Tag of "7" with the text " B1 " gives a Buyer row showing "B1".
            If Val(txtBuyer.Tag) <> 0 Then
                blnflag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                "<TD>" & _
                "<Font Size  = 2>Buyer:</Font>" & _
                "</TD>" & _
                "<TD>" & _
                "<Font Size  = 2>" & Trim(txtBuyer.Text) & "</Font>" & _
                "</TD>" & _
                "</TR>"
            End If
            ' This test reads the typed text, not the Tag. Val("123A") is 123, so text with a
            ' numeric prefix counts.
            If Val(txtIPONO.Text) <> 0 Then
                blnflag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                "<TD>" & _
                "<Font Size  = 2>IpoNo :</Font>" & _
                "</TD>" & _
                "<TD>" & _
                "<Font Size  = 2>" & Trim(txtIPONO.Text) & "</Font>" & _
                "</TD>" & _
                "</TR>"
            End If
            ' If no row was added, strHead is never assigned and the function returns Nothing.
            ' Concatenating Nothing with & in VB yields an empty string.
            If blnflag = True Then
                strHead = "<Table Cellspacing  = 0 CellPadding  = 0 Border=1 bordercolordark=White  bordercolorlight=Gray>" & strTemp & "</Table><BR>"
            End If
            PrintHead = strHead
        Else
            ' In the general mode the rows come in a fixed order: Company, Buyer, IpoNo/Style,
            ' Garment, Season, Order No, IpoNo.
            If Val(txtCompany.Tag) <> 0 Then
                blnflag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                "<TD>" & _
                "<Font Size  = 2> Company:</Font>" & _
                "</TD>" & _
                "<TD>" & _
                "<Font Size  = 2>" & Trim(txtCompany.Text) & "</Font>" & _
                "</TD>" & _
                "</TR>"
            End If
            If Val(txtBuyer.Tag) <> 0 Then
                blnflag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                "<TD>" & _
                "<Font Size  = 2>Buyer:</Font>" & _
                "</TD>" & _
                "<TD>" & _
                "<Font Size  = 2>" & Trim(txtBuyer.Text) & "</Font>" & _
                "</TD>" & _
                "</TR>"
            End If
            ' This row is keyed on the order box's Tag but shows Val of the IPO text. An IPO text
            ' of "0012" with order "A5" prints as "12/A5".
            If Val(txtOrdNo.Tag) <> 0 Then
                blnflag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                "<TD>" & _
                "<Font Size  = 2>IpoNo/Style:</font>" & _
                "</TD>" & _
                "<TD>" & _
                "<Font Size  = 2>" & Val(txtIPONO.Text) & "/" & Trim(txtOrdNo.Text) & "</Font>" & _
                "</TD>" & _
                "</TR>"
            End If
            If Val(txtGarment.Tag) <> 0 Then
                blnflag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                "<TD>" & _
                "<Font Size  = 2>Garment:</font>" & _
                "</TD>" & _
                "<TD>" & _
                "<Font Size  = 2>" & Trim(txtGarment.Text) & "</Font>" & _
                "</TD>" & _
                "</TR>"
            End If
            If Val(txtSeason.Tag) <> 0 Then
                blnflag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                "<TD>" & _
                "<Font Size = 2>Season:</Font>" & _
                "</TD>" & _
                "<TD>" & _
                "<Font Size  = 2>" & Trim(txtSeason.Text) & "</Font>" & _
                "</TD>" & _
                "</TR>"
            End If
            ' This row depends only on the order text, so a typed order number with no Tag still
            ' shows here, while the IpoNo/Style row above needs a Tag.
            If Trim(txtOrdNo.Text) <> "" Then
                blnflag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                "<TD>" & _
                "<Font Size  = 2>Order No:</font>" & _
                "</TD>" & _
                "<TD>" & _
                "<Font Size  = 2>" & Trim(txtOrdNo.Text) & "</Font>" & _
                "</TD>" & _
                "</TR>"
            End If
            If Val(txtIPONO.Text) <> 0 Then
                blnflag = True
                strTemp = strTemp & "<TR bordercolordark=White  bordercolorlight=Gray>" & _
                "<TD>" & _
                "<Font Size  = 2>IpoNo :</Font>" & _
                "</TD>" & _
                "<TD>" & _
                "<Font Size  = 2>" & Trim(txtIPONO.Text) & "</Font>" & _
                "</TD>" & _
                "</TR>"
            End If
            If blnflag = True Then
                ' In this mode the table has a fixed width of 675, unlike the style-mode table.
                strHead = "<Table bordercolordark = white bordercolorlight = gray Cellspacing  = 0  Border  =1 width = 675>" & strTemp & "</Table><BR>"
            End If
            PrintHead = strHead
        End If
    End Function

    ''' <summary>
    ''' Sends focus changes of the eight lookup boxes to the shared handlers in modCommon.
    ''' AddHandler attaches again on each call, so calling Init twice would run each handler twice
    ''' per event.
    ''' </summary>
    Private Sub Init()
        AddHandler Me.txtCompany.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler Me.txtBuyer.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler Me.txtGarment.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler Me.txtSeason.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler Me.txtCountry.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler Me.txtIPONO.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler Me.txtCurrency.GotFocus, AddressOf modCommon.TextGotFocus
        AddHandler Me.txtOrdNo.GotFocus, AddressOf modCommon.TextGotFocus

        AddHandler Me.txtCompany.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler Me.txtBuyer.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler Me.txtGarment.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler Me.txtSeason.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler Me.txtCountry.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler Me.txtIPONO.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler Me.txtCurrency.LostFocus, AddressOf modCommon.TextLostFocus
        AddHandler Me.txtOrdNo.LostFocus, AddressOf modCommon.TextLostFocus

    End Sub

    Private Sub chkStyle_CheckStateChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles chkStyle.CheckStateChanged
    End Sub

    ''' <summary>
    ''' Refuses to proceed with an empty column checklist. Otherwise it hides the selector panels
    ''' and calls WriteXml with a key chosen from the form's Tag and, for BOR and BORC, from
    ''' cmbStyle's index.
    ''' </summary>
    Private Sub BtnPack_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnPack.Click
        Dim i As Integer, j As Integer
        If ChkLstCol.CheckedItems.Count = 0 Then
            MsgBox("Please select Any One Value", MsgBoxStyle.Critical, "Order Status for Fabric")
        Else
            PnlFieldSelector.Visible = False
            GrpCustomize.Visible = False
            ' For BOR and BORC, only indexes 0 and 1 have keys, so any other index writes nothing.
            ' The BORC keys carry a prefix so they stay apart from the BOR keys.
            If Me.Tag = "BOR" Then
                Select Case cmbStyle.SelectedIndex
                    Case 0
                        WriteXml("StyleWise")
                        ' Style (or Color for index 1) is checked again after writing, keeping the
                        ' grouping column selected on screen.
                        ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Style"), True)
                    Case 1
                        WriteXml("ColorWise")
                        ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Color"), True)
                End Select
            ElseIf Me.Tag = "BORC" Then
                Select Case cmbStyle.SelectedIndex
                    Case 0
                        WriteXml("BORCStyleWise")
                        ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Style"), True)
                    Case 1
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
        End If
    End Sub

    ''' <summary>
    ''' Any exception from ReportCond is shown as a message box titled with the form caption instead
    ''' of ending the click handler.
    ''' </summary>
    Private Sub BtnGraph_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnGraph.Click
        Try
            ReportCond(True)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub lblReport_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblReport.Click
    End Sub

    ''' <summary>
    ''' On close, the fabric and trim status forms call WriteXml with their key. The fabric key
    ''' depends on chkStyle at the moment of closing.
    ''' </summary>
    Private Sub frmFilters_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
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

    Private Sub chkStyle_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkStyle.CheckedChanged
    End Sub

    ''' <summary>
    ''' Index 3 loads the list through ListAddStyle and every other index through ListAdd. The graph
    ''' button is disabled before ReadXmlChkEvent runs, so it ends up enabled only in the BOR and
    ''' index 0 case.
    ''' </summary>
    Private Sub cmbStyle_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbStyle.SelectedIndexChanged
        If cmbStyle.SelectedIndex = 3 Then
            ListAddStyle()
        Else
            ListAdd()
        End If
        BtnGraph.Enabled = False
        ReadXmlChkEvent()
    End Sub

    ''' <summary>
    ''' Uses the same Tag and index to key mapping as BtnPack_Click, but calls ReadXml. It is Public
    ''' so that it can be called from outside the cmbStyle handler.
    ''' </summary>
    Public Sub ReadXmlChkEvent()
        Dim i As Integer, j As Integer

        If Me.Tag = "BOR" Then
            Select Case cmbStyle.SelectedIndex
                Case 0
                    ReadXml("StyleWise")
                    ' The graph button is turned on only for the BOR style-wise layout.
                    BtnGraph.Enabled = True
                Case 1
                    ReadXml("ColorWise")
            End Select
        ElseIf Me.Tag = "BORC" Then
            Select Case cmbStyle.SelectedIndex
                Case 0
                    ReadXml("BORCStyleWise")
                    ' For BORC the grouping column is forced on after ReadXml, whatever that call
                    ' left checked.
                    ChkLstCol.SetItemChecked(ChkLstCol.Items.IndexOf("Style"), True)
                Case 1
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

    Private Sub chkSuppress_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkSuppress.CheckedChanged
        ' blnNoSuppress always holds the inverse of the check box, so a checked box means
        ' suppression is on.
        blnNoSuppress = Not chkSuppress.Checked
    End Sub

    Private Sub lblStyle_Click_1(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblStyle.Click
        Help("Style", "")
    End Sub

    Private Sub txtStyle_KeyDown1(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtStyle.KeyDown
        ' Enter and F2 both call Help for Style.
        If e.KeyCode = Keys.Enter Then
            Help("Style", "")
        ElseIf e.KeyCode = Keys.F2 Then
            Help("Style", "")
        ElseIf e.KeyCode = Keys.Back Then
            ' Backspace clears the whole value and its Tag at once rather than deleting one
            ' character.
            txtStyle.Tag = ""
            txtStyle.Text = ""
        End If
    End Sub

    Private Sub txtStyle_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtStyle.KeyPress
        ' This handler and the TextChanged handler below keep the Tag empty whenever the text is
        ' empty, so a cleared box never keeps an old selection.
        If txtStyle.Text.Length = 0 Then
            txtStyle.Tag = ""
        End If
    End Sub

    Private Sub txtStyle_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtStyle.TextChanged
        If txtStyle.Text.Length = 0 Then
            txtStyle.Tag = ""
        End If
    End Sub

    Private Sub txtIPONO_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtIPONO.KeyDown
        ' Or is evaluated without short-circuit here, which makes no difference for two key
        ' comparisons. Either key calls Help for IPO.
        If e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter Then
            Help("IPO", "")
        ElseIf e.KeyCode = Keys.Back Then
            ' As with the Style box, Backspace wipes both Tag and Text.
            txtIPONO.Tag = ""
            txtIPONO.Text = ""
        End If
    End Sub

    Private Sub txtIPONO_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtIPONO.KeyPress
        If txtIPONO.Text.Length = 0 Then
            txtIPONO.Tag = ""
        End If
    End Sub

    Private Sub txtIPONO_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtIPONO.TextChanged
        ' Catches emptying by means other than keys, such as code setting Text, which KeyPress
        ' alone would miss.
        If txtIPONO.Text.Length = 0 Then
            txtIPONO.Tag = ""
        End If
    End Sub

End Class
