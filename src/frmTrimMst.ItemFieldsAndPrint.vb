#Region "Main Form"
Partial Public Class frmTrimMst
    Inherits System.Windows.Forms.Form
#Region "Form Function"

    ''' <summary>
    ''' Fetches one trim record by id from the web service and fills the form from the first row of
    ''' the first returned table. Any second table is taken as the list of orders that use the item;
    ''' blnExist records whether it came back, and IdStyleList reads it.
    ''' </summary>
    Private Sub GetTrimDetails(ByVal lngTrimid As Long)
        Dim mobjCntTrM As New WovenServ.WovenService
        Dim mobjXMLDoc As New Xml.XmlDocument
        Dim drItRow As DataRow
        Dim strTemp As String

        ' The service result is copied into a fresh XmlDocument through its OuterXml, and cnvtToDs
        ' turns that document into the DataSet held in ItDs.
        mobjXMLDoc.LoadXml(mobjCntTrM.TrimMstRet(lngTrimid).OuterXml)
        ItDs = New DataSet
        ItDs = cnvtToDs(mobjXMLDoc)

        ' With no tables the method stops here, so the form keeps whatever values it showed before
        ' and blnExist is left unchanged.
        If ItDs.Tables.Count = 0 Then Exit Sub

        drItRow = ItDs.Tables(0).Rows(0)

        txtUserCode.Text = Trim(drItRow("Usercode"))
        txtitemdesc.Text = Trim(drItRow("ItemDesc"))
        txtColor.Text = Trim(drItRow("ItColor"))
        txtSize.Text = Trim(drItRow("ItSize"))
        txtStyle.Text = Trim(drItRow("ItStyle"))

        ' Item type T selects Trims and P selects Pack. Any other value selects Others. The
        ' checked option is coloured green and the other two navy, the same colouring the option
        ' CheckedChanged handlers use.
        Select Case drItRow("Itemtype")
            Case "T"
                OptTrims.Checked = True
                OptTrims.ForeColor = Color.Green
                optPack.ForeColor = Color.Navy
                OptOthers.ForeColor = Color.Navy
            Case "P"
                optPack.Checked = True
                OptTrims.ForeColor = Color.Navy
                optPack.ForeColor = Color.Green
                OptOthers.ForeColor = Color.Navy
            Case Else
                OptOthers.Checked = True
                OptTrims.ForeColor = Color.Navy
                optPack.ForeColor = Color.Navy
                OptOthers.ForeColor = Color.Green
        End Select

        cboUnitP.Text = Trim(drItRow("Unit"))
        cboUnitS.Text = Trim(drItRow("Secunit"))

        ' Val turns the stored conversion value into a number before it is shown, so a null-free
        ' text such as "12" displays as 12.
        txtDivide.Text = Val(drItRow("Convcalc"))

        strTemp = Trim(drItRow("StockReq"))

        ' StockReq maps to the level list as F to index 1, S to index 2, and anything else,
        ' including blank, to index 0. The HTML report also shows O as "Nothing".
        If strTemp = "F" Then
            CboLevel.SelectedIndex = 1
        ElseIf strTemp = "S" Then
            CboLevel.SelectedIndex = 2
        Else
            CboLevel.SelectedIndex = 0
        End If

        ' The rate is rounded to three places and then always shown with three decimals, so
        ' 12.3456 shows as "12.346" and 5 as "5.000".
        txtRate.Text = Format(Math.Round(Val(drItRow("Rate")), 3), "#0.000")

        txtOpStock.Text = Val(drItRow("OpStock"))
        TxtGradeA.Text = Val(drItRow("OpStockA"))
        TxtGradeB.Text = Val(drItRow("OpStockB"))

        ' Opening stock and the two grade fields stay editable when the item already has an
        ' opening stock above zero, or when the lower-cased user name contains "administrator"
        ' anywhere. A name such as "SysAdministrator" therefore also qualifies.
        If (Val(drItRow("OpStock")) > 0) Or (InStr(LCase(gblUserName), "administrator") > 0) Then
            txtOpStock.ReadOnly = False
            TxtGradeA.ReadOnly = False
            TxtGradeB.ReadOnly = False
        Else
            txtOpStock.ReadOnly = True
            TxtGradeA.ReadOnly = True
            TxtGradeB.ReadOnly = True
        End If

        txtStock.Text = Val(drItRow("StockQty"))
        ' Only an exact "Y" checks the active box, and every other value clears it.
        If drItRow("Active") = "Y" Then
            chkActivee.Checked = True
        Else
            chkActivee.Checked = False
        End If

        ' Tables.Count is at least 1 here because of the earlier exit. Exactly one table means no
        ' order list came back, so blnExist is False; two or more tables set it True.
        If ItDs.Tables.Count = 1 Then blnExist = False Else blnExist = True
        drItRow = Nothing
    End Sub

#End Region
#Region "Main Form Control Event Handles"

    Private Sub Txtitem_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtitem.GotFocus
        ' RGB builds an OLE colour value that FromOle reads back, giving the pale highlight used
        ' while a field has focus. The matching LostFocus handler restores white.
        Txtitem.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
        SetFocus(sender)
    End Sub

    Private Sub TxtContent_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContent.GotFocus
        TxtContent.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
        SetFocus(sender)
    End Sub

    Private Sub Txtitem_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtitem.TextChanged

    End Sub

    Private Sub FramBody_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FramBody.Enter

    End Sub

    ''' <summary>
    ''' A click on the label fakes an F2 press, so it runs the same lookup as the key.
    ''' Txtitem_KeyDown returns at once when its Tag already holds an id, so the click then does
    ''' nothing.
    ''' </summary>
    Private Sub _lblComponent_1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lblComponent_1.Click
        Dim k As KeyEventArgs
        k = New KeyEventArgs(Keys.F2)
        Txtitem_KeyDown(sender, k)
    End Sub

    Private Sub _lblComponent_2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lblComponent_2.Click
        Dim k As KeyEventArgs
        k = New KeyEventArgs(Keys.F2)
        TxtContent_KeyDown(sender, k)
    End Sub

    ''' <summary>
    ''' This label reaches TxtItemcode_KeyDown, which calls Retrieve to load an existing item.
    ''' </summary>
    Private Sub _lblComponent_3_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _lblComponent_3.Click
        Dim k As KeyEventArgs
        k = New KeyEventArgs(Keys.F2)
        TxtItemcode_KeyDown(sender, k)
    End Sub

    Private Sub lblUsercode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles lblUsercode.Click
        Dim k As KeyEventArgs
        k = New KeyEventArgs(Keys.F2)
        txtUserCode_KeyDown(sender, k)
    End Sub

    Private Sub txtUserCode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.TextChanged

    End Sub

    Private Sub txtUserCode_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtUserCode.KeyDown
        Dim mobjSearch As New clsGblSearch
        Dim User As clsGblSearch.BuyerType
        ' Either Return or F2 opens the buyer search. The box text is replaced only when the
        ' search reports a choice through Ret, so a cancelled search leaves the typed code in
        ' place.
        If e.KeyCode = Keys.Return Or e.KeyCode = Keys.F2 Then
            User = mobjSearch.BuyerHelp("", False, 0)
            If User.Ret = True Then
                txtUserCode.Text = Trim(User.ShCode)
            End If
        End If
    End Sub

    Private Sub Txtitem_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles Txtitem.LostFocus
        Txtitem.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
        DisposeError()
    End Sub

    Private Sub TxtContent_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContent.TextChanged

    End Sub

    Private Sub TxtContent_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtContent.LostFocus
        TxtContent.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub TxtItemcode_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemcode.TextChanged

    End Sub

    ''' <summary>
    ''' In New mode the item code box keeps a plain white background instead of the focus highlight.
    ''' </summary>
    Private Sub TxtItemcode_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemcode.GotFocus
        If Optype = "New" Then
            TxtItemcode.BackColor = Color.White
        Else
            TxtItemcode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(247, 254, 214))
        End If
    End Sub

    Private Sub TxtItemcode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TxtItemcode.LostFocus
        TxtItemcode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtUserCode_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtUserCode.LostFocus
        txtUserCode.BackColor = System.Drawing.ColorTranslator.FromOle(RGB(255, 255, 255))
    End Sub

    Private Sub txtitemdesc_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtitemdesc.TextChanged
    End Sub

    Private Sub txtitemdesc_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles txtitemdesc.LostFocus
        DisposeError()
    End Sub

    Private Sub cboUnitP_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboUnitP.SelectedIndexChanged

    End Sub

    Private Sub cboUnitP_LostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboUnitP.LostFocus
        DisposeError()
    End Sub

    ''' <summary>
    ''' Reloads both unit lists from the distinct, upper-cased, non-blank units already stored in
    ''' the trim table. Save calls it after each successful save, so newly used units appear in the
    ''' lists.
    ''' </summary>
    Public Sub UnitsAdd()
        Dim intCnt As Integer
        Dim strVal(0) As Object

        Try
            ' The list is cleared first so that repeated calls do not add duplicate entries.
            cboUnitP.Items.Clear()

            strVal = GetColumnValue("Select Distinct Upper(Unit) From tblTrimMst where " & _
                                     "Len(Ltrim(Unit))>0")
            ' Element 0 of the array returned by GetColumnValue is read as a flag, and the values
            ' are taken from index 1 to UBound. If the flag is not "Y", the list stays empty.
            If strVal(0) = "Y" Then
                For intCnt = 1 To UBound(strVal)
                    cboUnitP.Items.Add(strVal(intCnt))
                Next
            End If
        Catch ex As Exception
        End Try

        ' Each list has its own Try, so a failure while loading primary units does not stop the
        ' secondary list from loading. Errors are swallowed, and the list may stay empty or be
        ' partly filled.
        Try
            cboUnitS.Items.Clear()

            strVal = GetColumnValue("Select Distinct Upper(SecUnit) From tblTrimMst where " & _
                                     "Len(Ltrim(SecUnit))>0")

            If strVal(0) = "Y" Then
                For intCnt = 1 To UBound(strVal)
                    cboUnitS.Items.Add(strVal(intCnt))
                Next
            End If
        Catch ex As Exception
        End Try

    End Sub

    Private Sub CmdPrint_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Me.Cursor = Cursors.WaitCursor
        ' RepPrint writes Report.html and returns True only when rows were written. The same file
        ' path is then opened in the report window's browser control.
        If RepPrint() = False Then
            Me.Cursor = Cursors.Default
            MsgBox("Datas Not Found", MsgBoxStyle.OkOnly, Me.Text)
        Else
            Dim mobjReports As New frmReports
            mobjReports.WebControl.Navigate2(Application.CommonAppDataPath + "\Report.html")
            mobjReports.Show()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Builds a filter from the form, fetches the matching trim items in batches of 5000 through a
    ''' stored procedure, and writes them as an HTML table to Report.html. Returns True only when
    ''' the table was written. Every error or empty result ends with the default False.
    ''' </summary>
    Private Function RepPrint() As Boolean
        ' mGuid starts as "T" to mark the first request. After each batch it is replaced by the
        ' continuation value the procedure returns.
        Dim mGuid As String = "T"
        Dim dsTrimMst As DataSet
        Dim mSqlQry, mSqlStr As String, mCntRow As Long
        Dim mstrSql, mItemType As String, mBlnDetExist As Boolean = False
        Dim mrowTrimMst As DataRow
        Dim strComp As String, strDesc As String
        Dim dsTrimMstPageBreak As DataSet
        Dim mstrHTMLstr As System.Text.StringBuilder
        Dim mstrCrWhr, mstrCrHdr, mstrCrBody, mstrCrFooter, mKesh, mstrCrNxtPage, remarks As String
        Dim mintTotStyles As Integer
        dsTrimMst = New DataSet
        mintTotStyles = 0
        mstrHTMLstr = New System.Text.StringBuilder
        Dim mobjTrimMst As New WovenServ.WovenService
        Dim mXMLDoc As New Xml.XmlDocument
        Dim omXMLDoc As New Xml.XmlDocument

        Dim Str1 As String

        Try
            mstrSql = Nothing
            mItemType = Nothing
            mSqlQry = ""

            ' Each filter is added only when its field holds something. Single quotes in the type
            ' tag and item code are doubled so they stay inside the SQL literal. The content id
            ' passes through Val and is therefore numeric.
            If Val(Txtitem.Tag) <> 0 Then
                mSqlQry = mSqlQry & " and T.TypeId = '" & Replace(Trim(Txtitem.Tag), "'", "''") & "'"
            End If
            If Val(TxtContent.Tag) <> 0 Then
                mSqlQry = mSqlQry & " and T.Contentid = '" & Val(TxtContent.Tag) & "'"
            End If
            If Trim(TxtItemcode.Text) <> "" Then
                mSqlQry = mSqlQry & " and T.ItemCode = '" & Replace(Trim(TxtItemcode.Text), "'", "''") & "'"
            End If

            ' The item type filter follows the checked option, T, P or O.
            If OptTrims.Checked = True Then
                mSqlQry = mSqlQry & "and ItemType = 'T'"
            ElseIf optPack.Checked = True Then
                mSqlQry = mSqlQry & "and ItemType = 'P'"
            ElseIf OptOthers.Checked = True Then
                mSqlQry = mSqlQry & "and ItemType = 'O'"
            End If

            mstrSql = "select T.TrimId as TrimId," & _
                      "isnull(itemDesc,'') as itemDesc, " & _
                      "isnull(Content,'') as Content," & _
                      "isnull(ItColor,'') as itColor, " & _
                      "isnull(Itsize,'') as ItSize," & _
                      "isnull(ItStyle,'' )  as ItStyle, " & _
                      " (opstock + stockqty) as totalqty, " & _
                      "isnull(Unit,'') as Unit, " & _
                      " isnull(SecUnit,'') as SecUnit," & _
                      "isnull(T.Active,'') as Active," & _
                      " isnull(ItemCode,'') as ItemCode," & _
                      "isnull(UserCode,'') as UserCode, " & _
                      " isnull(StockReq,'') as StockReq " & _
                      " from tblTrimMst T, tblContentMst C where T.ContentId = C.ContentId " & _
                      " " & Trim(mSqlQry)
            ' Escape on the form sets Cancel, and the report is then abandoned before any request
            ' is made.
            If Cancel = True Then GoTo RetFunc

