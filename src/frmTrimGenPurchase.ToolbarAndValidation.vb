' Runs a trims general purchase-order form. Function keys and toolbar clicks both go through one
' dispatcher keyed on button Tag, which moves the form between its load, add, edit and delete
' states. init resets everything: it reloads the XML defaults file, clears the fields and restores
' the load-time toolbar. Ena_Head and Ena_Det switch editing on or off. OpType is set by the
' dispatcher and read by Valid_ToSave to choose the date rules. Every grid check sets Row and Col
' first and then reads Text or CellTag, so each read depends on the assignments just before it.
Imports System.Data
Imports System.Data.SqlClient
Imports System.IO
Imports System.Math

Partial Public Class frmTrimGenPurchase
    Inherits System.Windows.Forms.Form

#Region "  Windows Form Designer generated code "

    ''' <summary>
    ''' Grid column positions used by the checks. Other columns are used by literal number: 1 is the
    ''' row's selected flag (1 means selected), 3 is the trim, and 9 is the order quantity. Total
    ''' reads 11 and 13 by literal number, which match ColRate and COLVALUE.
    ''' </summary>
    Private Const CoLUOM As Integer = 10
    Private Const ColRate As Integer = 11
    Private Const COLUOMRate As Integer = 12
    Private Const COLVALUE As Integer = 13


#End Region

    ''' <summary>
    ''' init runs before the resize, so the cleared fields and load-time toolbar are in place when
    ''' the form first appears.
    ''' </summary>
    Private Sub frmTrimGenPurchase_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Call init()
        TabControl1.Size = New Size(700, 444)
        Panel2.Size = New Size(700, 20)
        Me.TabControl1.Enabled = True
        Me.pnltype.Enabled = True
        Me.pnlorderby.Enabled = True
    End Sub

    ''' <summary>
    ''' Maps function keys to toolbar buttons by index: F1 to 0, F3 to 1, F6 to 2, F9 to 4, F5 to 5,
    ''' F8 to 7 and F7 to 9. A key acts only while its button is visible, so keyboard access follows
    ''' the toolbar state set by ToolbarWhenLoad and ToolbarWhenAdd. Button 8, which init hides, has
    ''' no key.
    ''' </summary>
    Private Sub frmTrimGenPurchase_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            Dim EShow As New ToolBarButtonClickEventArgs(tbrGeneral.Buttons(0))
            If tbrGeneral.Buttons(0).Visible = True Then Call tbrGeneral_ButtonClick(sender, EShow)
        End If

        If e.KeyCode = Keys.F3 Then
            Dim EShow As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(1))
            If tbrGeneral.Buttons(1).Visible = True Then Call tbrGeneral_ButtonClick(sender, EShow)
        End If

        If e.KeyCode = Keys.F5 Then
            Dim EShow As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(5))
            If tbrGeneral.Buttons(5).Visible = True Then Call tbrGeneral_ButtonClick(sender, EShow)
        End If


        If e.KeyCode = Keys.F6 Then
            Dim EShow As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(2))
            If tbrGeneral.Buttons(2).Visible = True Then Call tbrGeneral_ButtonClick(sender, EShow)
        End If

        If e.KeyCode = Keys.F8 Then
            Dim EShow As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(7))
            If tbrGeneral.Buttons(7).Visible = True Then Call tbrGeneral_ButtonClick(sender, EShow)
        End If

        If e.KeyCode = Keys.F9 Then
            Dim EShow As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(4))
            If tbrGeneral.Buttons(4).Visible = True Then Call tbrGeneral_ButtonClick(sender, EShow)
        End If

        If e.KeyCode = Keys.F2 Then
        End If

        If e.KeyCode = Keys.F7 Then
            Dim EShow As New System.Windows.Forms.ToolBarButtonClickEventArgs(tbrGeneral.Buttons(9))
            If tbrGeneral.Buttons(9).Visible = True Then Call tbrGeneral_ButtonClick(sender, EShow)
        End If

        If e.KeyCode = Keys.Z And e.Shift = True Then
        End If
        If e.KeyCode = Keys.X And e.Control = True And gblUserDet.blnAdvOpts = True Then
        End If
    End Sub

    ''' <summary>
    ''' Dispatches on the button's Tag string, not its position. Clicks and the synthetic events
    ''' built in KeyDown therefore share this path, and a Tag with no matching Case does nothing.
    ''' </summary>
    Private Sub tbrGeneral_ButtonClick(ByVal sender As Object, ByVal e As System.Windows.Forms.ToolBarButtonClickEventArgs) Handles tbrGeneral.ButtonClick
        Select Case e.Button.Tag
            Case "Add"
                ' init clears the form before OpType is set to "New". Doing it in the other order
                ' would let init's reset of OpType wipe the new value.
                Call init()
                OpType = "New"
                Call Ena_Head(True)
                Call Ena_Det(True)
                txtVendor.Enabled = True
                txtPoDT.Enabled = True
                txtDelDt.Enabled = True
                cboSource.Enabled = True
                cboSource.Text = "Local"
                ' Ena_Head has just enabled the currency box, so it must be switched off after
                ' that call, not before.
                txtCurr.Enabled = False
                txtUnit.Text = Trim(gblCompDet.Company) 'Company Name
                txtUnit.Tag = Val(gblCompDet.CompanyId) 'Company Id
                txtVendor.Focus()
                lblCompany.Text = Trim(gblCompDet.Company) 'Company Name
                lblCompany.Tag = Val(gblCompDet.CompanyId) 'Company Id
                ' Defaults delivery to seven days after the PO date. ClearText (called through
                ' init) has just set the PO date to Today, so CDate succeeds; for example, a PO
                ' date of 10 March gives 17 March.
                txtDelDt.Text = DateAdd(DateInterval.Day, 7, CDate(txtPoDT.Text))
                Call ToolbarWhenAdd(tbrGeneral)

            ' Edit skips init, so the loaded record stays on screen. OpType "Edit" makes
            ' Valid_ToSave compare the PO date against its original value in txtPoDT.Tag.
            Case "Edit"
                OpType = "Edit"
                Call Ena_Head(True)
                Call Ena_Det(True)
                cboSource.Enabled = True
                txtPoDT.Enabled = True
                txtDelDt.Enabled = True
                txtremarks.Enabled = True
                Call ToolbarWhenAdd(tbrGeneral)

            ' Steps run in a fixed order: the received-quantity check, the confirmation, the
            ' reason prompt, the history entry and then Delete. A returned string containing
            ' "Error:" or any exception from the history call stops the process before Delete
            ' runs.
            Case "Delete"
                If Not Valid_ToDelete() Then Exit Sub
                OpType = "Delete"
                If MsgBox("Do U Want Delete? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
' Loops back to the prompt until a reason is typed. InputBox returns an empty string when
' cancelled, so Cancel only repeats the prompt.
Rep_1:          StrReason = InputBox("Enter Reason", "Reason")
                If StrReason = "" Then MsgBox("Reason Should be Enter !", MsgBoxStyle.Information, Me.Text) : GoTo Rep_1

                Dim errstr As String
                Try
                    errstr = Common.DeleteHistory("TrimPo-Gen", "PoNo:" & txtPoNo.Text & " Vendor:" & txtVendor.Text, "Po Dt:" & txtPoDT.Text & " Amount:" & txtnetAmt.Text, StrReason)
                    If errstr.IndexOf("Error:") >= 0 Then
                        MsgBox(errstr, MsgBoxStyle.Critical, Me.Text)
                        Exit Sub
                    End If
                Catch ex As Exception
                    errstr = ex.Message
                    MsgBox(errstr, MsgBoxStyle.Critical, Me.Text)
                    Exit Sub
                End Try


                Call Delete()

            Case "Exit" : Me.Close()
            Case "Save" : Call Save()
            ' After confirmation, all unsaved edits are discarded by resetting through init.
            Case "Mode"
                If MsgBox("Do U Want Ignore Changes ? ", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.No Then Exit Sub
                Call init()

            Case "Help" : TrimGenHelp()
            Case "Print"
        End Select
    End Sub
    ''' <summary>
    ''' Enables or disables every header field and the three group boxes together, so edit state is
    ''' switched in one call.
    ''' </summary>
    Private Sub Ena_Head(ByVal Ena As Boolean)
        txtVendor.Enabled = Ena
        txtPoNo.Enabled = Ena
        cboSource.Enabled = Ena
        txtPoDT.Enabled = Ena
        RBGeneral.Enabled = Ena
        RBSample.Enabled = Ena
        txtCurr.Enabled = Ena
        txtDelDt.Enabled = Ena
        cboPayment.Enabled = Ena
        txtSampNo.Enabled = Ena
        RBSelf.Enabled = Ena
        RBBuyer.Enabled = Ena
        RBFactory.Enabled = Ena
        RBSupplier.Enabled = Ena
        GroupBox3.Enabled = Ena
        GroupBox4.Enabled = Ena
        GroupBox5.Enabled = Ena
    End Sub
    'Create Table 
    Private Function CreateTable() As DataTable
        ' Builds the default one-row table named "TrimGenPur", holding payment mode, payment term
        ' and transport mode. ReadXml uses it when the XML file lacks that table.
        Dim Table As New DataTable("TrimGenPur")
        Table.Columns.Add("ModeOfPay", System.Type.GetType("System.String"))
        Table.Columns.Add("PayTerm", System.Type.GetType("System.String"))
        Table.Columns.Add("ModeOfTran", System.Type.GetType("System.String"))

        Dim Row As DataRow
        Row = Table.NewRow
        Row("ModeOfPay") = "Cheque"
        Row("PayTerm") = "30 days"
        Row("ModeOfTran") = "Land"
        Table.Rows.Add(Row)
        Return Table
    End Function

    ''' <summary>
    ''' Makes sure the xmldata folder exists. If TrimPurch.xml exists, it is read into a fresh
    ''' DataSet, and the default table is added and saved when absent. Otherwise the existing
    ''' DataSet, or a new one, gets the default table and the file is created.
    ''' </summary>
    Private Function ReadXml()
        If Directory.Exists(Application.StartupPath & "\xmldata") = False Then Directory.CreateDirectory(Application.StartupPath & "\xmldata")


        If File.Exists(Application.StartupPath & "\xmldata\TrimPurch.xml") = True Then
            XmlDs = New DataSet
            XmlDs.ReadXml(Application.StartupPath & "\xmldata\TrimPurch.xml")
            If XmlDs.Tables.Contains("TrimGenPur") = False Then
                XmlDs.Tables.Add(CreateTable().Copy())
                Call WriteXml()
            End If
        Else
            If XmlDs Is Nothing Then XmlDs = New DataSet
            XmlDs.Tables.Add(CreateTable().Copy())
            Call WriteXml()
        End If

    End Function
    'Write Xml from Dataset
    Private Function WriteXml()
        ' Rewrites the whole file from XmlDs, so every table in the DataSet is persisted, not only
        ' TrimGenPur.
        If Directory.Exists(Application.StartupPath & "\xmldata") = False Then Directory.CreateDirectory(Application.StartupPath & "\xmldata")
        XmlDs.WriteXml(Application.StartupPath & "\xmldata\TrimPurch.xml")
    End Function

    ''' <summary>
    ''' Resets header, address and grid state to a blank order. Both dates become Today, so a
    ''' follow-up CDate on them succeeds.
    ''' </summary>
    Private Sub ClearText()
        txtVendor.Text = ""
        txtVendor.Tag = ""
        txtPoNo.Text = ""
        txtPoNo.Tag = ""
        txtCurr.Text = ""
        txtUnit.Text = ""
        txtUnit.Tag = 0
        txtPoDT.Text = Today
        txtPoDT.Tag = ""
        txtDelDt.Text = Today
        txtTotAmt.Text = ""
        txtnetAmt.Text = ""
        txtremarks.Text = ""

        txtTotAmt.Text = ""
        txtnetAmt.Text = ""
        txtSampNo.Text = ""
        txtSampNo.Tag = 0
        txtbillunit.Text = ""
        txtbillunit.Tag = 0
        txtspecialins.Text = ""
        RBDelFactory.Checked = True
        RBBillFactory.Checked = True
        RBGeneral.Checked = True
        RBSelf.Checked = True
        ' SelectedIndex 0 requires each combo to hold at least one item when this runs.
        CBAdjustment.SelectedIndex = 0
        txtadjustment.Text = ""
        txtcreditterms.Text = ""
        cboPayment.SelectedIndex = 0
        ' The grid goes to zero rows and then to 20. Every check loop below runs from 1 To
        ' MaxRows, so a fresh form is scanned over 20 rows.
        grdDetails.MaxRows = 0
        grdDetails.MaxRows = 20


    End Sub

    ''' <summary>
    ''' Called on load, Add and Mode. It clears OpType, so the date rules for "New" or "Edit" apply
    ''' only after the dispatcher sets it again. ReadXml runs before ClearText, so XmlDs is loaded
    ''' when the fields are reset.
    ''' </summary>
    Private Sub init()
        OpType = ""
        txtVendor.Enabled = True
        txtPoNo.Enabled = True
        Call ToolbarWhenLoad(tbrGeneral)
        tbrGeneral.Buttons(8).Visible = False
        MaxCount = 1
        txtPoNo.Focus()
        Call ReadXml()
        Call ClearText()
        lblSampNo.Visible = False
        txtSampNo.Visible = False
        Call ToolbarWhenLoad(tbrGeneral)
        Me.TabControl1.SelectedTab = Me.TabTrimPur
        Me.txtPoNo.Enabled = True
        Me.TabControl1.Enabled = True
        Me.pnltype.Enabled = True
        Me.pnlorderby.Enabled = True
    End Sub

    Private Sub Ena_Det(ByVal Ena As Boolean)
        grdDetails.Enabled = Ena
    End Sub

    ''' <summary>
    ''' Blocks deletion when any row's quantity cell (column 9) carries a nonzero CellTag. It stops
    ''' with a message at the first such row; otherwise it returns True.
    ''' </summary>
    Private Function Valid_ToDelete() As Boolean
        Dim I As Integer
        For I = 1 To grdDetails.MaxRows
            grdDetails.Row = I
            grdDetails.Col = 9
            If Val(grdDetails.CellTag) <> 0 Then MsgBox("Purchase Order can't Deleted, Qty already Received", MsgBoxStyle.Critical, Me.Text) : Return False
        Next
        Return True
    End Function
    ''' <summary>
    ''' Runs the checks in a fixed order and stops at the first failure. The function value starts
    ''' as False and is set True only after every check passes. Each failure shows a message,
    ''' switches to the tab that holds the field (0 for header, 1 for addresses) and focuses the
    ''' field when it is enabled.
    ''' </summary>
    Private Function Valid_ToSave() As Boolean
        Dim I As Integer
        Valid_ToSave = False
        If Val(lblCompany.Tag) = 0 Then MsgBox("Please Select the company", MsgBoxStyle.Critical, Me.Text) : Exit Function
        If Val(txtVendor.Tag) = 0 Then
            TabControl1.SelectedIndex = 0
            MsgBox("Please Select the Supplier", MsgBoxStyle.Critical, Me.Text)
            If txtVendor.Enabled = True Then txtVendor.Focus()
            Exit Function
        End If
        If Not IsDate(txtPoDT.Text) Then
            TabControl1.SelectedIndex = 0
            MsgBox("Please Enter the PO Date", MsgBoxStyle.Critical, Me.Text)
            If txtPoDT.Enabled = True Then txtPoDT.Focus()
            Exit Function
        End If
        If IsDate(txtPoDT.Text) Then
            ' gDate is the upper bound for the PO date. For a new order, the check further down
            ' also makes it the lower bound: with gDate on 10 March, a PO date of 11 March fails
            ' here, 9 March fails later, and only 10 March passes.
            If CDate(gDate) < CDate(txtPoDT.Text) Then
                TabControl1.SelectedIndex = 0
                MsgBox("Future Date Not been Allowed", MsgBoxStyle.Critical, Me.Text)
                If txtPoDT.Enabled = True Then txtPoDT.Focus()
                Exit Function
            End If
        End If
        If Not IsDate(txtDelDt.Text) Then
            TabControl1.SelectedIndex = 0
            MsgBox("Please Enter the Delivery Date", MsgBoxStyle.Critical, Me.Text)
            If txtDelDt.Enabled = True Then txtDelDt.Focus()
            Exit Function
        End If
        If IsDate(txtDelDt.Text) Then
            ' Only a PO date strictly after the delivery date is rejected, so both dates on the
            ' same day pass.
            If CDate(txtPoDT.Text) > CDate(txtDelDt.Text) Then
                TabControl1.SelectedIndex = 0
                MsgBox("Purchase Order Dt. Should be Less than Delivery Date", MsgBoxStyle.Critical, Me.Text)
                If txtDelDt.Enabled = True Then txtDelDt.Focus()
                Exit Function
            End If
        End If
        If Trim(txtUnit.Text) = "" Then
            MsgBox("Please Select Or Enter Delivery Address", MsgBoxStyle.Critical, Me.Text)
            TabControl1.SelectedIndex = 1
            If txtUnit.Enabled = True Then txtUnit.Focus()
            Exit Function
        End If
        If Trim(txtbillunit.Text) = "" Then
            MsgBox("Please Select Or Enter Billing Address", MsgBoxStyle.Critical, Me.Text)
            TabControl1.SelectedIndex = 1
            If txtUnit.Enabled = True Then txtbillunit.Focus()
            Exit Function
        End If

        If OpType = "New" Then
            Me.TabControl1.SelectedIndex = 0
            If CDate(txtPoDT.Text) < CDate(gDate) Then
                MsgBox("Past Date Should not Allow for Po. Date", MsgBoxStyle.Critical, Me.Text)
                txtPoDT.Focus() : Exit Function
            End If
        End If

        ' LCase plus InStr lets any user name containing "administrator", in any letter case, skip
        ' the backward-date rule for edits.
        If InStr(LCase(gblUserName), "administrator") = 0 Then
            If OpType = "Edit" Then
                Me.TabControl1.SelectedIndex = 0
                ' txtPoDT.Tag is expected to hold the original PO date as a parsable date. With
                ' the original on 15 May, changing to 12 May gives -3 and is rejected, while 16
                ' May gives 1 and passes.
                If DateDiff(DateInterval.Day, CDate(txtPoDT.Tag), CDate(txtPoDT.Text)) < 0 Then
                    MsgBox(" PO. Date Cannot be Change backward," & vbNewLine & vbNewLine & _
                            " PoDt is          : " & Trim(txtPoDT.Tag) & vbNewLine & vbNewLine & _
                            " Now Changed has  : " & Trim(txtPoDT.Text), MsgBoxStyle.Critical, "Po Date Validation")
                    txtPoDT.Focus() : Exit Function
                End If
            End If
        End If

        ' Only rows whose column 1 reads 1 are checked, so unselected rows may stay incomplete.
        ' Rate and quantity are tested through Text, while trim, UOM and rate UOM are tested
        ' through CellTag. SetActiveCell moves the user to the failing cell.
        For I = 1 To grdDetails.MaxRows
            grdDetails.Row = I
            grdDetails.Col = 1
            If Val(grdDetails.Text) = 1 Then
                grdDetails.Col = ColRate
                If Val(grdDetails.Text) = 0 Then
                    MsgBox("Please Enter the Rate", MsgBoxStyle.Critical, Me.Text)
                    grdDetails.SetActiveCell(ColRate, I)
                    grdDetails.Focus()
                    Exit Function
                End If
                grdDetails.Col = 3
                If Val(grdDetails.CellTag) = 0 Then
                    MsgBox("Please select the Trims ", MsgBoxStyle.Critical, Me.Text)
                    grdDetails.SetActiveCell(3, I)
                    grdDetails.Focus()
                    Exit Function
                End If
                grdDetails.Col = 9

                If Val(grdDetails.Text) = 0 Then
                    MsgBox("Please Enter the Purchase Order Qty", MsgBoxStyle.Critical, Me.Text)
                    grdDetails.SetActiveCell(9, I)
                    grdDetails.Focus()
                    Exit Function
                End If
                grdDetails.Col = CoLUOM
                If Val(grdDetails.CellTag) = 0 Then
                    MsgBox("Please select UOM", MsgBoxStyle.Critical, Me.Text)
                    grdDetails.SetActiveCell(CoLUOM, I)
                    grdDetails.Focus()
                    Exit Function
                End If
                grdDetails.Col = COLUOMRate
                If Val(grdDetails.CellTag) = 0 Then
                    MsgBox("Please select Rate UOM", MsgBoxStyle.Critical, Me.Text)
                    grdDetails.SetActiveCell(COLUOMRate, I)
                    grdDetails.Focus()
                    Exit Function
                End If

            End If
        Next
        Valid_ToSave = True
    End Function

    ''' <summary>
    ''' Returns True as soon as one selected row is found. If no row is selected, or MaxRows is zero
    ''' so the loop never runs, the function value stays False and the message is shown.
    ''' </summary>
    Private Function DetailSave() As Boolean
        Dim I As Integer
        For I = 1 To grdDetails.MaxRows
            grdDetails.Row = I
            grdDetails.Col = 1
            If Val(grdDetails.Text) = 1 Then
                DetailSave = True
                Exit For
            Else
                DetailSave = False : End If
        Next
        If DetailSave = True Then
            Exit Function

        Else
            MsgBox("Please Select Atleast One Detail to Save", MsgBoxStyle.Critical, Me.Text)
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' For each selected row, reads the rate from column 11 and the quantity from column 9 into
    ''' locals, then positions on column 13.
    ''' </summary>
    Private Sub Total()
        Dim I As Integer
        Dim TotQty As Double
        Dim Vals As Double
        For I = 1 To grdDetails.MaxRows
            grdDetails.Row = I
            grdDetails.Col = 1
            If Val(grdDetails.Text) = 1 Then
                grdDetails.Row = I
                grdDetails.Col = 11
                Vals = Val(grdDetails.Text)
                grdDetails.Row = I
                grdDetails.Col = 9
                TotQty = Val(grdDetails.Text)
                grdDetails.Col = 13

            End If
        Next

    End Sub
End Class
