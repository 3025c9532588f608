' Prints a fabric QC pass delivery challan and supplies shared helpers for forms: toolbar button
' visibility per screen state, an error-provider pair, XML and DataSet conversion, a config-based
' file name and a row-count check on a view. PrintFabQc fetches one XML document from the woven
' service, turns it into a DataSet through GetDataSet, and writes it as fixed-width text through
' DosPrint. The toolbar routines all expect a toolbar of at least nine buttons and only touch
' buttons whose Tag is non-empty. ShowError and DisposeError share gblErrCont, so DisposeError
' acts on whatever ShowError last stored.
Option Strict Off
Option Explicit On

Imports Target.WovenServ
Imports System.Drawing.Printing
Imports VB = Microsoft.VisualBasic
Imports System.Configuration
Imports System.Windows.Forms
Imports Kokarako.ImageMarker.UIHost


Partial Public Module modCommon

    ''' <summary>
    ''' Builds the challan from three tables of one service reply: table 0 row 0 holds vendor,
    ''' receipt and QC header fields, table 1 row 0 holds company details, and table 2 is the item
    ''' grid. It also reads every row of table 0 for IPO numbers. Any missing table or empty table 0
    ''' or 1 throws at the first Rows(0) access.
    ''' </summary>
    Private Sub PrintFabQc()

        ' Answering No returns before any service call or printing.
        If MsgBox("Do U Want to Print ? ", MsgBoxStyle.YesNo) = MsgBoxResult.No Then
            Exit Sub
        End If
        Dim objService As New Target.WovenServ.WovenService
        Dim dsInvRec As New DataSet
        Dim strDs As String
        ' The reply is an XmlNode; its OuterXml is reparsed by GetDataSet into tables.
        strDs = objService.MultiQCFabRecPrint("310").OuterXml
        dsInvRec = GetDataSet(strDs)

        ' A page is 72 lines of 70 characters, with page numbers on.
        Dim objDosPrint As New DosPrint
        objDosPrint = New DosPrint
        objDosPrint.LeftMargin = 2
        objDosPrint.TopMargin = 1
        objDosPrint.BottomMargin = 1
        objDosPrint.PageHeight = 72
        objDosPrint.AllowPageNo = True
        objDosPrint.PageWidth = 70

        objDosPrint.PrintHeader("Fabric QcPass Delivery Challan", objDosPrint.PageWidth, DosPrint.Align.Centre, " ")

        objDosPrint.NewLine()
        ' Two columns of 38 characters each: company details print on the left and vendor details
        ' on the right, line by line below.
        objDosPrint.TableColumnCount = 2
        objDosPrint.AllColumnWidth = 38
        objDosPrint.AllColumnAlignment = DosPrint.Align.Left
        objDosPrint.Tab(objDosPrint.LeftMargin)
        objDosPrint.PrintTableTopBorder()
        objDosPrint.NewLine()

        Dim dsRow As DataRow

        objDosPrint.Tab(objDosPrint.LeftMargin)
        ' dsRow stays on table 0 row 0 for every header field until it is cleared after the
        ' remarks line.
        dsRow = dsInvRec.Tables(0).Rows(0)
        objDosPrint.PrintItem(New String() {Trim(dsInvRec.Tables(1).Rows(0).Item("Company")), Trim(dsRow.Item("Vendor"))})
        objDosPrint.NewLine()

        objDosPrint.Tab(objDosPrint.LeftMargin)
        objDosPrint.PrintItem(New String() {Trim(dsInvRec.Tables(1).Rows(0).Item("CAddr1")) & "," & Trim(dsInvRec.Tables(1).Rows(0).Item("CAddr2")), Trim(dsRow.Item("VAddr1")) & "," & Trim(dsRow.Item("VAddr2"))})
        objDosPrint.NewLine()

        objDosPrint.Tab(objDosPrint.LeftMargin)
        objDosPrint.PrintItem(New String() {Trim(dsInvRec.Tables(1).Rows(0).Item("CArea")), Trim(dsRow.Item("VArea"))})
        objDosPrint.NewLine()

        objDosPrint.Tab(objDosPrint.LeftMargin)
        objDosPrint.PrintItem(New String() {Trim(dsInvRec.Tables(1).Rows(0).Item("CCity")) & " : " & Trim(dsInvRec.Tables(1).Rows(0).Item("CPin")), Trim(dsRow.Item("VCity")) & " : " & Trim(dsRow.Item("VPin"))})
        objDosPrint.NewLine()

        objDosPrint.Tab(objDosPrint.LeftMargin)
        objDosPrint.PrintItem(New String() {Trim(dsInvRec.Tables(1).Rows(0).Item("CState")), Trim(dsRow.Item("VState"))})
        objDosPrint.NewLine()

        objDosPrint.Tab(objDosPrint.LeftMargin)
        objDosPrint.PrintItem(New String() {"Ph. No. : " & Trim(dsInvRec.Tables(1).Rows(0).Item("CTel")), "Ph. No.: " & Trim(dsRow.Item("VTel"))})
        objDosPrint.NewLine()

        objDosPrint.Tab(objDosPrint.LeftMargin)

        objDosPrint.CloseTable()
        objDosPrint.NewLine()

        objDosPrint.Tab(objDosPrint.LeftMargin)
        ' CDate turns the stored dates into Date values, which concatenation then renders in the
        ' current culture's short form.
        objDosPrint._PrintItem(New String() {"Supp Dc.No./DC.Date : " & Trim(dsRow.Item("DCNO")) & "/" & CDate(dsRow.Item("DcDt")), "GRN No./Date : " & Trim(dsRow.Item("RecNO")) & "/" & CDate(dsRow.Item("RecDt"))})
        objDosPrint.NewLine()
        objDosPrint.Tab(objDosPrint.LeftMargin)

        ''''''''''''''''''''''''IPO LOT WISE PRINT

        Dim strlistUniqeIpo(0) As String
        ' Collects distinct trimmed IPO numbers in first-seen order. The array always keeps one
        ' empty slot at its end: a new value fills that slot, then the array grows by one. For
        ' rows A, B, A the array goes {""} to {A,""} to {A,B,""}, and the second A is skipped. An
        ' empty IPO number matches the spare empty slot, so it is never listed.
        Dim iCntMtchIpo As Integer = 0
        While iCntMtchIpo <= dsInvRec.Tables(0).Rows.Count - 1
            If Array.IndexOf(strlistUniqeIpo, Trim(dsInvRec.Tables(0).Rows(iCntMtchIpo).Item("IPONO"))) < 0 Then
                strlistUniqeIpo(UBound(strlistUniqeIpo)) = Trim(dsInvRec.Tables(0).Rows(iCntMtchIpo).Item("IPONO"))
                ReDim Preserve strlistUniqeIpo(UBound(strlistUniqeIpo) + 1)
            End If
            iCntMtchIpo = iCntMtchIpo + 1
        End While
        ' Drops the spare trailing slot, leaving {A,B} in the example; with no values collected
        ' this leaves a zero-length array.
        ReDim Preserve strlistUniqeIpo(UBound(strlistUniqeIpo) - 1)
        ' The IPO line prints only when at least one value was collected, joined by "/", e.g. "IPO
        ' No : A/B".
        If strlistUniqeIpo.Length > 0 Then
            objDosPrint.PrintString("IPO No : ")
            For IpoCnt As Integer = 0 To UBound(strlistUniqeIpo)
                objDosPrint.PrintString(strlistUniqeIpo(IpoCnt))
                If IpoCnt <> UBound(strlistUniqeIpo) Then
                    objDosPrint.PrintString("/")
                End If
            Next
            objDosPrint.NewLine()
            objDosPrint.Tab(objDosPrint.LeftMargin)
        End If

        objDosPrint._PrintItem(New String() {"Remarks : " & Trim(dsRow.Item("Remarks")), "Qc. NO./Date : " & Trim(dsRow.Item("QcNO")) & "/" & CDate(dsRow.Item("QcDt"))})
        objDosPrint.NewLine()
        objDosPrint.Tab(objDosPrint.LeftMargin)

        dsRow = Nothing

        ' Item grid columns total 73 characters (15+12+7+15+8+6+5+5); columns 4 and 5 are
        ' right-aligned with three decimals.
        objDosPrint.Table = dsInvRec.Tables(2)
        objDosPrint.ColumnAlignment(4) = DosPrint.Align.Right
        objDosPrint.ColumnAlignment(5) = DosPrint.Align.Right
        objDosPrint.ColumnHeader(0) = "Style/ArtNo"
        objDosPrint.ColumnWidth(0) = 15
        objDosPrint.ColumnWidth(1) = 12
        objDosPrint.ColumnWidth(2) = 7
        objDosPrint.ColumnWidth(3) = 15
        objDosPrint.ColumnWidth(4) = 8
        objDosPrint.ColumnWidth(5) = 6
        objDosPrint.ColumnWidth(6) = 5
        objDosPrint.ColumnWidth(7) = 5
        objDosPrint.ColumnDecimalDigits(4) = 3
        objDosPrint.ColumnDecimalDigits(5) = 3
        objDosPrint.PrintTable()

        ' The summary row covers the same two numeric columns 4 and 5.
        objDosPrint.SummaryFields = New Integer() {4, 5}
        objDosPrint.InsertSummary(DosPrint.Align.Right)

        objDosPrint.NewLine()
        objDosPrint.Tab(objDosPrint.LeftMargin)

        ' The receiving user comes from the global user details, not from the reply.
        objDosPrint.PrintString("Goods Received By : " & Trim(gblUserDet.strUserName), objDosPrint.PageWidth, DosPrint.Align.Left)
        objDosPrint.NewLine()
        objDosPrint.Tab(objDosPrint.LeftMargin)
        objDosPrint.NewLine()
        objDosPrint.Tab(objDosPrint.LeftMargin)

        objDosPrint.PrintString("Receive Material By ", objDosPrint.PageWidth, DosPrint.Align.Left)
        objDosPrint.NewLine()
        objDosPrint.Tab(objDosPrint.LeftMargin)
        objDosPrint.NewLine()
        objDosPrint.Tab(objDosPrint.LeftMargin)

        objDosPrint.PrintString("Signature ")
        objDosPrint.Tab(20)
        objDosPrint.PrintString("Authorised Signatory")

        ' The report is shown only after all lines are written, so every print call above must
        ' come first.
        objDosPrint.DisplayReport(1)

    End Sub
    ''' <summary>
    ''' Sets the shared text font and label colour; RGB(0, 0, 128) gives 128 * 65536 = 8388608.
    ''' </summary>
    Public Sub CommonSettings()
        txtFont = New Font("verdana", 8, FontStyle.Regular)
        lblForeColor = RGB(0, 0, 128)
    End Sub
    ''' <summary>
    ''' Each call stores a new ErrorProvider in gblErrCont, replacing the reference to any earlier
    ''' one before the message is set on the control.
    ''' </summary>
    Public Sub ShowError(ByVal cntl As Control, ByVal ErrMsg As String)
        gblErrCont = New ErrorProvider
        gblErrCont.SetError(cntl, ErrMsg)
    End Sub
    ''' <summary>
    ''' Disposes only the provider stored by the latest ShowError, which clears the error icon it
    ''' set.
    ''' </summary>
    Public Sub DisposeError()
        gblErrCont.Dispose()
    End Sub
    ''' <summary>
    ''' Load state shows buttons 0, 3, 5, 7 and 8 and hides 1, 2, 4, 6 and 9. A button with an empty
    ''' or missing Tag is left as it is, because Len of an empty value is 0.
    ''' </summary>
    Public Sub ToolbarWhenLoad(ByVal tolbar As ToolBar)
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = True
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
            If Len(.Buttons(3).Tag) > 0 Then .Buttons(3).Visible = True
            If Len(.Buttons(4).Tag) > 0 Then .Buttons(4).Visible = False
            If Len(.Buttons(5).Tag) > 0 Then .Buttons(5).Visible = True
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = False
            If Len(.Buttons(7).Tag) > 0 Then .Buttons(7).Visible = True
            If Len(.Buttons(8).Tag) > 0 Then .Buttons(8).Visible = True
            ' A nine-button toolbar stops here so Buttons(9) is never indexed; fewer than nine
            ' buttons throws on an earlier index.
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then .Buttons(9).Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Add state shows buttons 4, 5 and 6 and hides all the others.
    ''' </summary>
    Public Sub ToolbarWhenAdd(ByVal tolbar As ToolBar)
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
            If Len(.Buttons(3).Tag) > 0 Then .Buttons(3).Visible = False
            If Len(.Buttons(4).Tag) > 0 Then .Buttons(4).Visible = True
            If Len(.Buttons(5).Tag) > 0 Then .Buttons(5).Visible = True
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = True
            If Len(.Buttons(7).Tag) > 0 Then .Buttons(7).Visible = False
            If Len(.Buttons(8).Tag) > 0 Then .Buttons(8).Visible = False
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then .Buttons(9).Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Exit or cancel state shows buttons 5, 6 and 7 and hides all the others.
    ''' </summary>
    Public Sub ToolbarWhenExitCancel(ByVal tolbar As ToolBar)
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
            If Len(.Buttons(3).Tag) > 0 Then .Buttons(3).Visible = False
            If Len(.Buttons(4).Tag) > 0 Then .Buttons(4).Visible = False
            If Len(.Buttons(5).Tag) > 0 Then .Buttons(5).Visible = True
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = True
            If Len(.Buttons(7).Tag) > 0 Then .Buttons(7).Visible = True
            If Len(.Buttons(8).Tag) > 0 Then .Buttons(8).Visible = False
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then .Buttons(9).Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Edit-or-exit state shows buttons 1, 3, 6 and 7 and hides the others.
    ''' </summary>
    Public Sub ToolbarWhenEditOrExit(ByVal tolbar As ToolBar)
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = True
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
            If Len(.Buttons(3).Tag) > 0 Then .Buttons(3).Visible = True
            If Len(.Buttons(4).Tag) > 0 Then .Buttons(4).Visible = False
            If Len(.Buttons(5).Tag) > 0 Then .Buttons(5).Visible = False
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = True
            If Len(.Buttons(7).Tag) > 0 Then .Buttons(7).Visible = True
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = True
            If Len(.Buttons(8).Tag) > 0 Then .Buttons(8).Visible = False
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then .Buttons(9).Visible = False
        End With
    End Sub
    ''' <summary>
    ''' Edit-or-delete state hides buttons 0, 4 and 8 and shows the rest, including a tenth button
    ''' when present.
    ''' </summary>
    Public Sub ToolbarWhenEditOrDelete(ByVal tolbar As ToolBar)
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = True
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = True
            If Len(.Buttons(3).Tag) > 0 Then .Buttons(3).Visible = True
            If Len(.Buttons(4).Tag) > 0 Then .Buttons(4).Visible = False
            If Len(.Buttons(5).Tag) > 0 Then .Buttons(5).Visible = True
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = True
            If Len(.Buttons(7).Tag) > 0 Then .Buttons(7).Visible = True
            If Len(.Buttons(8).Tag) > 0 Then .Buttons(8).Visible = False
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then .Buttons(9).Visible = True
        End With
    End Sub

    ''' <summary>
    ''' Joins the ClientPathName setting, the machine name and the given name with no separator
    ''' between them: prefix P, machine PC1 and name "Inv" give "PPC1Inv.xml".
    ''' </summary>
    Public Function CreateFileName(ByVal strFileName As String) As String
        Return ConfigurationSettings.AppSettings("ClientPathName") & System.Windows.Forms.SystemInformation.ComputerName.ToString _
               & strFileName & ".xml"
    End Function
    ''' <summary>
    ''' GetXml writes the DataSet's data without its schema, so the returned document carries only
    ''' data elements.
    ''' </summary>
    Public Function GetXMLDoc(ByVal AdoDs As DataSet) As Xml.XmlDocument
        GetXMLDoc = New Xml.XmlDocument
        GetXMLDoc.LoadXml(AdoDs.GetXml)
    End Function

    Public Sub ConfigFile()
        MsgBox(ConfigurationSettings.AppSettings("FileNme"))
    End Sub

    ''' <summary>
    ''' Parses the string into a DOM and hands the DOM to cnvtToDs for the table conversion;
    ''' malformed XML throws from LoadXml.
    ''' </summary>
    Public Function GetDataSet(ByVal XmlString As String, Optional ByVal strFilePathName As String = "") As DataSet

        Dim objDom As Xml.XmlDocument
        Dim objTempDs As DataSet
        objDom = New Xml.XmlDocument
        objTempDs = New DataSet

        objDom.LoadXml(XmlString)
        GetDataSet = cnvtToDs(objDom)
    End Function

    ''' <summary>
    ''' Returns True when the named view has at least one row whose id equals Id; otherwise the
    ''' function's default False is returned.
    ''' </summary>
    Public Function Check4Del(ByVal VName As String, ByVal Id As Integer) As Boolean
        Dim ds As New DataSet
        Dim strsql As String
        Dim Intcnt As Integer
        ' VName and Id are concatenated straight into the SQL text, so VName must be an existing
        ' table or view name.
        strsql = "select Count('X')as Occurence from " & VName & "  where id= " & Id
        ds = ExecuateQuery(strsql)
        ' Val then CInt turns the single count cell into an Integer, with a null or non-numeric
        ' value becoming 0.
        Intcnt = CInt(Val(ds.Tables(0).Rows(0).Item(0)))
        If Intcnt > 0 Then
            Check4Del = True
            Exit Function
        Else
            Exit Function
        End If
    End Function

    ''' <summary>
    ''' New state shows only buttons 4 and 5 and hides all the others, including a tenth button when
    ''' present.
    ''' </summary>
    Public Sub ToolbarWhenNew(ByVal tolbar As ToolBar)
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
            If Len(.Buttons(3).Tag) > 0 Then .Buttons(3).Visible = False
            If Len(.Buttons(4).Tag) > 0 Then .Buttons(4).Visible = True
            If Len(.Buttons(5).Tag) > 0 Then .Buttons(5).Visible = True
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = False
            If Len(.Buttons(7).Tag) > 0 Then .Buttons(7).Visible = False
            If Len(.Buttons(8).Tag) > 0 Then .Buttons(8).Visible = False
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then .Buttons(9).Visible = False
        End With
    End Sub

    ''' <summary>
    ''' Gives the same pattern as ToolbarWhenNew: buttons 4 and 5 shown, all others hidden.
    ''' </summary>
    Public Sub ToolbarWhenEdit(ByVal tolbar As ToolBar)
        With tolbar
            If Len(.Buttons(0).Tag) > 0 Then .Buttons(0).Visible = False
            If Len(.Buttons(1).Tag) > 0 Then .Buttons(1).Visible = False
            If Len(.Buttons(2).Tag) > 0 Then .Buttons(2).Visible = False
            If Len(.Buttons(3).Tag) > 0 Then .Buttons(3).Visible = False
            If Len(.Buttons(4).Tag) > 0 Then .Buttons(4).Visible = True
            If Len(.Buttons(5).Tag) > 0 Then .Buttons(5).Visible = True
            If Len(.Buttons(6).Tag) > 0 Then .Buttons(6).Visible = False
            If Len(.Buttons(7).Tag) > 0 Then .Buttons(7).Visible = False
            If Len(.Buttons(8).Tag) > 0 Then .Buttons(8).Visible = False
            If .Buttons.Count = 9 Then Exit Sub
            If Len(.Buttons(9).Tag) > 0 Then .Buttons(9).Visible = False
        End With
    End Sub
End Module