LoopRecs:

            ' Left of 7 characters keeps "select ", and the rest of the query is appended after "
            ' Top 5000 ". This caps each batch at 5000 rows.
            mSqlStr = Strings.Left(Trim(mstrSql), 7) & " Top 5000 " & Mid(mstrSql, 8, Len(mstrSql))

            ' The SQL text and the continuation value are sent as the @Qry and @Guid parameters of
            ' RetItemCode.
            Dim pSqlStat As New Target.WovenServ.SqlParameter
            pSqlStat.ParameterName = "@Qry"
            pSqlStat.DbType = Target.WovenServ.DbType.String
            pSqlStat.Value = mSqlStr
            Dim pGuid As New Target.WovenServ.SqlParameter
            pGuid.ParameterName = "@Guid"
            pGuid.DbType = Target.WovenServ.DbType.String
            pGuid.Value = mGuid

            Try
                Dim aprParam() As Target.WovenServ.SqlParameter = {pSqlStat, pGuid}
                Str1 = mobjTrimMst.FillDatasetFromProcedure("RetItemCode", aprParam).OuterXml
            Catch ex As Exception
                MsgBox(ex.Message)
                GoTo RetFunc

            End Try
            omXMLDoc.LoadXml(Str1)
            dsTrimMst = cnvtToDs(omXMLDoc)
            ' A reply with fewer than two tables is treated as no records, because table 1 carries
            ' the continuation value read below.
            If dsTrimMst.Tables.Count < 2 Then
                MsgBox("Records Not Found", MsgBoxStyle.Information, Me.Text)
                GoTo RetFunc
            End If
            ' The accumulating DataSet is cloned only on the first pass. Clone copies the schema
            ' with no rows, and later passes only add rows to it.
            If mGuid = "T" Then
                dsTrimMstPageBreak = dsTrimMst.Clone
            End If
            mGuid = dsTrimMst.Tables(1).Rows(0).Item(0)
            ' Every row of this batch is copied into the accumulated table, so the report holds
            ' all batches in arrival order.
            For mCntRow = 0 To dsTrimMst.Tables(0).Rows.Count - 1
                dsTrimMstPageBreak.Tables(0).ImportRow(dsTrimMst.Tables(0).Rows(mCntRow))
            Next
            ' A full batch of 5000 means more rows may remain, so another request is sent with the
            ' returned continuation value. For 12,000 matching rows the batches are 5000, 5000 and
            ' 2000, and the loop ends on the batch of 2000.
            If dsTrimMst.Tables(0).Rows.Count = 5000 Then GoTo LoopRecs
            If dsTrimMst.Tables(0).Rows.Count = 5000 Then GoTo LoopRecs

            strComp = ""
            strDesc = ""

            'Code For Making trimmst

            mstrHTMLstr.Append("<Html><Body><H2 Align=Center > <Font Face=Verdana>  Trim Master </Font> </H2><Center><TABLE border=1 cellspacing = 0 width=750> ")

        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
            GoTo RetFunc
        End Try


        ' Dir returns an empty string when the file is missing, so an existing report is deleted
        ' only when it is present.
        If Len(Dir(Application.CommonAppDataPath + "\Report.html", FileAttribute.Normal)) <> 0 Then
            Kill(Application.CommonAppDataPath + "\Report.html")
        End If

        Try
            ' The clone carries the reply's tables, so this holds whenever the fetch succeeded.
            ' Column headings are written once, before the rows.
            If dsTrimMstPageBreak.Tables.Count <> 0 Then
                mrowTrimMst = dsTrimMstPageBreak.Tables(0).Rows(0)

                mstrHTMLstr.Append(" <TR><TD Width = 30 > <Font Face=Verdana size=1> S.No   &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Item Desc   &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> content   &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Item Color &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Item Size  &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Item Style   &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Stock Qty   &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Prim Unit  &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Sec Unit   &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Active   &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Item Code   &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> User Code   &nbsp; </FONT> </TD> ")
                mstrHTMLstr.Append(" <TD Width = 150 > <Font Face=Verdana size=1> Con Level   &nbsp; </FONT> </TD></TR> ")

                ' strComp holds the description of the previous row. It is seeded with row 0 so
                ' the comparison has a starting value.
                strComp = dsTrimMstPageBreak.Tables(0).Rows(0).Item("ItemDesc")

                For mCntRow = 0 To dsTrimMstPageBreak.Tables(0).Rows.Count - 1
                    mrowTrimMst = dsTrimMstPageBreak.Tables(0).Rows(mCntRow)
                    ' The serial number is the zero-based row index plus 1.
                    mstrHTMLstr.Append(" <TR><TD Width = 30 align = center><Font Face=Verdana size=1 Color=Black align = Center>" & Val(mCntRow) + 1 & "&nbsp;</FONT> </TD>")
                    ' A description equal to the one just above is shown blank, so a run of
                    ' identical descriptions prints only on its first row. For "Button", "Button",
                    ' "Zip" the column reads "Button", blank, "Zip". Only adjacent rows are
                    ' compared.
                    If mCntRow > 0 And strComp = dsTrimMstPageBreak.Tables(0).Rows(mCntRow).Item("ItemDesc") Then
                        mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>")
                    Else
                        mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("itemDesc")) & "&nbsp;</FONT> </TD>")
                        strComp = dsTrimMstPageBreak.Tables(0).Rows(mCntRow).Item("ItemDesc")
                    End If


                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("Content")) & "&nbsp;</FONT> </TD>")
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("ItColor")) & "&nbsp;</FONT> </TD>")
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("ItSize")) & "&nbsp;</FONT> </TD>")
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("ItStyle")) & "&nbsp;</FONT> </TD>")
                    ' TotalQty is opening stock plus stock quantity, added together in the query.
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("TotalQty")) & "&nbsp;</FONT> </TD>")
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("Unit")) & "&nbsp;</FONT> </TD>")
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("SecUnit")) & "&nbsp;</FONT> </TD>")
                    ' Active prints YES only for a trimmed "Y", and NO for anything else.
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & IIf(Trim(mrowTrimMst("Active")) = "Y", "YES", "NO") & "&nbsp;</FONT> </TD>")
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("ItemCode")) & "&nbsp;</FONT> </TD>")
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(mrowTrimMst("UserCode")) & "&nbsp;</FONT> </TD>")

                    ' StockReq codes print as words: F is "First Level", O is "Nothing", S is
                    ' "Second Level", and any other code prints blank.
                    If Trim(mrowTrimMst("StockReq")) = "F" Then
                        remarks = "First Level"
                    ElseIf Trim(mrowTrimMst("StockReq")) = "O" Then
                        remarks = "Nothing"
                    ElseIf Trim(mrowTrimMst("StockReq")) = "S" Then
                        remarks = "Second Level"
                    Else
                        remarks = ""
                    End If
                    mstrHTMLstr.Append(" <TD  Width = 150><Font Face=Verdana size=1 Color=Black>" & Trim(remarks) & "&nbsp;</FONT> </TD></TR>")
                Next

                mstrHTMLstr.Append(" </Table><P></P> <Center>")
                mrowTrimMst = Nothing
                ' The True result is set only after all rows are appended, so an exception
                ' part-way leaves the result False.
                RepPrint = True
            End If
            ' The closing tags are added even when no rows were written, so the file is complete
            ' HTML either way.
            mstrHTMLstr.Append("  </Body></Html>")
            Dim FILE_NAME As String = Application.CommonAppDataPath + "\Report.html"

            ' FileMode.Create replaces any existing file. Closing the writer flushes the text
            ' before CmdPrint_Click opens the file.
            Dim objStream As New System.IO.FileStream(FILE_NAME, System.IO.FileMode.Create)
            With New System.IO.StreamWriter(objStream)
                .Write(mstrHTMLstr.ToString)
                .Close()
                objStream.Close()
            End With
        Catch ex As Exception
            Me.Cursor = Cursors.Default
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
RetFunc:
    End Function
