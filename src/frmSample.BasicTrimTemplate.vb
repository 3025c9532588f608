' Lets the user pick a basic trim template for the chosen buyer and division, then loads that
' template's trim lines into grdTrimDetails. BasicTemplateHelp checks both selections, builds an
' extra filter and opens the template search. When a template is picked, it stores the template's
' name and id on TextBoxTemplateName and calls RetrieveTemplate. RetrieveTemplate runs a stored
' procedure through the web service, fills the form-level DS, writes one grid row per detail row
' and then calls TrimCalAmount.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports System.Data
Imports Microsoft.VisualBasic
Imports System.Data.SqlClient


Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

    Private Sub BasicTemplateHelp()
        Dim objGblSearch As clsGblSearch
        Dim lstrAddCondition As String
        Dim rs As clsGblSearch.BASICTEMPLATE_TYPE

        Try

            ' Tag holds the selected buyer id, and Val gives 0 for an empty or non-numeric Tag,
            ' which counts as no buyer selected.
            If Val(txtBuyer.Tag) = 0 Then
                MsgBox("Select the Buyer", MsgBoxStyle.Information, Me.Text)
                txtBuyer.Focus()
                Exit Sub
            End If
            ' The condition starts as Nothing, which joins as an empty string, so buyer 12 and
            ' division 3 give " and B.BuyerId=12 and DeptId=3".
            lstrAddCondition = lstrAddCondition & " and B.BuyerId=" & Val(txtBuyer.Tag)

            If Val(TextBoxDivision.Tag) = 0 Then
                MsgBox("Select the Division", MsgBoxStyle.Information, Me.Text)
                TextBoxDivision.Focus()
                Exit Sub
            End If
            lstrAddCondition = lstrAddCondition & " and DeptId=" & Val(TextBoxDivision.Tag)


            objGblSearch = New clsGblSearch
            rs = New clsGblSearch.BASICTEMPLATE_TYPE
            rs = objGblSearch.BASICTEMPLATE_HELP(Trim(TextBoxTemplateName.Text), "Basic Template Help", lstrAddCondition)
            ' The name, id and grid are changed only when Ret comes back true.
            If rs.Ret Then
                TextBoxTemplateName.Text = Trim(rs.TemplateName)
                TextBoxTemplateName.Tag = Val(rs.TemplateId)
                RetrieveTemplate(Val(TextBoxTemplateName.Tag))
            End If
            objGblSearch = Nothing
            rs = Nothing
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub
    Private Function RetrieveTemplate(ByVal lngTemplateId As Long)
        Dim objService As WovenServ.WovenService
        Dim params(0) As WovenServ.SqlParameter
        Dim prmstr As WovenServ.SqlParameter
        Dim objXmlDoc As New XmlDocument


        Dim strSST As String
        objService = New WovenServ.WovenService
        prmstr = New WovenServ.SqlParameter

        Try


            prmstr.DbType = WovenServ.DbType.Int64
            prmstr.ParameterName = "@Basic_Trim_Template_id"
            prmstr.Value = lngTemplateId
            params(0) = prmstr
            strSST = objService.FillDatasetFromProcedure("USP_BasicTrim_Template_Edit ", params).OuterXml
            objXmlDoc.LoadXml(strSST)
            DS = cnvtToDs(objXmlDoc)
            ' Both the first and second tables must have rows, but only the second is written to
            ' the grid.
            If DS.Tables.Count = 0 Then Exit Function
            If DS.Tables(0).Rows.Count = 0 Then Exit Function
            If DS.Tables(1).Rows.Count = 0 Then Exit Function


            ' Grid rows are 1-based, so data row intCount goes to grid row intCount + 1.
            grdTrimDetails.MaxRows = DS.Tables(1).Rows.Count
            Dim intCount As Integer
            For intCount = 0 To DS.Tables(1).Rows.Count - 1


                With grdTrimDetails

                    .Row = intCount + 1
                    .Col = 1
                    .Text = 1

                    .Col = 2
                    .Text = Trim(DS.Tables(1).Rows(intCount).Item("ItemDesc"))
                    ' CellTag keeps the id behind the shown text, here the TrimId and in column 7
                    ' the consumption UOM id.
                    .CellTag = Val(DS.Tables(1).Rows(intCount).Item("TrimId"))


                    .Col = 5
                    .Text = 1


                    .Col = 6
                    ' The "#0.000" format gives 2.5 as "2.500" and 0.12345 as "0.123".
                    .Text = Format(Val(DS.Tables(1).Rows(intCount).Item("Consumption")), "#0.000")

                    .Col = 7
                    .Text = Trim(DS.Tables(1).Rows(intCount).Item("ConsumptionUOMCode"))
                    .CellTag = Val(DS.Tables(1).Rows(intCount).Item("Consumption_UomId"))


                    .Col = 9
                    .Text = Format(Val(DS.Tables(1).Rows(intCount).Item("Consumption")), "#0.000")

                    .Col = 11
                    .Text = 0


                    .Col = 12
                    .Text = Trim(DS.Tables(1).Rows(intCount).Item("Source"))

                End With
            Next intCount
            ' Amounts are recalculated only after every row is filled, and this is skipped on any
            ' early exit above.
            TrimCalAmount()

        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Function
End Class
