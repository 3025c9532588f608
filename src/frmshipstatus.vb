''' <summary>
''' The overall shipment status that frmCriticalPathrRPTs opens for its Tag "SHIPSTATUS". No file held
''' this form; it is written from that caller: the status DataSet comes in Tag (named "SW" style-wise
''' or "OW" order-wise), the selection in ovs, and group1 heads the process details. Each table of the
''' DataSet shows in a grid of its own.
''' </summary>
Public Class frmshipstatus
    Inherits System.Windows.Forms.Form

    Friend WithEvents group1 As New GroupBox
    Private lblSelection As New Label
    Private tabTables As New TabControl

    Public Sub New()
        group1.Dock = DockStyle.Top
        group1.Height = 60
        lblSelection.Dock = DockStyle.Fill
        group1.Controls.Add(lblSelection)
        tabTables.Dock = DockStyle.Fill
        Controls.Add(tabTables)
        Controls.Add(group1)
    End Sub

    Private Sub frmshipstatus_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ds As DataSet = TryCast(Tag, DataSet)
        Tag = Nothing
        With ovs
            lblSelection.Text = "Buyer : " & .Buyer & "   Season : " & .season & "   Style : " & .style & "   Division : " & .division & _
                "   IPO No : " & .ipono & "   " & .basedon & " : " & .fromdt & " - " & .todt & "   Closed : " & .closed & _
                "   Cancelled : " & .cancelled & "   " & .reportclassify
        End With
        If ds Is Nothing Then Exit Sub
        For Each dt As DataTable In ds.Tables
            Dim page As New TabPage(dt.TableName)
            Dim grid As New DataGridView
            grid.Dock = DockStyle.Fill
            grid.ReadOnly = True
            grid.AllowUserToAddRows = False
            grid.DataSource = dt
            page.Controls.Add(grid)
            tabTables.TabPages.Add(page)
        Next
    End Sub
End Class
