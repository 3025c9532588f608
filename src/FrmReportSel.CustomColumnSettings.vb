' Saves the user's report column choices from a custom-settings panel, and handles order-number
' lookup when the form's Tag is "BuyerApproval". The link label opens the panel, and OK hides it
' and writes the checked states of six checked list boxes to Settings.xml as a fabric row and a
' trim row. Clicking the order label, or pressing F2/Enter while the order box has no selection,
' calls CritHelp. Blanking the order box clears the related fields and tags so another lookup can
' start.
Partial Public Class FrmReportSel
  Inherits System.Windows.Forms.Form

#Region "Structures"
  ''' <summary>
  ''' Holds one order's descriptive text, its numeric IDs and quantities, and a Ret flag.
  ''' </summary>
  Public Structure IPONO
    Dim Ret As Boolean
    Dim Company, Buyer As String
    Dim Ipono, Orderid As Integer
    Dim OrderNo, Style, Article As String
    Dim Garment As String
    Dim GarmentId As Integer
    Dim Season As String
    Dim SeasonID, CompanyID, BuyerID As Integer
    Dim country As String
    Dim CountryID As Integer
    Dim OrderDt As String
    Dim WoQty As Double
    Dim FabSpec As String
    Dim TrimSpec As String
    Dim Qty As Double
    Dim GarmentType, IPODt, ShipDate, FacDelDate As String
  End Structure
#End Region

  ''' <summary>
  ''' Hides the panel before writing, so the choices are stored as the panel is closed.
  ''' </summary>
  Private Sub BtnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnOk.Click
    PnlCustom.Visible = False
    Save()
  End Sub

  ''' <summary>
  ''' Builds a one-table DataSet in which each row is a flat boolean array and the last column,
  ''' Type, tags the row. Each file write replaces the previous settings.
  ''' </summary>
  Private Sub Save()
    Dim ds As New DataSet
    Dim dt As New DataTable
    With dt
      .Columns.Add("Zero", Type.GetType("System.Boolean"))
      .Columns.Add("One", Type.GetType("System.Boolean"))
      .Columns.Add("Two", Type.GetType("System.Boolean"))
      .Columns.Add("Three", Type.GetType("System.Boolean"))
      .Columns.Add("Four", Type.GetType("System.Boolean"))
      .Columns.Add("Five", Type.GetType("System.Boolean"))
      .Columns.Add("Six", Type.GetType("System.Boolean"))
      .Columns.Add("Seven", Type.GetType("System.Boolean"))
      .Columns.Add("Eight", Type.GetType("System.Boolean"))
      .Columns.Add("Nine", Type.GetType("System.Boolean"))
      .Columns.Add("Ten", Type.GetType("System.Boolean"))
      .Columns.Add("Eleven", Type.GetType("System.Boolean"))
      .Columns.Add("Twelve", Type.GetType("System.Boolean"))
      .Columns.Add("Thirteen", Type.GetType("System.Boolean"))
      .Columns.Add("Fourteen", Type.GetType("System.Boolean"))
      .Columns.Add("Sixteen", Type.GetType("System.Boolean"))
      .Columns.Add("Seventeen", Type.GetType("System.Boolean"))
      .Columns.Add("Eighteen", Type.GetType("System.Boolean"))
      .Columns.Add("Ninteen", Type.GetType("System.Boolean"))
      .Columns.Add("Twenty", Type.GetType("System.Boolean"))
      .Columns.Add("Type", Type.GetType("System.String"))
    End With

    ds.Tables.Add(dt)

    Dim dr As DataRow
    dr = ds.Tables(0).NewRow()


    ' Fabric, plan and actual boxes are packed one after another. With 5 fabric and 4 plan items,
    ' plan items fill columns 5 to 8 and actual items start at column 9.
    For i As Integer = 0 To CLBfabric.Items.Count - 1
      dr(i) = CLBfabric.GetItemChecked(i)
    Next
    For i As Integer = CLBfabric.Items.Count To CLBfabric.Items.Count + CLBFpoPlan.Items.Count - 1
      dr(i) = CLBFpoPlan.GetItemChecked(i - CLBfabric.Items.Count)
    Next
    For i As Integer = CLBfabric.Items.Count + CLBFpoPlan.Items.Count To CLBfabric.Items.Count + CLBFpoPlan.Items.Count + CLBfActual.Items.Count - 1
      dr(i) = CLBfActual.GetItemChecked(i - (CLBfabric.Items.Count + CLBFpoPlan.Items.Count))
    Next
    ' The last column marks this as the fabric row, so that row can be told apart from the trim
    ' row.
    dr(dt.Columns.Count - 1) = "F"
    ds.Tables(0).Rows.Add(dr)

    dr = ds.Tables(0).NewRow()


    ' The trim row uses the same packing, starting again at column 0 with CLBTrim, then
    ' CLBTpoPlan, then CLBTactual.
    For i As Integer = 0 To CLBTrim.Items.Count - 1
      dr(i) = CLBTrim.GetItemChecked(i)
    Next
    For i As Integer = CLBTrim.Items.Count To CLBTrim.Items.Count + CLBTpoPlan.Items.Count - 1
      dr(i) = CLBTpoPlan.GetItemChecked(i - CLBTrim.Items.Count)
    Next
    For i As Integer = CLBTrim.Items.Count + CLBTpoPlan.Items.Count To CLBTrim.Items.Count + CLBTpoPlan.Items.Count + CLBTactual.Items.Count - 1
      dr(i) = CLBTactual.GetItemChecked(i - (CLBTrim.Items.Count + CLBTpoPlan.Items.Count))
    Next
    dr(dt.Columns.Count - 1) = "T"
    ds.Tables(0).Rows.Add(dr)


    ' Writes to the application's startup folder.
    ds.WriteXml(Application.StartupPath & "\Settings.xml")
  End Sub
  Private Sub LlblCust_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LlblCust.LinkClicked
    PnlCustom.Visible = True
  End Sub

  Private Sub pnlApproval_Paint(ByVal sender As System.Object, ByVal e As System.Windows.Forms.PaintEventArgs) Handles pnlApproval.Paint
  End Sub
  ''' <summary>
  ''' Clicking the label starts a lookup with an empty criterion, but only on the buyer-approval
  ''' form.
  ''' </summary>
  Private Sub lblOrderNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblOrderNo.Click
    If Me.Tag = "BuyerApproval" Then
      CritHelp("")
    End If
  End Sub
  Private Sub TxtOrderNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TxtOrderNo.KeyDown
    If Me.Tag = "BuyerApproval" Then
      ' Val gives 0 for an empty Tag, so F2 or Enter opens the lookup only until an order has been
      ' picked.
      If Val(TxtOrderNo.Tag) = 0 And (e.KeyCode = Keys.F2 Or e.KeyCode = Keys.Enter) Then CritHelp("")
    End If
  End Sub
  Private Sub TxtOrderNo_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TxtOrderNo.TextChanged
    If Me.Tag = "BuyerApproval" Then
      ' A blank or whitespace-only box counts as no order. The Tags that record the selection are
      ' reset, so the next F2 or Enter opens the lookup again.
      If Trim(TxtOrderNo.Text).Length = 0 Then
        TxtIpono.Tag = ""
        TxtOrderNo.Text = ""
        TxtOrderNo.Tag = ""
        TxtStyle.Text = ""
        TxtStyle.Tag = ""
        TxtArtNo.Text = ""
        TxtArtNo.Tag = ""
      End If
    End If
  End Sub

#Region "Windows Form Designer generated code "
#End Region
End Class
