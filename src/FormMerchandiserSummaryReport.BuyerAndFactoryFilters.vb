' Lets the user pick a buyer and a factory as report filters, and keeps a repeat grid load from
' starting while one is running. Each filter text box stores the chosen record's id in its Tag,
' and 0 means nothing is chosen. Clicking a label fakes an F2 press, and Enter or F2 opens the
' search help only while Tag is 0. Emptying the box's text on key up resets Tag to 0, so the help
' can open again.
Partial Public Class FormMerchandiserSummaryReport
    Inherits System.Windows.Forms.Form

    Private Sub btnView_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)


    End Sub

    Private Sub btnClear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

        Clear()

    End Sub

    Private Sub Clear()



    End Sub

    Private Sub LabelBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        ' A synthetic F2 event sends the label click through the same key handler, so mouse and
        ' keyboard share one path.
        Dim eBuyer As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxBuyer_KeyDown(sender, eBuyer)
    End Sub

    Private Sub TextBoxBuyer_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            BuyerHelp()
        End If
    End Sub

    Private Sub BuyerHelp()
        ' A stored id blocks a new search: a Tag of 12 exits at once until the text is emptied.
        If Val(TextBoxBuyer.Tag) <> 0 Then Exit Sub
        Dim cls As New clsGblSearch
        Dim mytype As clsGblSearch.BuyerType
        mytype = New clsGblSearch.BuyerType

        mytype = cls.BuyerHelp(Trim(TextBoxBuyer.Text), False, 0)

        If mytype.Ret = True Then
            TextBoxBuyer.Text = Trim(mytype.Buyer)
            ' Only a confirmed pick updates the box; if the search returns without Ret, the text
            ' and Tag stay as they were.
            TextBoxBuyer.Tag = Val(mytype.BuyerId)
        End If
    End Sub

    Private Sub TextBoxBuyer_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        If Trim(TextBoxBuyer.Text) = "" Then
            TextBoxBuyer.Tag = 0
            TextBoxBuyer.Text = ""
        End If
    End Sub

    Private Sub LabelFactory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        Dim eFactory As New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxFactory_KeyDown(sender, eFactory)
    End Sub
    Private Sub TextBoxFactory_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            FactoryHelp()
        End If
    End Sub
    Private Sub FactoryHelp()
        If Val(TextBoxFactory.Tag) <> 0 Then Exit Sub
        Dim cls As New clsGblSearch
        Dim myType As clsGblSearch.GenMasterType
        myType = New clsGblSearch.GenMasterType
        Try
            ' This condition is passed to the search and limits the list to rows whose AccType is
            ' U or S.
            Dim Str As String = " And AccType in ('U','S') "
            myType = cls.GeneralMaster(Str, "Factory Selection Help", Trim(TextBoxFactory.Text))
            If myType.Ret = True Then
                TextBoxFactory.Text = Trim(myType.AccName)
                TextBoxFactory.Tag = Val(myType.AccId)
            End If
        Catch ex As Exception
            ' Search errors are shown in a message box instead of being raised, and the box keeps
            ' its old text and Tag.
            MsgBox(ex.Message, MsgBoxStyle.Information, Text)
        End Try
    End Sub
    Private Sub TextBoxFactory_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyUp
        If Trim(TextBoxFactory.Text).Length = 0 Then
            TextBoxFactory.Tag = 0
            TextBoxFactory.Text = ""
        End If
    End Sub
    Private LoadRunning As Boolean = False
    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        ' Re-entry guard: Finally clears it even if LoadGrid throws, so later clicks still run a
        ' load.
        If LoadRunning Then Exit Sub
        LoadRunning = True
        Try
            LoadGrid()
        Finally
            LoadRunning = False
        End Try
        LblMessage.Text = ""
        LblMessage.Visible = False
        DateTimePickerYear.Focus()
    End Sub
End Class