#End Region
#Region "Function"
    ''' <summary>
    ''' Builds the message shown when an item cannot be deleted, listing the orders from the second
    ''' table that GetTrimDetails loaded into ItDs. Returns an empty string when there is no such
    ''' table or when an error occurs.
    ''' </summary>
    Public Function IdStyleList() As String
        Dim strBuff As String
        Dim intCnt As Long
        Dim intRows As Integer
        Dim drStyle As DataRow

        Try
            If ItDs.Tables.Count < 2 Then
                IdStyleList = ""
                Exit Function
            End If

            strBuff = "Items Involved In Following Orders,Can't be Delete"
            strBuff = strBuff & vbCrLf & vbCrLf
            ' The order rows are read from last to first, and at most 30 lines are listed. For 45
            ' rows, rows 44 down to 15 are shown.
            For intCnt = ItDs.Tables(1).Rows.Count - 1 To 0 Step -1
                ' intRows starts at 0 by the VB default, and it counts the lines added so far.
                If intRows = 30 Then Exit For
                drStyle = ItDs.Tables(1).Rows(intCnt)
                ' The order number goes through Val and prints as a number. Style and article
                ' number are trimmed, and each order takes one line.
                strBuff = strBuff & "Ipono :" & Val(drStyle("Ipono")) & _
                                    " Style : " & Trim(drStyle("Style")) & _
                                     " ArtNo : " & Trim(drStyle("Artno")) & vbCrLf
                drStyle = Nothing
                intRows = intRows + 1
            Next

            IdStyleList = strBuff

        Catch ex As Exception
            IdStyleList = ""
        End Try
    End Function
#End Region

End Class
#End Region
