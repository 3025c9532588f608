Option Strict Off
Option Explicit On
Imports System
Imports System.text
Imports Microsoft.VisualBasic.Compatibility
Imports Excel = Microsoft.Office.Interop.Excel
Imports System.Web.UI
Imports System.Data.SqlClient
Imports System.Math
Partial Public Class frmSampDetails
    Inherits System.Windows.Forms.Form

#Region "SampleStatusReport"

    ''' <summary>
    ''' Turns the form's filter fields into a SQL condition string, runs the stored procedure
    ''' SampleStatusRdlcReport with it, and hands the resulting DataSet to the two-argument
    ''' SampleStatusReport overload. Each lookup box holds its selected id or id list in Tag and its
    ''' caption in Text. The captions go into strHeader for the report heading. Ds and strHeader are
    ''' form-level, so they stay set after this call.
    ''' </summary>
    Private Function SampleStatusReport()
        Dim strBuyer As String
        Dim strName As String
        Dim strStyle As String
        Dim strSampleType As String
        Dim strGarment As String
        Dim strMerchandiser As String
        Dim strProgram As String
        Dim strSeason As String
        Ds = New DataSet

        Dim strCondition As String
        Dim strCond As String
        Dim objWovenDS As New WovenServ.WovenService()
        strCond = ""

        Dim Param As WovenServ.SqlParameter
        Dim ParamCond As WovenServ.SqlParameter
        Dim [ParamArray]() As WovenServ.SqlParameter

        Dim Sql As String
        Dim oXmlDoc As Xml.XmlDataDocument
        Dim strProcName As String
        Try
            ' A filter is added only when its Tag parses to a positive number, so an unselected
            ' box adds nothing. Every piece starts with "and", making the result a run of extra
            ' criteria rather than a full WHERE clause.
            If Val(txtCompany.Tag) > 0 Then
                strCondition = strCondition & " and  CompId = " & Val(txtCompany.Tag)
                strName = Trim(txtCompany.Text)

            End If
            If Val(txtBuyer.Tag) > 0 Then
                strCondition = strCondition & " and  BuyerId = " & Val(txtBuyer.Tag)
                strBuyer = Trim(txtBuyer.Text)
            End If
            ' The user's buyer list is added on every run, even when a single buyer is chosen. It
            ' is placed directly after "in", so it must already be a parenthesised list.
            strCondition = strCondition & " and BuyerId in " & gblUserDet.strBuyerIds
            If Val(txtGarment.Tag) > 0 Then
                strCondition = strCondition & " and  GarmentId = " & Val(txtGarment.Tag)
                strGarment = Trim(txtGarment.Text)
            End If
            If Val(txtMerchandiser.Tag) > 0 Then
                strCondition = strCondition & " and  UserId = " & Val(txtMerchandiser.Tag)
                strMerchandiser = Trim(txtMerchandiser.Text)
            End If
            ' For the multi-value boxes the visible text decides whether to filter, while the Tag
            ' supplies the values placed inside in(...).
            If Len(txtProgramRef.Text) > 0 Then
                strCondition = strCondition & " and  Purpose in(" & Trim(txtProgramRef.Tag) & ")"
                strProgram = Trim(txtProgramRef.Text)
            End If
            If Len(txtStyle.Text) > 0 Then
                strCondition = strCondition & " and  Style in(" & Trim(txtStyle.Tag) & ")"
                strStyle = Trim(txtStyle.Text)
            End If
            If Val(txtDivision.Tag) > 0 Then
                strCondition = strCondition & " and DivId=" & Val(Me.txtDivision.Tag)
            End If
            If Len(TextBoxSampleType.Text) > 0 Then
                strCondition = strCondition & " and  SampleType in(" & Trim(TextBoxSampleType.Tag) & ")"
                strSampleType = Trim(TextBoxSampleType.Text)
            End If

            If Val(txtSeason.Tag) > 0 Then
                strCondition = strCondition & " and  SeasonId = " & Val(txtSeason.Tag)
                strSeason = Trim(txtSeason.Text)
            End If
            ' Dates are written day-first with the invariant culture and read back on the server
            ' with style 103, so the range does not depend on the client's regional settings. "On"
            ' uses the from-date for both ends, a single-day range. The other options run from the
            ' from-date to the to-date, and with none checked no date filter is added.
            If RadOn.Checked = True Then
                strCondition = strCondition & " And SampDate between Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                strCondition = strCondition & " And Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
            ElseIf RadMonthtoDate.Checked = True Then
                strCondition = strCondition & " And SampDate between Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                strCondition = strCondition & " And Convert(Datetime,'" & dtptoDate.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
            ElseIf RadFullYear.Checked = True Then
                strCondition = strCondition & " And SampDate between Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                strCondition = strCondition & " And Convert(Datetime,'" & dtptoDate.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
            ElseIf RadCustom.Checked = True Then
                strCondition = strCondition & " And SampDate between Convert(Datetime,'" & DtpFromDt.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
                strCondition = strCondition & " And Convert(Datetime,'" & dtptoDate.Value.ToString("dd/MM/yyyy", Globalization.CultureInfo.InvariantCulture) & "',103)"
            End If
            ' Index 1 keeps approved samples and index 2 unapproved ones. Any other selection adds
            ' no approval filter.
            If ComboBoxApprovalStatus.SelectedIndex = 1 Then
                strCondition = strCondition + " And Approved='Y'"
            ElseIf ComboBoxApprovalStatus.SelectedIndex = 2 Then
                strCondition = strCondition + " And Approved='N'"
            End If
            Param = New WovenServ.SqlParameter
            ParamCond = New WovenServ.SqlParameter
            oXmlDoc = New Xml.XmlDataDocument

            Param.ParameterName = "@StrCond"
            Param.DbType = WovenServ.DbType.String

            ' Sends an empty string instead of Nothing when no condition was built.
            If IsNothing(strCondition) Then
                Param.Value = ""
            Else
                Param.Value = strCondition

            End If

            ParamCond.ParameterName = "@WithImage"
            ParamCond.DbType = WovenServ.DbType.Int32
            ' The checkbox is passed as 1 or 0 in the integer @WithImage parameter.
            If CheckBoxWithImage.Checked = True Then
                ParamCond.Value = 1
            Else
                ParamCond.Value = 0
            End If
            ReDim [ParamArray](1)
            [ParamArray](0) = Param
            [ParamArray](1) = ParamCond


            ' Both parameters travel in one array in this order, and the service returns the
            ' procedure's DataSet.
            Ds = objWovenDS.ReturnDatasetFromProcedure("SampleStatusRdlcReport", [ParamArray])
            Try

                ' A missing table and an empty first table are handled alike: the user is told,
                ' the grid is emptied, and the method returns before strHeader is touched.
                If Ds.Tables.Count = 0 Then 'First Negative side
                    System.Windows.Forms.MessageBox.Show("Records Not Found", Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    Me.grdDetails.MaxRows = 0
                    Exit Function
                ElseIf Ds.Tables(0).Rows.Count = 0 Then 'Second Negative side
                    System.Windows.Forms.MessageBox.Show("Records Not Found", Me.Text, System.Windows.Forms.MessageBoxButtons.OK, System.Windows.Forms.MessageBoxIcon.Information)
                    Me.grdDetails.MaxRows = 0
                    Exit Function
                Else
                    ' Nine entries: the title, then the company, buyer, garment, merchandiser,
                    ' program, style and season captions (Nothing where that filter was not set),
                    ' and last the colour checkbox state.
                    ReDim strHeader(8)
                    strHeader(0) = "SampleStatusReport"
                    strHeader(1) = strName
                    strHeader(2) = strBuyer
                    strHeader(3) = strGarment
                    strHeader(4) = strMerchandiser
                    strHeader(5) = strProgram
                    strHeader(6) = strStyle
                    strHeader(7) = strSeason
                    strHeader(8) = ChkColor.Checked
                    SampleStatusReport(Ds, ChkColor.Checked)


                End If
            Catch ex As Exception
                ' Errors from the checks or the overload only produce a message. The outer handler
                ' does the same for errors while building the condition or calling the service.
                MsgBox(ex.Message, MsgBoxStyle.Critical, " Sample Status Report")
            End Try 'Negative Side End
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, " Sample Status Report")
        End Try
    End Function
#End Region
End Class
