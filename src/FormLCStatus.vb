Imports System.Xml

''' <summary>
''' Logistics › LC Order Status (frmMain's MenuItemLCOrderStatus, which no file of the program
''' held): the LC requests of the company (tblLCRequestHdr, saved by FormLCRequest) with their
''' orders, filtered by buyer, factory and request date, and whether each was received
''' (LCRequestRcd) and its LC entered (LCEntryStatus).
''' </summary>
Public Class FormLCStatus
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelBuyer As New Label With {.Text = "Buyer", .Location = New Point(10, 14), .AutoSize = True, .ForeColor = Color.Blue}
    ''' <summary>
    ''' Tag carries the chosen buyer id, and 0 means none. LoadGrid adds the buyer condition only
    ''' when Val of this Tag is above 0.
    ''' </summary>
    Friend WithEvents TextBoxBuyer As New TextBox With {.Location = New Point(70, 10), .Width = 200, .Tag = 0}
    Friend WithEvents LabelFactory As New Label With {.Text = "Factory", .Location = New Point(290, 14), .AutoSize = True, .ForeColor = Color.Blue}
    ''' <summary>
    ''' The same Tag rule as the buyer box applies: it holds the chosen factory id, or 0 for no
    ''' factory filter.
    ''' </summary>
    Friend WithEvents TextBoxFactory As New TextBox With {.Location = New Point(350, 10), .Width = 200, .Tag = 0}
    ''' <summary>
    ''' While this box is unchecked, LoadGrid ignores both pickers below and adds no date condition
    ''' to the query.
    ''' </summary>
    Friend WithEvents CheckBoxDate As New CheckBox With {.Text = "Request Date", .Location = New Point(10, 42), .AutoSize = True}
    Friend WithEvents DateTimePickerFrom As New DateTimePicker With {.Location = New Point(120, 40), .Width = 110, .Format = DateTimePickerFormat.Short}
    Friend WithEvents DateTimePickerTo As New DateTimePicker With {.Location = New Point(240, 40), .Width = 110, .Format = DateTimePickerFormat.Short}
    Friend WithEvents ButtonLoad As New Button With {.Text = "Load", .Location = New Point(380, 38)}
    Friend WithEvents ButtonClose As New Button With {.Text = "Close", .Location = New Point(470, 38)}
    ''' <summary>
    ''' ReadOnly and AllowUserToAddRows False keep the bound table from being edited and hide the
    ''' blank new-row line. The four anchors make the grid grow with the form.
    ''' </summary>
    Friend WithEvents GridLCStatus As New DataGridView With {.Location = New Point(10, 72), .Size = New Size(760, 380), .ReadOnly = True, .AllowUserToAddRows = False, .Anchor = AnchorStyles.Top Or AnchorStyles.Left Or AnchorStyles.Right Or AnchorStyles.Bottom}

    Public Sub New()
        Me.Text = "LC Order Status"
        Me.ClientSize = New Size(780, 462)
        ' The field initializers build the controls before this body runs, so AddRange receives
        ' live instances.
        Me.Controls.AddRange(New Control() {LabelBuyer, TextBoxBuyer, LabelFactory, TextBoxFactory, CheckBoxDate, DateTimePickerFrom, DateTimePickerTo, ButtonLoad, ButtonClose, GridLCStatus})
    End Sub

    Private Sub LabelBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        ' A synthetic F2 sends the label click down the KeyDown path, so clicking the label opens
        ' the buyer lookup just as pressing F2 does.
        TextBoxBuyer_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub TextBoxBuyer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown
        ' No Tag check guards this lookup, so Enter or F2 opens the search every time, even when a
        ' buyer is already chosen.
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            Dim ret As clsGblSearch.BuyerType = New clsGblSearch().BuyerHelp(Trim(TextBoxBuyer.Text), False, 0)
            ' When the lookup returns Ret False, Text and Tag keep their previous values. Val
            ' turns an id it cannot read as a number into 0, and LoadGrid treats 0 as no buyer.
            If ret.Ret = True Then
                TextBoxBuyer.Text = Trim(ret.Buyer)
                TextBoxBuyer.Tag = Val(ret.BuyerId)
            End If
        End If
    End Sub

    Private Sub TextBoxBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        ' Only the Tag is reset here, not the text. Typing new text without running the lookup
        ' keeps the old id in Tag, and LoadGrid filters by that id.
        If Trim(TextBoxBuyer.Text).Length = 0 Then TextBoxBuyer.Tag = 0
    End Sub

    Private Sub LabelFactory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        TextBoxFactory_KeyDown(sender, New KeyEventArgs(Keys.F2))
    End Sub

    Private Sub TextBoxFactory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' The fragment begins with AND, so it extends the lookup's own condition and limits
            ' the list to ACCTYPE U or S.
            Dim ret As clsGblSearch.FactoryType1 = New clsGblSearch().FactoryHelp(Trim(TextBoxFactory.Text), " AND ACCTYPE in ('U','S') ", "Factory Selection")
            If ret.Ret = True Then
                TextBoxFactory.Text = Trim(ret.FactoryName)
                TextBoxFactory.Tag = Val(ret.FactoryId)
            End If
        End If
    End Sub

    Private Sub TextBoxFactory_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyUp
        ' As with the buyer box, blank or whitespace-only text sets Tag to 0, which drops the
        ' factory filter.
        If Trim(TextBoxFactory.Text).Length = 0 Then TextBoxFactory.Tag = 0
    End Sub

    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        LoadGrid()
    End Sub

    ''' <summary>
    ''' Fills the grid with one row per order of each LC request that the filters keep; a filter
    ''' whose Tag is 0 (nothing chosen) is not applied.
    ''' </summary>
    Public Sub LoadGrid()
        Dim Params As New List(Of WovenServ.SqlParameter)
        ' The inner joins to tblBuyerMst and tblGenMst drop any request whose buyer or factory has
        ' no master row. The left joins keep a request with no detail lines as one row with empty
        ' order columns. Any flag value other than 'Y', null included, shows as Pending or Not
        ' Opened.
        Dim Qry As String = "select H.LCRequestID as LCRequestNo, H.LCRequestDate as RequestDate, B.Buyer, G.AccName as Factory, " &
            "O.OrderNo as OrderNo, D.OrderQty as OrderQty, D.Amount, H.Currency, H.LCValue as LCValue, H.ShipDate as ShipDate, " &
            "case when H.LCRequestRcd = 'Y' then 'Received' else 'Pending' end as RequestStatus, " &
            "case when H.LCEntryStatus = 'Y' then 'LC Opened' else 'Not Opened' end as LCStatus " &
            "from tblLCRequestHdr H join tblBuyerMst B on B.BuyerId = H.BuyerId join tblGenMst G on G.AccId = H.FactoryId " &
            "left join tblLCRequestDtl D on D.LCRequestID = H.LCRequestID left join tblOrderDtl O on O.OrderId = D.OrderId " &
            "where H.CompanyId = @CompanyId"
        ' The company condition is always applied. Each optional filter below is appended after it
        ' with "and".
        Params.Add(Param("@CompanyId", Val(gblCompDet.CompanyId)))
        ' In a single-line If, every colon-joined statement belongs to Then, so the clause and its
        ' parameter are added together or not at all. Example: Tag 12 appends " and H.BuyerId =
        ' @BuyerId" with @BuyerId = 12.
        If Val(TextBoxBuyer.Tag) > 0 Then Qry &= " and H.BuyerId = @BuyerId" : Params.Add(Param("@BuyerId", Val(TextBoxBuyer.Tag)))
        If Val(TextBoxFactory.Tag) > 0 Then Qry &= " and H.FactoryId = @FactoryId" : Params.Add(Param("@FactoryId", Val(TextBoxFactory.Tag)))
        If CheckBoxDate.Checked Then
            ' BETWEEN includes both ends, so a From date later than To matches no rows.
            Qry &= " and H.LCRequestDate between @FromDate and @ToDate"
            Params.Add(Param("@FromDate", DtToYMD(DateTimePickerFrom.Value)))
            Params.Add(Param("@ToDate", DtToYMD(DateTimePickerTo.Value)))
        End If
        ' The highest request id comes first, and inside one request the order lines follow
        ' D.Slno.
        Qry &= " order by H.LCRequestID desc, D.Slno"
        Dim ParamArr() As WovenServ.SqlParameter = Params.ToArray
        Dim XmlData As New XmlDataDocument
        ' The service result is read back through its OuterXml into an XmlDataDocument, and
        ' cnvtToDs turns that into the DataSet bound below.
        XmlData.LoadXml(New WovenServ.WovenService().FillDatasetFromQuery(Qry, ParamArr).OuterXml)
        Dim Ds As DataSet = cnvtToDs(XmlData)
        ' OrElse stops Tables(0) from being read when the result has no table at all.
        If Ds.Tables.Count = 0 OrElse Ds.Tables(0).Rows.Count = 0 Then
            ' Clearing the DataSource removes the previous results, so an empty search does not
            ' leave old rows under the message.
            GridLCStatus.DataSource = Nothing
            MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
            Exit Sub
        End If
        GridLCStatus.DataSource = Ds.Tables(0)
    End Sub

    Private Function Param(ByVal Name As String, ByVal Value As Object) As WovenServ.SqlParameter
        Dim p As New WovenServ.SqlParameter
        p.ParameterName = Name
        p.Value = Value
        ' A String value gets DbType String and any other value gets Double. The ids passed
        ' through Val are Doubles, so they are sent as Double.
        p.DbType = If(TypeOf Value Is String, WovenServ.DbType.String, WovenServ.DbType.Double)
        Return p
    End Function

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub
End Class
