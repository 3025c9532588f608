' Prints an order sheet in the layout chosen in a combo box and records the print in history,
' along with optional track-changes text. The user enters that text by clicking a label, and the
' label's Tag holds it. HistorySave later copies the text into the history fields before
' SaveHistory runs.
Imports ADODB.DataTypeEnum
Imports ADODB.CursorOptionEnum
Imports ADODB.CursorTypeEnum
Imports ADODB.LockTypeEnum
Imports Outlook = Microsoft.Office.Interop.Outlook
Imports Excel = Microsoft.Office.Interop.Excel
Imports word = Microsoft.Office.Interop.Word
Imports System.Data.DataTable
Imports System.Data.SqlClient
Imports BusinessLayer
Partial Public Class FrmOrderSheet
    Inherits System.Windows.Forms.Form

    Friend WithEvents LabelTrackChanges As System.Windows.Forms.Label
    Friend WithEvents ComboBoxFormat As System.Windows.Forms.ComboBox
    Friend WithEvents txtIpono As System.Windows.Forms.TextBox
    Friend WithEvents txtOrderNo As System.Windows.Forms.TextBox
    Friend WithEvents ChkBuyerPrice As System.Windows.Forms.CheckBox
    Friend WithEvents ChkFactoryPrice As System.Windows.Forms.CheckBox

    Enum OrderSheet
        Format1 = 0
        Format2
        Format3
    End Enum

    Private Sub Print()
        ' Only Format1 uses the form's own print routine; Format2 and Format3 both fall through to
        ' the Excel report.
        If ComboBoxFormat.SelectedIndex = OrderSheet.Format1 Then
            OrderSheetFormat1_Print()
        Else
            Dim ObjExcelReports As New Excel_Reports
            ' Val reads the leading number of the text, so "12A" gives 12 and non-numeric text
            ' gives 0.
            ObjExcelReports.OrderSheetPrint(CInt(Val(txtIpono.Text)))
        End If
    End Sub
    Private Sub HistorySave()
        History_Form_Id = 40
        History_Transaction_Comments = "Ipono : " & Trim(txtIpono.Text) & " Style : " & Trim(txtOrderNo.Text)
        History_Transaction_Type = "Print"
        ' Strings.Left keeps at most the first 200 characters of the trimmed text.
        History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        Call SaveHistory()
    End Sub
    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click

        ' The entered text stays in Tag until the next click replaces it.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")

    End Sub
End Class
