' Builds the booked-order style reports for the filter form. The two report functions get a
' two-part condition from GetCondition with an "O." prefix and fetch a DataSet. They stop with a
' message when the DataSet has an "Error" table, has no tables or has no rows in its first table.
' Otherwise they render HTML with one of two formatters, chosen by a checkbox, and pass it to
' ShowRep. RDLCPrint instead binds the first table of a given DataSet to a local RDLC file and
' sends ten filter values as report parameters.
Imports Microsoft.Reporting.WinForms
Imports System.Drawing.Printing

Partial Public Class frmFilters
    Inherits System.Windows.Forms.Form

#Region "Form Events"

#Region "Booked Orders"
    Private Function BookedOrderReportStyle()
        Try
            Dim DS As New DataSet
            Dim Cond() As String
            ' Cond(0) and Cond(1) go to the data query, while the whole array also goes to the
            ' HTML formatter.
            Cond = GetCondition("O.")

            DS = GetBookedDSStyle(Cond(0), Cond(1))
            ' The Error table is checked first because a DataSet holding only that table would
            ' pass both emptiness checks and be formatted as if it were data.
            If DS.Tables.Contains("Error") = True Then
                MsgBox(DS.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            ' Tables.Count is tested before Tables(0) is read, because indexing an empty
            ' collection would throw and end in the generic catch message.
            If DS.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If

            Dim strHTML As String
            ' The supress checkbox picks PrintHTMLstyle, and otherwise PrintHTMLstyle1 is used;
            ' both get the same DataSet and condition array.
            If supress.Checked = True Then
                strHTML = PrintHTMLstyle(DS, Cond)
                ShowRep(strHTML)
            Else
                strHTML = PrintHTMLstyle1(DS, Cond)
                ShowRep(strHTML)
            End If
        Catch ex As Exception
            ' The exception text is appended directly after the period, with no space between
            ' them.
            MsgBox("Unable to prepare document." & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Repeats the emptiness checks but not the Error-table check, so the caller must pass a
    ''' DataSet whose first table holds the report rows.
    ''' </summary>
    Private Sub RDLCPrint(ByVal DS As DataSet)
        If DS.Tables.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        If DS.Tables(0).Rows.Count = 0 Then
            MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If

        Dim frmRDLC As New frmRDLCReportViewer

        Dim ReportPath As String
        ' The path is resolved from Application.StartupPath, so the RDLC folder must sit beside
        ' the executable.
        ReportPath = Application.StartupPath & "\RDLC\BookedOrderReport.rdlc"

        frmRDLC.ReportViewer1.LocalReport.ReportPath = ReportPath

        ' Every parameter gets exactly one value. A blank text box sends an empty string, so a
        ' blank txtCompany yields Company = "".
        Dim ParamCompany As New ReportParameter
        ParamCompany.Name = "Company"
        If Len(txtCompany.Text) > 0 Then
            ParamCompany.Values.Add(txtCompany.Text)
        Else
            ParamCompany.Values.Add("")
        End If

        Dim ParamBuyerGroup As New ReportParameter
        ParamBuyerGroup.Name = "BuyerGroup"
        If Len(txtBGroup.Text) > 0 Then
            ParamBuyerGroup.Values.Add(txtBGroup.Text)
        Else
            ParamBuyerGroup.Values.Add("")
        End If

        Dim ParamBuyer As New ReportParameter
        ParamBuyer.Name = "Buyer"
        If Len(txtBuyer.Text) > 0 Then
            ParamBuyer.Values.Add(txtBuyer.Text)
        Else
            ParamBuyer.Values.Add("")
        End If

        Dim ParamSeason As New ReportParameter
        ParamSeason.Name = "Season"
        If Len(txtSeason.Text) > 0 Then
            ParamSeason.Values.Add(txtSeason.Text)
        Else
            ParamSeason.Values.Add("")
        End If
        Dim ParamIpoNo As New ReportParameter
        ParamIpoNo.Name = "IpoNo"
        If Len(txtIPONO.Text) > 0 Then
            ParamIpoNo.Values.Add(txtIPONO.Text)
        Else
            ParamIpoNo.Values.Add("")
        End If

        Dim ParamStyle As New ReportParameter
        ParamStyle.Name = "Style"
        If Len(txtStyle.Text) > 0 Then
            ParamStyle.Values.Add(txtStyle.Text)
        Else
            ParamStyle.Values.Add("")
        End If
        Dim ParamDivision As New ReportParameter
        ParamDivision.Name = "Division"
        ' Division tests SelectedIndex rather than text length. Index 0 counts as no filter and
        ' sends "". Any other index, including -1 when nothing is selected, sends the displayed
        ' text.
        If CboDiv.SelectedIndex <> 0 Then
            ParamDivision.Values.Add(CboDiv.Text)
        Else
            ParamDivision.Values.Add("")
        End If

        Dim ParamGarment As New ReportParameter
        ParamGarment.Name = "Garment"
        If Len(txtGarment.Text) > 0 Then
            ParamGarment.Values.Add(txtGarment.Text)
        Else
            ParamGarment.Values.Add("")
        End If

        Dim ParamCountry As New ReportParameter
        ParamCountry.Name = "Country"
        If Len(txtCountry.Text) > 0 Then
            ParamCountry.Values.Add(txtCountry.Text)
        Else
            ParamCountry.Values.Add("")
        End If


        Dim ParamType As New ReportParameter
        ParamType.Name = "Type"
        If Len(cboType.Text) > 0 Then
            ParamType.Values.Add(cboType.Text)
        Else
            ParamType.Values.Add("")
        End If
        ' Each parameter name must match one declared in BookedOrderReport.rdlc, or SetParameters
        ' will fail.
        Dim myParameters As New List(Of ReportParameter)

        myParameters.Add(ParamCompany)
        myParameters.Add(ParamBuyerGroup)
        myParameters.Add(ParamBuyer)
        myParameters.Add(ParamSeason)
        myParameters.Add(ParamIpoNo)
        myParameters.Add(ParamStyle)
        myParameters.Add(ParamDivision)
        myParameters.Add(ParamGarment)
        myParameters.Add(ParamCountry)
        myParameters.Add(ParamType)

        ' Only the first table is bound, under the dataset name the report expects.
        frmRDLC.ReportViewer1.LocalReport.DataSources.Add(New Microsoft.Reporting.WinForms.ReportDataSource("BookedOrderReport_Dataset_USP_BookedOrderStyle", DS.Tables(0)))

        ' Parameters are set after the report path, because the path is needed to resolve the
        ' declared parameters.
        frmRDLC.ReportViewer1.LocalReport.SetParameters(myParameters)
        frmRDLC.ShowInTaskbar = True

        frmRDLC.ReportViewer1.SetDisplayMode(Microsoft.Reporting.WinForms.DisplayMode.PrintLayout)
        frmRDLC.ReportViewer1.ZoomPercent = 100
        ' The report renders before the viewer is shown, and Show is non-modal, so this method
        ' returns while the viewer stays open.
        frmRDLC.ReportViewer1.RefreshReport()
        frmRDLC.Show()

    End Sub
    ''' <summary>
    ''' Same flow as BookedOrderReportStyle, but it queries GetBookedDSStyleOnly and calls ShowRep
    ''' once after the branch.
    ''' </summary>
    Private Function BookedOrderReportStyleOnly()
        Try
            Dim DS As New DataSet
            Dim Cond() As String
            Cond = GetCondition("O.")

            DS = GetBookedDSStyleOnly(Cond(0), Cond(1))

            If DS.Tables.Contains("Error") = True Then
                MsgBox(DS.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text)
                Exit Function
            End If
            If DS.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            If DS.Tables(0).Rows.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If

            Dim strHTML As String
            ' This branch reads chkSuppress, not the supress checkbox used by
            ' BookedOrderReportStyle.
            If chkSuppress.Checked = True Then
                strHTML = PrintHTMLstyle(DS, Cond)
            Else
                strHTML = PrintHTMLstyle1(DS, Cond)
            End If

            ShowRep(strHTML)

        Catch ex As Exception
            MsgBox("Unable to prepare document." & ex.Message, MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End Try

    End Function
#End Region
#End Region

End Class
