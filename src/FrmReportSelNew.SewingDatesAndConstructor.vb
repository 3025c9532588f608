' Supports a report-selection form with two helpers: one lists the non-Sunday dates between two
' dates as month-day labels, and the other fetches production data through a single web-service
' query and returns it as a DataSet. That query mixes its arguments with the Tag values of the
' form's order and company text boxes, so those must be set before calling. The constructor and
' Dispose follow the designer pattern of building and releasing the form's components.
Imports System.Xml
Imports Target.WovenServ
Imports System.io
Partial Public Class FrmReportSelNew
    Inherits System.Windows.Forms.Form

#Region " Windows Form Designer generated code "

#Region " Windows Form Designer generated code "

    Public Function GetSewingDates(ByVal F As Date, ByVal T As Date) As String()
        Dim ts As TimeSpan = T.Date.Subtract(F.Date)
        ' Sized for every day in the range; slots left by skipped Sundays are trimmed below.
        Dim ArrDays(ts.Days) As String
        Dim I, J, K As Integer
        Dim tmpDay As Date
        J = 0
        ' Inclusive of both ends; both ends are taken without their time of day, so only the date
        ' difference counts.
        For I = 0 To ts.Days
            If Not F.AddDays(I).DayOfWeek = DayOfWeek.Sunday Then
                ArrDays(J) = Format(F.AddDays(I), "MMM-dd")
                J = J + 1
            Else
                K = K + 1
            End If
        Next
        ' Shrinks the array to J entries. For Saturday to Monday, ts.Days is 2 and K is 1, so
        ' bound 1 keeps the Saturday and Monday labels.
        ReDim Preserve ArrDays(ts.Days - K)
        Return ArrDays
    End Function
Public Function ProdQty(ByVal OrdID As String, ByVal ProID As String) As DataSet
        Dim myService As New WovenService

        Dim s, MyXml As String
        Dim doc As XmlDocument
        Dim ds As DataSet

        ' The three SELECTs come back as three tables in this order. Style 103 gives dates as
        ' dd/mm/yyyy text, and Val turns non-numeric input into 0.
        s = "Select Convert(varchar(10),Ph.ProdDt,103) as ProdDt,sum(PC.TotQty) as TotQty from  tblWoHdr as W,tblDlyProdHdr as PH,tblDlyProdColorDtl as PC  Where(W.Wono = PH.Wono And PH.ProdNo = PC.ProdNo And W.OrderId = " & Val(OrdID) & " And PH.ProdProcessID = " & Val(ProID) & ")  Group by PH.ProdDt " & vbLf & _
              " Select PerDayProd ,convert(varchar(10),PlanStartDt ,103)as PlanStartDt,convert(varchar(10),PlanEndDt ,103) as PlanEndDt from tblProdPlanDtl D ,tblProdPlanHdr H " & _
              " Where ProdProcessID = 4 " & _
              " And D.OrderID = H.OrderID and D.OrderID = " & Val(TxtOrderNo.Tag) & vbLf & _
              " Select proEfficiency from  tblParameters where companyid =  " & Val(txtCompany.Tag)

        doc = New XmlDocument
        ' The service's DataSet is passed on as XML text and rebuilt by cnvtToDs.
        MyXml = myService.FillDatasetFromQuery(s, Nothing).OuterXml
        doc.LoadXml(MyXml)

        ds = New DataSet
        ds = cnvtToDs(doc)
        ProdQty = ds
    End Function

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer

#End Region
#End Region

#Region "Variable"

#Region "Variable used for checking whether it has read or not"
    Dim intHlpColor As Color = Color.FromArgb(247, 254, 214)

    ''' <summary>
    ''' Three parallel arrays with indexes 0 to 5.
    ''' </summary>
    Dim Crieteria(5) As String
    Dim Tar(5) As Double
    Dim Act(5) As Double
#End Region

#End Region

End Class
