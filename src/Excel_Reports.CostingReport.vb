Partial Public Class Excel_Reports
    ''' <summary>
    ''' The cost sheet in Excel (Request Prn › Pre/Factory Costing Print, format Excel): the costing
    ''' that the print has just written to C:\XmlData\PreCostingPrint.Xml, its heading with the
    ''' amendment text, the group totals, and the fabric and trim totals when asked for. A
    ''' password, when given, protects the sheet.
    ''' </summary>
    Public Sub CostingReport(ByVal StrPassword As String, ByVal StrAmend As String, ByVal BoolFabric As Boolean, ByVal BoolTrim As Boolean)
        Dim ds As New DataSet
        ds.ReadXml("C:\XmlData\PreCostingPrint.Xml")
        Xl = New Excel.Application
        XLWB = Xl.Workbooks.Add
        XLWS = XLWB.ActiveSheet
        XLWS.Name = "Cost Sheet"
        With ds.Tables(0).Rows(0)
            XLWS.Cells(1, 1) = "Cost Sheet No : " & .Item("CostSno")
            XLWS.Cells(1, 1).Font.Bold = True
            XLWS.Cells(2, 1) = StrAmend
            XLWS.Cells(3, 1) = "Buyer" : XLWS.Cells(3, 2) = .Item("Buyer")
            XLWS.Cells(4, 1) = "Style" : XLWS.Cells(4, 2) = .Item("Style")
            XLWS.Cells(5, 1) = "Garment" : XLWS.Cells(5, 2) = .Item("Garment")
            XLWS.Cells(6, 1) = "Season" : XLWS.Cells(6, 2) = .Item("Season")
            XLWS.Cells(7, 1) = "Qty" : XLWS.Cells(7, 2) = .Item("Qty")
            XLWS.Cells(9, 1) = "Group"
            XLWS.Cells(9, 2) = "Main Fabric"
            XLWS.Cells(9, 3) = "Fabric Cost"
            For Group As Integer = 1 To 4
                XLWS.Cells(9 + Group, 1) = "Group" & Group
                XLWS.Cells(9 + Group, 2) = ds.Tables(4).Rows(0).Item("Group" & Group)
                XLWS.Cells(9 + Group, 3) = .Item("Group" & Group & "_FNTotal")
            Next
            XLWS.Cells(15, 1) = "Buyer Price" : XLWS.Cells(15, 2) = .Item("ArrivedPrice_Buyer")
            XLWS.Cells(16, 1) = "Factory Price" : XLWS.Cells(16, 2) = .Item("ArrivedPrice_Factory")
        End With
        If BoolFabric Then
            XLWS.Cells(18, 1) = "Fabric" : XLWS.Cells(18, 2) = ds.Tables(1).Rows(0).Item("FabricCost")
        End If
        If BoolTrim Then
            XLWS.Cells(19, 1) = "Trims" : XLWS.Cells(19, 2) = ds.Tables(2).Rows(0).Item("TrimCost")
        End If
        If Len(StrPassword) > 0 Then XLWS.Protect(StrPassword, True, True, True, True)
        Xl.Visible = True
    End Sub
End Class
