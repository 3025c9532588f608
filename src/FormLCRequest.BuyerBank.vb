' Lets the user pick a buyer on the LC request form and fills the supplier box from that buyer's
' account row in TBLGENMST. Return or F2 in the buyer box, or a click on its label, opens the
' buyer search. The chosen buyer's id goes into the box's Tag and drives the lookup. A Tag of 0
' means no buyer is chosen.
Imports system.Data.SqlClient
Imports System.io

Partial Public Class FormLCRequest
    Inherits System.Windows.Forms.Form

#Region "Windows Form Designer generated code "

#End Region

    ''' <summary>
    ''' Runs the query through the web service and parses the returned XML into a DataSet. The
    ''' supplier box is cleared to empty text and Tag 0 first, so it stays cleared when no table or
    ''' row comes back.
    ''' </summary>
    Private Function GetBuyerBank(ByVal BuyerId As Long) As Boolean
        Dim Ds As New DataSet
        Dim StrSql As String
        Dim Str As String
        Dim Service As New WovenServ.WovenService()
        StrSql = " SELECT Top 1 ACCID,ACCNAME  FROM TBLGENMST WHERE 1=1 AND ACCTYPE='B' AND TYPE='Buyer' And Accid=" & BuyerId
        Str = Service.ExecuteQuery(StrSql).OuterXml
        Ds = GetDataSet(Str, "")
        TextBoxSupplier.Text = ""
        TextBoxSupplier.Tag = 0
        If Ds.Tables.Count = 0 Then
            Exit Function
        ElseIf Ds.Tables(0).Rows.Count = 0 Then
            Exit Function
        End If
        TextBoxSupplier.Text = Trim(Ds.Tables(0).Rows(0)("ACCNAME"))
        TextBoxSupplier.Tag = Trim(Ds.Tables(0).Rows(0)("ACCID"))
    End Function

    Private Sub BuyerHelp()
        Dim BuyerType As clsGblSearch.BuyerType
        Dim BuyerHelpDef As clsGblSearch
        ' The search opens only while no buyer id is stored in the Tag.
        If Val(TextBoxBuyer.Tag) <> 0 Then Exit Sub
        BuyerHelpDef = New clsGblSearch
        BuyerType = New clsGblSearch.BuyerType
        BuyerType = BuyerHelpDef.BuyerHelp(Trim(TextBoxBuyer.Text), False, 0)
        If BuyerType.Ret = True Then
            TextBoxBuyer.Text = Trim(BuyerType.Buyer)
            TextBoxBuyer.Tag = Val(BuyerType.BuyerId)
            GetBuyerBank(CLng(Val(TextBoxBuyer.Tag)))
        End If
    End Sub

    Private Sub TextBoxBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            BuyerHelp()
        End If
    End Sub

    Private Sub TextBoxBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        If Trim(TextBoxBuyer.Text) = "" Then
            TextBoxBuyer.Tag = 0
            ' Setting MaxRows to 0 first drops every existing row before the grid is set back to
            ' COLMODEOFSHIPMENT rows.
            GridLCRequest.MaxRows = 0
            GridLCRequest.MaxRows = COLMODEOFSHIPMENT
        End If
    End Sub

    Private Sub LabelBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        ' A synthetic F2 press sends the label click down the same search path as the key.
        Dim k As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxBuyer_KeyDown(sender, k)
    End Sub
   
    Private Sub GridLCRequest_Advance(ByVal sender As Object, ByVal e As AxFPUSpreadADO._DSpreadEvents_AdvanceEvent) Handles GridLCRequest.Advance

    End Sub
End Class
