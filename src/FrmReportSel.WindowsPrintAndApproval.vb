' These handlers fetch data through the WovenServ service, turn the returned XML into a DataSet
' with cnvtToDs, and then fill cost fields and a grid, run a report chosen by the form's Tag,
' change an order's status, or show an HTML buyer-approval list. GetPreVsPostData puts pre-cost
' targets into the shared Tar array, labels into Crieteria and post-cost actuals into Act.
' btnGraph_Click then fills the rest of Act from the grid and text boxes, using the Tar values
' loaded earlier. CmdWindowsPrint_Click routes on Me.Tag, and "BuyerApproval" runs
' GetBuyerCondition, GetBuyerAppDs and GetBuyerHTML before ShowReport.
Imports System
Imports System.Drawing.Printing
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.ComponentModel.Design
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Drawing.Printing.PrintDocument
Imports System.IO.Path
Imports System.ComponentModel.CategoryAttribute
Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form

    Public Sub GetPreVsPostData()
        ' The order id is kept in TxtOrderNo.Tag, and Val gives 0 when it is empty or not numeric,
        ' so the method stops here until an order is picked.
        If Val(TxtOrderNo.Tag) = 0 Then
            MsgBox("Please Select IPO No First !", MsgBoxStyle.Exclamation, Me.Text)
            Exit Sub
        End If

        Dim oWovenServ As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim ooData As WovenServ.SqlParameter
        Dim Params(0) As WovenServ.SqlParameter
        ooData = New WovenServ.SqlParameter
        Params(0) = ooData
        ooData.ParameterName = "@OrderID"
        ooData.Value = Val(TxtOrderNo.Tag)
        Try
            Dim sXML As String = oWovenServ.FillDatasetFromProcedure("sGetPreVsPost", Params).OuterXml
            If sXML Is Nothing Then
                MsgBox("Data InConsistent !", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            Dim x As New System.Xml.XmlDocument
            x.LoadXml(sXML)
            ds = cnvtToDs(x)

            If ds Is Nothing Then
                MsgBox("Data InConsistent !", MsgBoxStyle.Exclamation, Me.Text)
                Exit Sub
            End If

            ' The procedure returns tables in pairs, and the first cell of each even-indexed table
            ' names the table after it. For example, table 0 names table 1 and table 2 names table
            ' 3. This renaming is what lets the code below find "PreCost", "ProcessDtl",
            ' "otherDtl", "FabPostCost" and "TrimPostCost" by name, so the loop expects an even
            ' table count.
            For i As Integer = 0 To ds.Tables.Count - 1 Step 2
                ds.Tables(i + 1).TableName = ds.Tables(i).Rows(0).Item(0)
            Next i
            '---All Cost Head----
            Crieteria(0) = "Fabric Cost"
            Crieteria(1) = "Trim Cost"
            Crieteria(2) = "Process Cost"
            Crieteria(3) = "Misc Cost"
            Crieteria(4) = "Total Cost"

            ' Tar index i holds the cost for the label in Crieteria index i.
            With ds.Tables("PreCost").Rows(0)
                Tar(0) = .Item("FabricCost")
                Tar(1) = .Item("TrimCost")
                Tar(2) = .Item("ProcessCost")
                Tar(3) = .Item("OtherExp")
                Tar(4) = .Item("TotalCost")
            End With
            ' The combined box shows fabric, trim and process targets together, while misc cost
            ' goes in its own box.
            tbftp.Text = (Tar(0) + Tar(1) + Tar(2)).ToString
            tbOc.Text = Tar(3)
            '---Bind Process Dtl grid
            With ds.Tables("ProcessDtl")
                For i As Integer = 0 To .Rows.Count - 1
                    ' Grid rows start at 1, so table row i is written to grid row i+1, with the
                    ' process name in column 1 and the amount in column 2.
                    grddtl.Row = i + 1
                    grddtl.Col = 1 : grddtl.Text = .Rows(i).Item("ProcessName")
                    grddtl.Col = 2 : grddtl.Text = .Rows(i).Item("Amount")
                Next i
            End With
            '---- Bind Overhead
            With ds.Tables("otherDtl").Rows(0)
                tbOvrhd.Text = .Item("OverHeadPer")
                tbRej.Text = .Item("rejectionPer")
                tbIntr.Text = .Item("InterestPer")
                tbExp.Text = .Item("OthExp")
                tbfr.Text = .Item("Freight")
                tbpro.Text = .Item("ProfitPer")
                tbcom.Text = .Item("AgentComPer")
            End With

            ' Only fabric and trim actuals come from the service. Process, misc and total are
            ' zeroed here and filled later by btnGraph_Click.
            Act(0) = ds.Tables("FabPostCost").Rows(0)(0)
            Act(1) = ds.Tables("TrimPostCost").Rows(0)(0)
            Act(2) = 0
            Act(3) = 0
            Act(4) = 0
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub

    Private Sub btnGraph_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnGraph.Click
        Dim TotActFR As Double
        Dim i As Integer
        TotActFR = 0
        ' Sums column 2 over every grid row up to MaxRows. Blank or non-numeric cells count as 0
        ' through Val, so "50" and "" add up to 50.
        For i = 1 To grddtl.MaxRows
            grddtl.Row = i : grddtl.Col = 2
            TotActFR = TotActFR + Val(grddtl.Text)
        Next i
        Act(2) = TotActFR.ToString
        ' The combined box is recomputed with the actual process total from the grid in place of
        ' the process target.
        tbftp.Text = Tar(0) + Tar(1) + TotActFR
        Act(3) = Val(tbOc.Text)
        Act(4) = Val(tbgcost.Text)
    End Sub

    Sub CmdWindowsPrint_Click( _
    ByVal sender As Object, _
    ByVal e As System.EventArgs) Handles CmdWindowsPrint.Click
        ' Buyer approval returns before Rep_Validation, so it runs without that check.
        If Me.Tag = "BuyerApproval" Then
            Call BuyerApproval()
            Exit Sub
        End If

        Dim strQuery As String
        Dim sRes As String
        Dim oWovenServ As New WovenServ.WovenService

        If Rep_Validation() = False Then Exit Sub

        Select Case Me.Tag
            Case "CL" : Call CheckList(Trim(CStr(txtCompany.Tag)), Trim(CStr(txtBuyerName.Tag)), _
                        Val(TxtIpono.Text), Trim(CStr(TxtOrderNo.Tag)), Trim(TxtStyle.Text), _
                        Val(TxtOrderNo.Tag), Trim(CStr(TxtGarment.Tag)))
            Case "OrderReview" : Call Win_OrderReview(Val(TxtOrderNo.Tag), Val(TxtIpono.Text), Trim(TxtStyle.Text), ChkStyle.Checked)
            Case "Purchase Status of IPONO" : Call Win_PurchaseStatuts_OrderWise(Val(TxtOrderNo.Tag))
            Case "ORDCON" : Call OrdConfRptWORD(CInt(Val(TxtIpono.Text)))
            Case "CE" : Call Win_CostEstimation(Val(TxtOrderNo.Tag))
            ' Marks the order closed through a direct update. The reply is checked for an "Error"
            ' table before the form is cleared.
            Case "OC" : strQuery = "Update tblOrderDtl set Closed  = 'Y' " & _
                                    " Where OrderId = " & Val(TxtOrderNo.Tag) & ""
                        sRes = oWovenServ.ExecuteQuery(strQuery).OuterXml
                        Dim xRes As New System.Xml.XmlDocument
                        xRes.LoadXml(sRes)
                        Dim dsRes As DataSet = cnvtToDs(xRes)
                        If dsRes IsNot Nothing AndAlso dsRes.Tables.Contains("Error") Then
                            MsgBox(dsRes.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text)
                            Exit Sub
                        End If
                        MsgBox("Order Closed", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Order Closing")
                        Call Clear()
            Case "PP" : Call Win_PurchasePlanning(Val(TxtIpono.Text), "PP")
            Case "PPS" : Call Win_PurchasePlanningNew(Val(TxtIpono.Text), "PPS")
            Case "RAW" : Call Win_RawMaterial(Trim(CStr(txtCompany.Tag)), Trim(CStr(txtBuyerName.Tag)), Val(TxtIpono.Text), Trim(CStr(TxtOrderNo.Tag)), Trim(TxtStyle.Text), Val(TxtOrderNo.Tag), Trim(CStr(TxtGarment.Tag)))
            Case "ProdPlanStatus" : Call Win_ProductionPlaningReport(TxtOrderNo.Text, Val(TxtOrderNo.Tag), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)
            Case "ProdPlan" : Call Win_ProdPlaningReport(TxtOrderNo.Text, Val(TxtOrderNo.Tag), txtCompany.Text, TxtIpono.Text, txtBuyerName.Text, strsd, strdt, TxtStyle.Text, TxtGarment.Text)
            Case "OrderCancel" : strQuery = "Update tblOrderDtl set Cancelled  = 'Y' " & _
                                    " Where OrderId = " & Val(TxtOrderNo.Tag) & ""
                        sRes = oWovenServ.ExecuteQuery(strQuery).OuterXml
                        MsgBox("Order Cancelled", MsgBoxStyle.Information + MsgBoxStyle.OkOnly, "Order Cancelling")
                        Call Clear()
            Case "OCR" : Call WOrdConfRpt(Val(TxtOrderNo.Tag))
            Case "OrdRecon" : Call OrderRecon()
        End Select
    End Sub

    ''' <summary>
    ''' The company, buyer and order clauses each replace the earlier text instead of adding to it,
    ''' so only the last non-zero one is kept. For example, with both a company and an order chosen,
    ''' only the OrderNo clause is used. Single quotes in the order number are doubled.
    ''' </summary>
    Private Function GetBuyerCondition() As String
        GetBuyerCondition = ""
        If Val(txtCompany.Tag) <> 0 Then GetBuyerCondition = " and CompanyId = " & Me.txtCompany.Tag
        If Val(txtBuyerName.Tag) <> 0 Then GetBuyerCondition = " and BuyerId = " & Me.txtBuyerName.Tag
        If Val(TxtOrderNo.Tag) <> 0 Then GetBuyerCondition = " and OrderNo = '" & Replace(Me.TxtOrderNo.Text, "'", "''") & "'"

        If rbtnApproved.Checked Then
            GetBuyerCondition += " and Approved = 'Y' "
        ElseIf rbtnNonApproved.Checked Then
            GetBuyerCondition += " and Approved = 'N' "
        End If

        ' A Completed filter is always added, either Y or N, so completed and open rows never
        ' appear together.
        If ChkClose.Checked = True Then
            GetBuyerCondition += " and Completed = 'Y' "
        Else
            GetBuyerCondition += " and Completed = 'N' "
        End If
    End Function

    Private Function GetBuyerAppDs(ByVal Condition As String) As DataSet
        Dim Query As String
        Dim x As New System.Xml.XmlDocument
        Dim sXML As String
        Dim oWovenServ As New WovenServ.WovenService
        Dim ds As New DataSet
        ' The condition is appended after "where 1=1", so it must start with " and". Approval
        ' shows Yes for 'Y', No for 'N' and X for anything else.
        Query = " select CriticalId as CriticalNo,OrderNo,Style,ShCode,SampleType as [Sample]," &
        "DCritDt as Critical,DDueDt as Due,DSendDt as Submit, case Approved when 'Y' then 'Yes' when 'N' then 'No' else 'X' end as Approval, " & _
        "Remarks from VCriticalPath where 1=1 " & Condition & " order by CriticalId Desc,ShCode "
        sXML = oWovenServ.FillDatasetFromQuery(Query, Nothing).OuterXml
        x.LoadXml(sXML)
        ds = cnvtToDs(x)
        Return ds
    End Function

    Private Function BuyerApproval()
        Dim ds As New DataSet
        Dim Condition As String
        Dim HTML As String
        Try
            Condition = GetBuyerCondition()
            ds = GetBuyerAppDs(Condition)
            ' A service failure comes back as an "Error" table, and a DataSet with no tables means
            ' the query found nothing. Both cases stop before any HTML is built.
            If ds.Tables.Contains("Error") Then
                MsgBox(ds.Tables("Error").Rows(0)("Message"), MsgBoxStyle.Critical, Me.Text)
                Exit Function
            ElseIf ds.Tables.Count = 0 Then
                MsgBox("Records not Found", MsgBoxStyle.Information, Me.Text)
                Exit Function
            End If
            HTML = GetBuyerHTML(ds)
            ShowReport(HTML)
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Function

End Class
