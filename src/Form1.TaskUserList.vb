' Manages the panel that assigns users to the task on the active row of the details grid, with the
' UserDetail table as the record of each task's users. UserListOnLoad marks each user in the first
' UserS table as Selected if a UserDetail row links that user to the task, and
' ResetUserListBindings copies those flags into the checked list. Ticking a box writes back to the
' flag. On OK, UserListOnClose rewrites the task's UserDetail rows from the flags; Cancel leaves
' UserDetail as it was. The rest records history and switches between the sample and Ipono inputs.
Imports System.Data.SqlClient
Imports Microsoft.Office.Interop
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Imports System.Security.Cryptography
Partial Public Class Form1
    Inherits System.Windows.Forms.Form


#Region " Windows Form Designer generated code "

#End Region

#Region "Member Variables"
#End Region


#Region "Functions"

    '***************************************************************************************
    '* Function Name    	: UserListOnLoad      		    							   *
    '* Description       	: Load Users from Detail Dataset						           *
    '* Created Date     	: 06 Jan 2009    										       *
    '* Modified Date		: 20 Apr 2009											   *
    '***************************************************************************************
    Public Sub UserListOnLoad()
        Dim drUser As DataRow, strFilter As String
        Dim drResult As DataRow()
        ' Grid rows are counted from 1 and Detail rows from 0, so an active row of 3 reads Detail
        ' row 2. Every method here uses the same offset to find the current task.
        lblForTask.Text = " For Task : " & _
        Me.CriticalPathS.Tables("Detail").Rows(grdDetails.ActiveRow - 1)("TaskName").ToString

        ' The grid stays disabled while the panel is open so that the active row, and with it the
        ' task, cannot change before OK or Cancel turns it back on.
        grdDetails.Enabled = False
        For Each drUser In UserS.Tables(0).Rows
            ' For user 5 on task 12 this builds " UserID = 5 and TaskID = 12", which matches that
            ' user's UserDetail link for this task if one exists.
            strFilter = " UserID = " & drUser("UserID").ToString & _
                        " and TaskID = " & _
                        CriticalPathS.Tables("Detail").Rows(grdDetails.ActiveRow - 1)("TaskID").ToString
            drResult = CriticalPathS.Tables("UserDetail").Select(strFilter)
            If drResult.Length > 0 Then
                drUser("Selected") = True
            Else
                drUser("Selected") = False
            End If
        Next
        ResetUserListBindings()
    End Sub
    '***************************************************************************************
    '* Procedure Name   	: ResetUserListBindings      						   *
    '* Description       	: Should be invoked whenever a fresh value is entered to detail dataset				   *
    '* Modified Date		: 20 Apr 2009											   *
    '***************************************************************************************
    Public Sub ResetUserListBindings()
        Dim dr As DataRow, istr As Integer = 0
        For Each dr In UserS.Tables(0).Rows
            ' The list item at a given index is taken to be the user row at the same index, so the
            ' list must be filled in the same order as the table. Setting a check raises
            ' ItemCheck, which writes the same value back to Selected.
            clbUsers.SetItemChecked(istr, dr("Selected"))
            istr = istr + 1
        Next
    End Sub
    '***************************************************************************************
    '* Procedure Name   	: UserListOnClose      						   *
    '* Description       	: Save into CriticalPath Dataset								   *
    '* Modified Date		: 20 Apr 2009											   *
    '***************************************************************************************
    Public Sub UserListOnClose()
        Dim drdel As DataRow
        Dim drResult As DataRow()
        Dim strFilter As String = " TaskID = " & _
                        CriticalPathS.Tables("Detail").Rows(grdDetails.ActiveRow - 1)("TaskID").ToString


        ' The task's rows are collected into an array before any are removed, so removing them
        ' does not disturb the loop. Clearing them first means the task ends up with exactly one
        ' row per ticked user, with no duplicates from earlier saves.
        drResult = CriticalPathS.Tables("UserDetail").Select(strFilter)
        For Each drdel In drResult
            CriticalPathS.Tables("UserDetail").Rows.Remove(drdel)
        Next
        For Each dr As DataRow In UserS.Tables(0).Rows
            If CBool(dr("Selected")) Then
                Dim drnew As DataRow = Me.CriticalPathS.Tables("UserDetail").NewRow
                drnew("TaskID") = Me.CriticalPathS.Tables("Detail").Rows(Me.grdDetails.ActiveRow - 1)("TaskID")
                drnew("UserID") = dr("UserID")
                drnew("UserName") = dr("UserName")
                Me.CriticalPathS.Tables("UserDetail").Rows.Add(drnew)
            End If
        Next
    End Sub
    '***************************************************************************************
    '* Function Name	    : RetUserList      								   *
    '* Description       	: Get Selected UserList								   *
    '* Modified Date		: 20 Apr 2009											   *
    '***************************************************************************************
    Public Function RetUserList(ByVal UserList As String, ByVal IntTaskId As Integer)
        Dim drnew As DataRow
        Dim I As Integer
        Dim StrUserList(0) As Object
        ' Only the string as a whole is trimmed. For "3, 7" the parts are "3" and " 7", and " 7"
        ' does not match user 7.
        If Len(UserList) > 0 Then
            StrUserList = Split(Trim(UserList), ",")
        End If
        For Each dr As DataRow In UserS.Tables(0).Rows
            For I = 0 To StrUserList.Length - 1
                ' Exit For stops at the first match, so a user listed twice, as in "7,7", gets
                ' only one UserDetail row.
                If dr("UserId").ToString = StrUserList(I) Then
                    drnew = Me.CriticalPathS.Tables("UserDetail").NewRow
                    drnew("TaskID") = IntTaskId
                    drnew("UserID") = dr("UserId")
                    drnew("UserName") = dr("UserName")
                    Me.CriticalPathS.Tables("UserDetail").Rows.Add(drnew)
                    Exit For
                End If
            Next
        Next
    End Function

