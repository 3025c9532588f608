' Opens a lookup dialog over inter-office memos and returns the chosen memo as a MemoType.
' MeMohelp fills the shared column arrays and HelpQry, hands control to a frmHelp instance, and
' then copies the first row of HelpDT into the result. Option Strict Off lets the Object values
' from that row go through Val and Trim and into typed fields without explicit casts.
Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class clsGblSearch
    ''' <summary>
    ''' Result of MeMohelp. ret is set to True only when a row was read; otherwise every field keeps
    ''' its default of 0 or Nothing.
    ''' </summary>
    Public Structure MemoType
        Dim ret As Boolean
        Dim memANo As Integer
        Dim memNo As Integer
        Dim MemDt As String
        Dim FromUser As String
        Dim FromId As Integer
        Dim ToUser As String
        Dim ToId As Integer
        Dim FromSec As String
        Dim ToSec As String
        Dim Message As String
        Dim Reference As String
        Dim detail As String
        Dim company As String
        Dim Companyid As Integer
    End Structure
    ''' <summary>
    ''' StrCond is pasted into the WHERE clause after the join conditions, so it must start with a
    ''' connector such as " and ". An empty string leaves the query filtered only by the joins.
    ''' </summary>
    Public Function MeMohelp(ByVal DefText As String, ByVal StrCond As String) As MemoType
        Dim ret As Boolean
        ' ReDim to 17 gives 18 slots. Names and captions fill 0 to 13, and widths fill all 18.
        ReDim StrColName(17)
        ReDim StrColCap(17)
        ReDim StrColWidth(17)
        StrColName(0) = "MemANo"
        StrColName(1) = "MemNo"
        StrColName(2) = "MemDt"
        StrColName(3) = "Fromuser"
        StrColName(4) = "FromId"
        StrColName(5) = "ToUser"
        StrColName(6) = "toID"
        StrColName(7) = "FromSec"
        StrColName(8) = "ToSEc"
        StrColName(9) = "Message"
        StrColName(10) = "Reference"
        StrColName(11) = "Detail"
        StrColName(12) = "company"
        StrColName(13) = "companyID"

        StrColCap(0) = "MemANo"
        StrColCap(1) = "MemNo"
        StrColCap(2) = "MemDt"
        StrColCap(3) = "From"
        StrColCap(4) = "FromID"
        StrColCap(5) = "To"
        StrColCap(6) = "ToID"
        StrColCap(7) = "FromSec"
        StrColCap(8) = "ToSec"
        StrColCap(9) = "Message"
        StrColCap(10) = "Reference"
        StrColCap(11) = "Detail"
        StrColCap(12) = "Company"
        StrColCap(13) = "companyID"

        StrColWidth(0) = 0
        StrColWidth(1) = 50
        StrColWidth(2) = 80
        StrColWidth(3) = 100
        StrColWidth(4) = 0
        StrColWidth(5) = 100
        StrColWidth(6) = 0
        StrColWidth(7) = 100
        StrColWidth(8) = 100
        StrColWidth(9) = 100
        StrColWidth(10) = 0
        StrColWidth(11) = 0
        StrColWidth(12) = 100
        StrColWidth(13) = 0
        StrColWidth(14) = 0
        StrColWidth(15) = 0
        StrColWidth(16) = 80
        StrColWidth(17) = 80


        ' Style 103 returns MemDt as dd/mm/yyyy text. tblUserMst is joined twice, as F for the
        ' sender and T for the recipient. "Order by" follows StrCond with no leading space, so a
        ' non-empty StrCond must end in a space, e.g. " and M.ToID=5 ".
        HelpQry = " Select MemaNo,MemNo,convert(varchar(10),MemDt,103) as MemDt, F.UserName as FromUser,F.UserId as FromID, " & _
                  " T.userName as ToUser, T.UserId as toId,M.FromSec,M.ToSec,  M.Message, M.reference, M.detail, C.Company, c.companyID " & _
                  " from tblcompanyMst C,tblioffMemo M,tblUserMst F,tblUserMst T " & _
                  " Where C.CompanyID = M.CompanyID And M.FromID=F.UserId And M.ToID=t.UserID " & _
                  StrCond & _
                  "Order by MemANo desc"
        Dim h As New frmHelp
        ret = h.PopulateControls(1, "Memo Help", 1, Trim(DefText), True)
        ' HelpDT is read below whether or not the dialog was shown. When PopulateControls returns
        ' False, the result reflects whatever HelpDT already holds.
        If ret = True Then h.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                MeMohelp.ret = True
                ' Column 0 is MemaNo, read by position. The name lookups below, such as "ToUseR",
                ' match regardless of case.
                MeMohelp.memANo = Val(HelpDT.Rows(0).Item(0))
                MeMohelp.memNo = Val(HelpDT.Rows(0).Item("MemNo"))
                MeMohelp.MemDt = Trim(HelpDT.Rows(0).Item("MemDt"))
                MeMohelp.FromUser = Trim(HelpDT.Rows(0).Item("FromUser"))
                MeMohelp.ToUser = Trim(HelpDT.Rows(0).Item("ToUseR"))
                MeMohelp.FromId = Val(HelpDT.Rows(0).Item("FromID"))
                MeMohelp.ToId = Val(HelpDT.Rows(0).Item("ToID"))
                MeMohelp.FromSec = Trim(HelpDT.Rows(0).Item("Fromsec"))
                MeMohelp.ToSec = Trim(HelpDT.Rows(0).Item("ToSec"))
                MeMohelp.Message = Trim(HelpDT.Rows(0).Item("Message"))
                MeMohelp.Reference = Trim(HelpDT.Rows(0).Item("Reference"))
                MeMohelp.detail = Trim(HelpDT.Rows(0).Item("Detail"))
                MeMohelp.company = Trim(HelpDT.Rows(0).Item("company"))
                MeMohelp.Companyid = Val(HelpDT.Rows(0).Item("companyId"))
            End If
        Catch ex As Exception
            ' A failed conversion, such as a DBNull column reaching Trim, ends up here. Fields
            ' assigned before it keep their values, and ret stays True.
            MsgBox(ex.ToString())
        End Try
    End Function
End Class
