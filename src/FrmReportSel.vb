Imports System.Windows.Forms
Imports System.Math
Imports System.Drawing
Imports System.Drawing.Printing

Imports IT = Microsoft.Office.Interop.Outlook
Imports System.Xml
Imports System.ComponentModel
Imports Microsoft.Office.Interop
Imports Microsoft.Office.Interop.Excel

Imports Target.WovenServ

Partial Public Class FrmReportSel
    Inherits System.Windows.Forms.Form

    Dim intHlpColor As Color = System.Drawing.Color.FromArgb(CType(CType(247, Byte), Integer), CType(CType(254, Byte), Integer), CType(CType(214, Byte), Integer))
    Dim StrReason As String
    Dim strsd, strdt As String

    Dim Crieteria(5) As String
    Dim Tar(5), Act(5) As Double
#Region "Function -- Get Sewing Date Bettween Selected period"
    ''' <summary>
    ''' Returns "MMM-dd" labels for every day from F to T inclusive except Sundays; times of day are
    ''' dropped before the span is measured. For example, Monday to the following Monday gives a
    ''' span of 7 days, or 8 calendar days, with 1 Sunday, so 7 labels result.
    ''' </summary>
    Function GetSewingDates(ByVal F As Date, ByVal T As Date) As String()
        Dim diff As TimeSpan = T.Date.Subtract(F.Date)
        ' The array has room for every calendar day in the span, because the number of Sundays is
        ' not known until the loop ends.
        Dim X(diff.Days) As String
        Dim dt As Date
        Dim SundayCt, WorkingDays As Integer
        Dim In1 As Integer = 0
        WorkingDays = 0
        For In1 = 0 To diff.Days
            ' Sundays add no label and only raise SundayCt, so WorkingDays is both the next free
            ' slot and the count of labels written.
            If F.AddDays(In1).DayOfWeek <> DayOfWeek.Sunday Then
                X(WorkingDays) = Format(F.AddDays(In1), "MMM-dd")
                WorkingDays = WorkingDays + 1
            Else : SundayCt = SundayCt + 1
            End If
        Next In1
        ' Shrinks the array to WorkingDays entries, since diff.Days - SundayCt is the upper bound
        ' of a zero-based array of that length, and keeps the labels already written.
        ReDim Preserve X(diff.Days - SundayCt)
        Return X
    End Function
#End Region

#Region "Function -- Get Order Qty of a perticular ProcessId against each day"
    ''' <summary>
    ''' Sends three queries in one batch and hands the XML of the result to cnvtToDs, returning what
    ''' that gives.
    ''' </summary>
    Function ProdQty(ByVal OrdID As String, ByVal ProID As String) As DataSet
        Dim xd As XmlDocument
        Dim DS As DataSet
        Dim obj As New WovenService

        Dim strXML, soXML As String

        ' Val makes a non-numeric id 0, so only digits reach the SQL. The first query sums daily
        ' quantities for the order and process, the second reads process 4 plan rows for the order
        ' in TxtOrderNo.Tag, and the third reads the efficiency of the company in txtCompany.Tag.
        ' Style 103 formats the dates as dd/mm/yyyy.
        soXML = "Select Convert(varchar(10),Ph.ProdDt,103) as ProdDt,sum(PC.TotQty) as TotQty from  tblWoHdr as W,tblDlyProdHdr as PH,tblDlyProdColorDtl as PC  Where(W.Wono = PH.Wono And PH.ProdNo = PC.ProdNo And W.OrderId = " & CType(Val(OrdID), String) & " And PH.ProdProcessID = " & CType(Val(ProID), String) & ")  Group by PH.ProdDt " & vbLf & _
                " Select PerDayProd ,convert(varchar(10),PlanStartDt ,103)as PlanStartDt,convert(varchar(10),PlanEndDt ,103) as PlanEndDt from tblProdPlanDtl D ,tblProdPlanHdr H  Where ProdProcessID = 4  And D.OrderID = H.OrderID and D.OrderID = " & CType(Val(TxtOrderNo.Tag), String) & _
                 vbLf & " Select proEfficiency from  tblParameters where companyid =  " & CType(Val(Me.txtCompany.Tag), String)

        xd = New XmlDocument()
        strXML = obj.FillDatasetFromQuery(soXML, Nothing).OuterXml
        xd.LoadXml(strXML)
        DS = New DataSet()
        DS = cnvtToDs(xd)
        Return DS
    End Function
#End Region

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        ' The base form is disposed on every call, whatever the value of disposing.
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents liLblCompany As System.Windows.Forms.LinkLabel
    Friend WithEvents liolblBuyerName As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblIpoNo As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblGarment As System.Windows.Forms.LinkLabel
    Friend WithEvents lilblSeason As System.Windows.Forms.LinkLabel
    Friend WithEvents txtCompany As System.Windows.Forms.TextBox
    Friend WithEvents txtBuyerName As System.Windows.Forms.TextBox
    Friend WithEvents TxtGarment As System.Windows.Forms.TextBox
    Friend WithEvents TxtSeason As System.Windows.Forms.TextBox
    Friend WithEvents TxtIpono As System.Windows.Forms.TextBox
    Friend WithEvents TxtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents TxtStyle As System.Windows.Forms.TextBox
    Friend WithEvents TxtArtNo As System.Windows.Forms.TextBox
    Friend WithEvents PanelDtl As System.Windows.Forms.Panel
    Friend WithEvents lblStyle As System.Windows.Forms.Label

End Class
