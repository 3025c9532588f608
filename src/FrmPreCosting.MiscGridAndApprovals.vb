Imports System.Data.OleDb
Imports Microsoft.Office.Interop
Imports Target.ClsMarkerHistory
Imports Kokarako.ImageMarker.UIHost
Imports Kokarako.ImageMarker.Business
Imports Target.Isst_ImageBrowse
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Lays out GrdMisc as a fixed cost summary with a header in row 0 and 12 body rows. Column 1
    ''' holds the labels, and most of them span into column 2. Column 3 holds the values. Only a few
    ''' cells get an editable type: the markup number in row 9, and the adjustment sign and amount
    ''' in row 11. Every other cell is static text, so users cannot type into it. Any error raised
    ''' by the grid calls is shown in a message box titled with the form caption.
    ''' </summary>
    Private Sub Design_MIS_Grid()
        Dim I As Short
        Try
            With GrdMisc
                ' Row 0 is the header row, so rows 1 through 12 are the cost lines.
                .MaxRows = 12
                .Row = 0

                .Col = 1
                ' AddCellSpan takes the starting column and row, then the number of columns and
                ' rows. Here it merges columns 1 and 2 of the header row into one title cell.
                .AddCellSpan(1, 0, 2, 1)
                .Text = "Cost BreakDown"
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Row = 1
                .AddCellSpan(1, 1, 2, 1)
                .Col = 1
                .Text = "Fabric Cost"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed


                ' The column 3 cell on each cost row shows only a "$" heading in the static-text
                ' style.
                .Col = 3
                .Text = "$"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .ForeColor = Color.DarkRed

                .Row = 2
                .AddCellSpan(1, 2, 2, 1)
                .Col = 1
                .Text = "Trim Cost"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed


                .Col = 3
                .Text = "$"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .ForeColor = Color.DarkRed

                .Row = 3
                .AddCellSpan(1, 3, 2, 1)
                .Col = 1
                .Text = "Process Cost"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed


                .Col = 3
                .Text = "$"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .ForeColor = Color.DarkRed

                ' Row 4 is spanned but given no text, so it stays a blank separator between the
                ' three cost lines and Net Total.
                .AddCellSpan(1, 4, 2, 1)
                .Row = 5
                .AddCellSpan(1, 5, 2, 1)
                .Col = 1
                .Text = "Net Total"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Col = 3
                ' The value cells from Net Total down are left empty. They are static text, so
                ' they can only be filled in by code.
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                .Row = 6
                .AddCellSpan(1, 6, 2, 1)
                .Col = 1
                .Text = "Factory Price(Dzn)"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Col = 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                .Row = 7
                .AddCellSpan(1, 7, 2, 1)
                .Col = 1
                .Text = "Factory Price(Pcs)"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Col = 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                .Row = 8
                .AddCellSpan(1, 8, 2, 1)
                .Col = 1
                .Text = "Paid By Torsatra(Pcs)"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkViolet

                .Col = 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText


                ' Row 9 is not spanned, because column 2 must stay a separate numeric cell for the
                ' markup percentage. That cell is set to 0 decimal places.
                .Row = 9
                .Col = 1
                .Text = "Markup %"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Col = 2
                .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                .TypeFloatDecimalPlaces = 0
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Col = 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText

                .Row = 10
                .Col = 1
                .Text = "Buyer Price(Dzn)"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Col = 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Row = 11
                .Col = 1
                .Text = "Adjustment"""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed

                ' The combo box offers "+" and "-" as tab-separated items. Setting the current
                ' selection to 0 starts it on "+". Column 3 beside it takes the adjustment amount
                ' to 3 decimal places.
                .Col = 2
                .CellType = FPSpread.CellTypeConstants.CellTypeComboBox
                .TypeComboBoxList = "+" & vbTab & "-"
                .TypeComboBoxCurSel = 0
                .TypeHAlign = FPSpread.TypeHAlignConstants.TypeHAlignCenter
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Col = 3
                .CellType = FPSpread.CellTypeConstants.CellTypeNumber
                .TypeNumberDecPlaces = 3
                .FontBold = True
                .ForeColor = Color.DarkRed

                ' These spans for rows 10 and 12 are added after those rows were already filled.
                ' Row 11 is left unspanned so the sign combo keeps its own column.
                .AddCellSpan(1, 10, 2, 1)
                .AddCellSpan(1, 12, 2, 1)

                .Row = 12
                .Col = 1
                .Text = "Buyer Price(Pcs)"
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed

                .Col = 3
                .Text = ""
                .CellType = FPSpread.CellTypeConstants.CellTypeStaticText
                .FontBold = True
                .ForeColor = Color.DarkRed


            End With
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
    ''' <summary>
    ''' Blanks the four approval group labels and resets every factory and buyer figure to "0.00".
    ''' Format(0, "#0.00") always produces that text. Resetting to numeric text matters because
    ''' updateApproval puts two of these label values straight into SQL as numbers.
    ''' </summary>
    Private Sub ClearApprovals()
        lblAppgroup1.Text = ""
        lblAppgroup2.Text = ""
        lblAppgroup3.Text = ""
        lblAppgroup4.Text = ""

        lblFG1.Text = Format(0, "#0.00")
        lblFG2.Text = Format(0, "#0.00")
        lblFG3.Text = Format(0, "#0.00")
        lblFG4.Text = Format(0, "#0.00")

        lblBG1.Text = Format(0, "#0.00")
        lblBG2.Text = Format(0, "#0.00")
        lblBG3.Text = Format(0, "#0.00")
        lblBG4.Text = Format(0, "#0.00")

        lblFTargetVal.Text = Format(0, "#0.00")
        lblFApprovedval.Text = Format(0, "#0.00")
        lblFDiffVal.Text = Format(0, "#0.00")

        lblBuyTargetVal.Text = Format(0, "#0.00")
        lblBuyAppVal.Text = Format(0, "#0.00")
        lblBuyerDiff.Text = Format(0, "#0.00")
    End Sub
    ''' <summary>
    ''' Records the approval state of the current cost sheet through the web service, then calls
    ''' Init. The flag, date and group come from the radio buttons. The factory and buyer prices
    ''' come from the approved-value labels, which are placed unquoted in the UPDATE, so their text
    ''' must be numeric.
    ''' </summary>
    Private Sub updateApproval()
        Dim strQry As String, Strsql As String, s As String
        Dim Strappdt As String = "Y"
        Dim Stdt As String = DtToYMD(Today)
        Dim Strgrp As String = "0"
        Dim objWoven As New WovenServ.WovenService
        Dim XmlDoc1 As String

        Try

            ' In a single-line If, both statements after Then depend on the condition. "Not
            ' approved" therefore sets flag N and the date 19000101 together. Otherwise the flag
            ' is Y with today's date in DtToYMD form.
            If RbtnNotApp.Checked = True Then Strappdt = "N" : Stdt = "19000101"
            ' The group is "1" to "4" for the checked group radio. It is "0" when "Not approved"
            ' is checked, and stays "0" if no radio is checked.
            If RbtnNotApp.Checked = True Then
                Strgrp = "0"
            ElseIf RbtnG1.Checked = True Then
                Strgrp = "1"
            ElseIf RbtnG2.Checked = True Then
                Strgrp = "2"
            ElseIf RbtnG3.Checked = True Then
                Strgrp = "3"
            ElseIf RbtnG4.Checked = True Then
                Strgrp = "4"
            End If
            ' A Tag that is empty or not numeric gives Val = 0. That stops the method before any
            ' query is built.
            If Val(Me.txtCostNo.Tag) = 0 Then MsgBox("Select  CostNo For Approval", MsgBoxStyle.Information, Text) : Exit Sub

            strQry = " update tblPreCostHdr set App_UserId = " & gblUserId & _
                        ",AppFlag = '" & Strappdt & "',AppDt= '" & Stdt & "',CnfGroup='" & Strgrp & "'" & _
                        " ,ArrivedPrice_Factory=" & Trim(lblFApprovedval.Text) & _
                        ",ArrivedPrice_Buyer=" & Trim(lblBuyAppVal.Text) & _
                        "  Where CostNo=" & Trim(Me.txtCostNo.Tag).ToString

            XmlDoc1 = objWoven.ExecuteQuery(strQry).OuterXml
            MsgBox(" Approval Done ", MsgBoxStyle.OkOnly + MsgBoxStyle.Information, Me.Text)

            ' Init runs only after ExecuteQuery has returned without throwing and the confirmation
            ' has been shown.
            Init()

        Catch ex As Exception

        End Try

    End Sub
    ''' <summary>
    ''' Asks for an amendment reason, then sends the cost number, reason and user name to
    ''' PreCostAmend. A non-empty returned string is shown as the amendment number.
    ''' </summary>
    Private Sub AmendmentSave()
        Dim objWoven As New WovenServ.WovenService
        Dim Str As String
        Dim Reason As String = "", Stramd As String
        Try
            ' InputBox returns "" both for blank input and for Cancel, so the prompt repeats until
            ' some text is entered. A reason made only of spaces is accepted, because the check
            ' compares only against "".
            Do
                Reason = InputBox("Enter Reason", "Reason")
                If Reason = "" Then
                    MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
                Else
                    Exit Do
                End If
            Loop
            ' No cost number is checked here. An unset Tag is passed as 0.
            Str = objWoven.PreCostAmend(Val(Me.txtCostNo.Tag), Reason, gblUserName)
            If Not Str.Length = 0 Then
                MsgBox("Amendment No : " & Str, MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub
    ''' <summary>
    ''' Follows the same reason prompt and result message as AmendmentSave, but sends the request to
    ''' FactoryCostAmend.
    ''' </summary>
    Private Sub FactoryAmendmentSave()
        Dim objWoven As New WovenServ.WovenService
        Dim Str As String
        Dim Reason As String = "", Stramd As String
        Try
            Do
                Reason = InputBox("Enter Reason", "Reason")
                If Reason = "" Then
                    MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Me.Text)
                Else
                    Exit Do
                End If
            Loop
            Str = objWoven.FactoryCostAmend(Val(Me.txtCostNo.Tag), Reason, gblUserName)
            ' An empty result produces no message. Str.Length would throw if the service returned
            ' Nothing, and the catch block would then show that error.
            If Not Str.Length = 0 Then
                MsgBox("Amendment No : " & Str, MsgBoxStyle.Information, Me.Text)
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

End Class