#End Region

#Region "EventsHandling"
    Private Sub clbUsers_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clbUsers.SelectedIndexChanged
        UserS.Tables(0).Rows(clbUsers.SelectedIndex)("Selected") = clbUsers.GetItemCheckState(clbUsers.SelectedIndex)
    End Sub
    Private Sub clbUsers_ItemCheck(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemCheckEventArgs) Handles clbUsers.ItemCheck
        ' Records the new tick state of the item being changed, whether or not the selection moves.
        UserS.Tables(0).Rows(e.Index)("Selected") = (e.NewValue = System.Windows.Forms.CheckState.Checked)
    End Sub
    Private Sub llblUserOk_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblUserOk.LinkClicked
        ' The selection is saved before the detail bindings are refreshed, so the refresh sees the
        ' new UserDetail rows.
        Me.UserListOnClose()
        Me.ResetDetailBindings()
        grdDetails.Enabled = True
        pnlUsers.Visible = False

    End Sub
    Private Sub llblUserCancel_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles llblUserCancel.LinkClicked
        ' UserDetail is not touched here. Any Selected flags changed in the panel are recalculated
        ' the next time UserListOnLoad runs.
        ResetDetailBindings()
        grdDetails.Enabled = True
        pnlUsers.Visible = False
    End Sub
    Private Sub grdDetails_Advance(ByVal sender As Object, ByVal e As AxFPSpread._DSpreadEvents_AdvanceEvent) Handles grdDetails.Advance
    End Sub

#End Region

#Region "Save History"
    Private Sub HistorySave()
        Common.History_Form_Id = 44
        Common.History_Transaction_Comments = "Ipono : " & Trim(txtIpono.Text) & ", " & "Critical Path No : " & Trim(txtCriticalPathNo.Text) & " Style : " & Trim(txtStyle.Text)
        Common.History_Transaction_Type = OPTYPE
        ' The text typed through LabelTrackChanges is cut to its first 200 characters before it is
        ' saved.
        Common.History_TrackChanges = Strings.Left(Trim(LabelTrackChanges.Tag), 200)
        Common.SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The text is kept in Tag until HistorySave reads it. Cancelling the input box stores an
        ' empty string.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes")
    End Sub

#End Region

    Private Sub rbtnSample_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbtnSample.CheckedChanged
        ' Only the change to checked does anything. Both numbers are cleared, and only the sample
        ' number can then be entered.
        If rbtnSample.Checked = True Then
            txtIpono.Text = ""
            txtSampleNo.Text = ""
            txtSampleNo.Enabled = True
            lblSampleno.Enabled = True
            txtIpono.Enabled = False
            lblIpono.Enabled = False
        End If
    End Sub
End Class
