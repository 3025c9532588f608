' Builds an HTML critical-path report for one critical id and shows it in a report window, and
' provides combo-box, image-id and image-XML helpers. The report path sends a query to the
' WovenService, turns the returned XML into a DataSet, writes the HTML to Report.html under the
' common application data folder, and opens that file in frmReports. Every data field placed in
' the report goes through HtmlText. CreateXMlFile must run before UpdateXMlFile, because
' UpdateXMlFile edits the PicDr row that CreateXMlFile created. Both use module-level state
' (PicDs, PicDt, PicDr, strWebRef, ExePath).
Imports Microsoft.Office
Imports Microsoft.VisualBasic.Compatibility
Imports System.IO
Partial Public Module modCommon
#Region " Critical Path "


    ''' <summary>
    ''' Builds the page in three strings: strSql holds the title and the header block, strsname
    ''' holds the grouped detail table, and strBody holds the "Prepared By" footer. They are joined
    ''' in that order before the file is written. Errors are shown in a message box rather than
    ''' raised to the caller.
    ''' </summary>
    Public Sub CriticalSamplePrint(ByVal lngCritId As Long)

        Dim intNextRow As Integer
        Dim strSno As Integer
        Dim drDtl() As DataRow
        Dim lngNo As Long
        Dim doc As New System.Xml.XmlDocument()
        ' Create a new XmlDocument
        Dim objSamp As New WovenServ.WovenService
        Dim DsCriticalPath As New DataSet
        Dim intCnt As Integer
        Dim intRow As Integer
        Dim strsname, strdt1 As String, strHTMLPath As String
        Dim strSql, strQuery, strBody, strFind, strOrderNo As String
        Dim strXml As String
        Try

            strdt1 = ""
            strsname = ""
            strSql = ""
            strOrderNo = ""
            strSql = "<TR><TD Width = 35 Align =  Center> <Font Face=Verdana size=1 color=Black> S.No </FONT> </TD> "

            ' -populate header-
            strQuery = ""
            strQuery = "Select * from VCritcalPath Where Criticalid=" & lngCritId

            ' The XML text is kept in strXml because the code after this Try reads it again. Any
            ' failure up to this point leaves the sub before that code runs.
            strXml = objSamp.ExecuteQuery(strQuery).OuterXml

            strdt1 = "Fabric Development" & lngCritId

            strSql = "<Html><Body><H4 Align=Center > <Font Face=Verdana> Fabric Development </Font> <br><br><TABLE border=0 align=center cellspacing = 0 Width  =  600>"

            Dim TPdoc As New System.Xml.XmlDocument
            TPdoc.LoadXml(strXml)

            DsCriticalPath = cnvtToDs(TPdoc)
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "Critical path")
            Exit Sub
        End Try
        strFind = CreateFileName("MasterReport")
        ' This DataSet is the one used for the report. The call sits outside both Try blocks, so
        ' an exception here goes to the caller instead of a message box.
        DsCriticalPath = GetDataSet(strXml, strFind)

        Try

            ' Only the table count is checked. If the first table has no rows, Rows(0) raises an
            ' error and the Catch below shows it, instead of the "Records Not found" branch.
            If DsCriticalPath.Tables.Count <> 0 Then
                ' The header block takes Company, Buyer, Style, OrderNo, Criticalid and EntryDDt
                ' from the first row only. Later rows are assumed to share these values.
                With DsCriticalPath.Tables(0).Rows(0)
                    strSql = strSql & "<TR><TD Width = 300 Align =  left > <Font Face=Verdana size=1> Company : " & HtmlText(Trim(.Item("Company"))) & "&nbsp;</FONT> </TD> "
                    strSql = strSql & "<TD Width = 300 Align =  left > <Font Face=Verdana size=1><b> Buyer : </b>" & HtmlText(Trim(.Item("Buyer"))) & "&nbsp;</FONT></TD></TR> "
                    strSql = strSql & "<TR><TD Width = 300 Align =  left > <Font Face=Verdana size=1><b>  Style :</b> " & HtmlText(Trim(.Item("Style"))) & "&nbsp;</FONT> </TD> "
                    strSql = strSql & "<TD Width = 300 Align =  left > <Font Face=Verdana size=1><b> OrderNo : " & HtmlText(Trim(.Item("OrderNo"))) & "&nbsp;</FONT></TD></TR> "
                    strSql = strSql & "<TR><TD Width = 300 Align =  left > <Font Face=Verdana size=1><b>  CriticalNo : " & HtmlText(Trim(.Item("Criticalid"))) & "</b>&nbsp;</FONT> </TD> "
                    strSql = strSql & "<TD Width = 300 Align =  left > <Font Face=Verdana size=1>  Date : " & HtmlText(Trim(.Item("EntryDDt"))) & "&nbsp;</FONT></TD></TR> "
                    strSql = strSql & "</TABLE><br>"


                    ' The detail table has eight columns: SNo, Package Details, Fabric spanning
                    ' two columns, Critical Date, Due Date, Completed and Comments. Each row
                    ' written below must total eight cells, counting rowspans.
                    strSql = strSql & "<TABLE border=1 Align=Center cellspacing = 0 Width  =  750><TR>"
                    strSql = strSql & "<TD Width = 50 Align =  Center > <Font Face=Verdana size=1><b>  SNo  </b></FONT> </TD> "
                    strSql = strSql & "<TD Width = 100 Align =  Center> <Font Face=Verdana size=1><b> Package Details </b></FONT> </TD> "
                    strSql = strSql & "<TD colspan=2  Width = 150 Align =  Center> <Font Face=Verdana size=1 Color=Black><b> Fabric </b></FONT> </TD>"
                    strSql = strSql & "<TD Width = 75 Align =  Center > <Font Face=Verdana size=1><b>  Critical Date   </b></FONT></TD> "
                    strSql = strSql & "<TD Width = 75 Align =  Center> <Font Face=Verdana size=1><b> Due Date </b></FONT></TD> "
                    strSql = strSql & "<TD Width = 75 Align =  Center> <Font Face=Verdana size=1 Color=Black><b> Completed </b></FONT> </TD>"
                    strSql = strSql & "<TD Width = 225 Align =  Center> <Font Face=Verdana size=1 Color=Black><b> Comments </b></FONT> </TD></TR>"


                    ' Rows are printed in groups that share a StypeId. intNextRow starts at 0 and
                    ' marks the next row that opens a group. The inner loop advances it once for
                    ' each row it prints, so the outer loop skips rows already printed. Example:
                    ' StypeIds 5, 5, 7. At lngNo 0 the group size is 2, rows 0 and 1 are printed
                    ' and intNextRow becomes 2. lngNo 1 is skipped. lngNo 2 opens a group of 1.
                    ' This only works when rows with the same StypeId sit next to each other.
                    For lngNo = 0 To DsCriticalPath.Tables(0).Rows.Count - 1
                        If lngNo = intNextRow Then
                            strSno = strSno + 1
                            ' The filter compares StypeId with the numeric value of this row's
                            ' stypeId, quoted as text. intCnt becomes the group size, which is
                            ' used for the loop bound and the rowspan.
                            drDtl = DsCriticalPath.Tables(0).Select("StypeId='" & Val(DsCriticalPath.Tables(0).Rows(lngNo).Item("stypeId")) & "'")
                            intCnt = drDtl.Length
                            With DsCriticalPath.Tables(0).Rows(lngNo)
                                ' Gray summary row for the group: the serial number, package,
                                ' fabric across two columns, the three dates or status values, and
                                ' an empty comments cell, eight cells in all.
                                strsname = strsname & "<TR bgcolor=" & Chr(34) & "#cccccc =" & Chr(34) & " > " & "<TD Width = 35 NoWrap  align  = center><Font Face=Verdana size=1 Color=Black>" & Val(strSno) & "</FONT> </TD>"
                                strsname = strsname & " <TD  ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("PackDtl"))) & "&nbsp;</FONT> </TD>"
                                strsname = strsname & " <TD  colspan=2 ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("FabricDesc"))) & " &nbsp;</FONT> </TD>"
                                strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("SentDDt"))) & "&nbsp;</FONT> </TD>"
                                strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("ReqDDt"))) & "&nbsp;</FONT> </TD>"
                                strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(.Item("Completed"))) & " &nbsp;</FONT> </TD>"
                                strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT></TD></TR>"

                                ' Sub-header row naming the detail columns (DT, Sent/Recd,
                                ' Approved, To, Combo). Its first two cells and its last cell are
                                ' blank, giving eight cells.
                                strsname = strsname & " <TR><TD  Rowspan=1 Align=center ><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT></TD>"
                                strsname = strsname & " <TD  Rowspan=1 Align=center ><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT></TD>"
                                strsname = strsname & " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>DT</b></FONT></TD>"
                                strsname = strsname & " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>Sent/Recd</b></FONT> </TD>"
                                strsname = strsname & " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>Approved</b></FONT> </TD>"
                                strsname = strsname & " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>To</b></FONT></TD>"
                                strsname = strsname & " <TD  Align=center ><Font Face=Verdana size=1 Color=Black><b>Combo</b></FONT></TD>"
                                strsname = strsname & " <TD Rowspan=1 Align=center ><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT></TD></TR>"
                            End With

                            ' blnCnt is reset for each group, so only the group's first detail row
                            ' writes the two blank leading cells. Those cells have rowspan set to
                            ' intCnt and cover the group's later rows, which therefore write only
                            ' six cells.
                            Dim blnCnt As Boolean = False
                            For intRow = lngNo To lngNo + drDtl.Length - 1
                                intNextRow = intNextRow + 1
                                If blnCnt Then
                                    strsname = strsname & " <TR><TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("SDDt"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Type"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Approved"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Sto"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Combo"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Comments"))) & "&nbsp;</FONT> </TD></TR>"
                                Else
                                    blnCnt = True
                                    strsname = strsname & " <TR><TD  rowspan=" & intCnt & "><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD  rowspan=" & intCnt & "><Font Face=Verdana size=1 Color=Black>&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("SDDt"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Type"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Approved"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Sto"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Combo"))) & "&nbsp;</FONT> </TD>"
                                    strsname = strsname & " <TD   ><Font Face=Verdana size=1 Color=Black>" & HtmlText(Trim(DsCriticalPath.Tables(0).Rows(intRow)("Comments"))) & "&nbsp;</FONT> </TD></TR>"
                                End If
                            Next intRow
                        End If
                    Next lngNo
                    strsname = strsname & " </Table><P></P>"
                End With
            Else
                MsgBox("Records Not found", MsgBoxStyle.Information, "Fabric Development")
                ' When nothing is found, any earlier Report.html is deleted so the report window
                ' cannot later show a stale file.
                If Len(Dir((Application.CommonAppDataPath) & "\Report.html", 0)) <> 0 Then Kill((Application.CommonAppDataPath) & "\Report.html")
                Exit Sub
            End If
            strBody = " <Table border=0 Align=Center cellspacing = 0 Width  =  750><TR><TD align=left> Prepared By : <B>" & HtmlText(gblUserDet.strUserName) & "</B></TD></TR></Table>"
            strSql = strSql & strsname & strBody
            strSql = strSql & "  </Body></Html>"
            ' The old file is removed before the new one is created at the same fixed path. The
            ' report form always opens whatever is at that path.
            If Len(Dir((Application.CommonAppDataPath) & "\Report.html", 0)) <> 0 Then Kill((Application.CommonAppDataPath) & "\Report.html")
            'Create a file to write to.

            Dim MyFileStream As FileStream = New FileStream(Application.CommonAppDataPath & "\Report.html", IO.FileMode.Create)
            Dim sw As StreamWriter = New StreamWriter(CType(MyFileStream, Stream))
            ' opens the file for writing Create a streamwriter object to write html data to file
            sw.Write(strSql) ' write the html data to file
            ' Closing the writer flushes the HTML to the file before the form navigates to it.
            sw.Close() ' close the stream to write
            MyFileStream.Close()
            Dim f As New frmReports()
            ' The form opens the file from disk and is shown modeless, so this sub returns
            ' straight away.
            f.WebControl.Navigate2((Application.CommonAppDataPath & "\Report.html"))
            f.Show()
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical, "Critical Path")
        End Try
    End Sub

    ''' <summary>
    ''' Encodes characters such as &lt;, &gt; and &amp; so that field values display as text and
    ''' cannot change the report markup.
    ''' </summary>
    Private Function HtmlText(ByVal value As String) As String
        Return System.Net.WebUtility.HtmlEncode(value)
    End Function
#End Region
#Region "Common"
    ''' <summary>
    ''' Function to fill the sample name into the combobox
    ''' </summary>
    ''' <param name="objGender">Name of the combobox</param>
    ''' <returns>Populate the combobox value
    ''' </returns>

    Public Function GetGenderRecords(ByRef objGender As ComboBox)
        ' Adds "All" with item data 0 first, then one entry per division in name order, with DivId
        ' as the item data. Existing items are not cleared, so each call appends another full set.
        Try
            Dim strSql As String
            Dim dsGender As New DataSet
            Dim intCnt As Integer

            objGender.Items.Add("All")
            VB6.SetItemData(objGender, objGender.Items.Count - 1, 0)

            strSql = "Select DivId,Division from tblDivMst Order by Division"
            dsGender = ExecuateQuery(strSql)

            ' With no result table, the combo holds only the added "All" entry.
            If dsGender.Tables.Count = 0 Then Exit Function

            For intCnt = 0 To dsGender.Tables(0).Rows.Count - 1
                With dsGender.Tables(0).Rows(intCnt)
                    objGender.Items.Add(.Item("Division"))
                    VB6.SetItemData(objGender, objGender.Items.Count - 1, Val(.Item("Divid")))
                End With
            Next

        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function

    ''' <summary>
    ''' Set the structure
    ''' </summary>

    Public Structure OverallStatusHeaderDetails
        Dim Buyer As String
        Dim season As String
        Dim style As String
        Dim division As String
        Dim ipono As String
        Dim basedon As String
        Dim fromdt As String
        Dim todt As String
        Dim closed As String
        Dim cancelled As String
        Dim reportclassify As String
        Dim User As String
        Dim TrackNo As String
        Dim TrackName As String
        Dim CPGroup As String
        Dim CPTemp As String

    End Structure

    ''' <summary>
    ''' Set the combobox values
    ''' </summary>
    ''' <param name="objGender"></param>

    Public Function SetValueMember(ByRef objGender As ComboBox)
        ' Binds the combo to the production processes whose Type is 'C', sorted by name. The
        ' selected value is ProdProcessId and the displayed text is ProdName. With no result table
        ' the combo is left as it was.
        Try
            Dim strSql As String
            Dim dsGender As New DataSet

            strSql = "Select ProdProcessId,ProdName from tblProdProcessMst Where Type='C' Order by ProdName"
            dsGender = ExecuateQuery(strSql)

            If dsGender.Tables.Count = 0 Then Exit Function

            objGender.DataSource = dsGender.Tables(0)
            objGender.ValueMember = "ProdProcessId"
            objGender.DisplayMember = "ProdName"
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try


    End Function

    Public Function Save_GetImageId() As Integer

        Dim ObjImg As New WovenServ.WovenService
        Dim prmImg(0) As WovenServ.SqlParameter
        Dim strRes As String
        Dim prmInputImg As New WovenServ.SqlParameter
        'Saving Images
        prmInputImg.ParameterName = "@ImageId"
        prmInputImg.DbType = WovenServ.DbType.Int64
        prmInputImg.Direction = WovenServ.ParameterDirection.InputOutput
        prmInputImg.Value = 0
        prmImg(0) = prmInputImg

        Try
            strRes = ObjImg.ExecuteProcedure("PImageIdSave", prmImg)
            ' The id is taken only when the procedure's returned string is numeric. Otherwise the
            ' function's default result of 0 is returned.
            If IsNumeric(strRes) = True Then
                Save_GetImageId = Val(prmImg(0).Value)

            End If
        Catch ex As Exception
            Throw ex
        End Try
    End Function

    Public Function CreateXMlFile()
        ' Replaces the shared DataSet and table on every call. PicDr keeps the single row so
        ' UpdateXMlFile can change it in place.
        PicDs = New DataSet("ImageDS")
        PicDt = New DataTable("ImageDT")


        With PicDt
            .Columns.Add("ImageId", Type.GetType("System.Int64"))
            .Columns.Add("URL", Type.GetType("System.String"))
            .Columns.Add("OpType", Type.GetType("System.String"))
        End With
        ' The row starts with ImageId 0, the current strWebRef as URL, and OpType "Edit".
        PicDr = PicDt.NewRow
        PicDr("ImageId") = 0
        PicDr("URL") = strWebRef
        PicDr("OpType") = "Edit"
        PicDt.Rows.Add(PicDr)
        PicDs.Tables.Add(PicDt)

    End Function

    Public Sub UpdateXMlFile(ByVal ImgId As Integer)
        ' Needs CreateXMlFile to have run first. Otherwise PicDr is Nothing and this line raises a
        ' NullReferenceException.
        PicDr("ImageId") = Val(ImgId)
        PicDr("OpType") = "Edit"
        ' AcceptChanges marks the row as unchanged, so WriteXml writes plain current values.
        PicDs.AcceptChanges()

        ' The XML is written to a fixed path and then the executable at ExePath is started. The
        ' file must exist before that process starts.
        PicDs.WriteXml("C:\Image.xml")

        System.Diagnostics.Process.Start(ExePath)
    End Sub

    ''' <summary>
    ''' Returns the ImageId of the first matching row for the order. It returns 0 when there is no
    ''' DataSet, no table or no row.
    ''' </summary>
    Public Function GetImageId(ByVal OrderID As Integer) As Integer
        Dim TDs As New DataSet
        Dim TStr As String
        'This Function returns The ImageId

        TStr = "Select ImageId from tblorderimagedtl where OrderId=" & OrderID

        TDs = ExecuteQuery(TStr)

        If TDs Is Nothing Then
            'No DataSet...return 0
            Return 0

        End If

        If TDs.Tables.Count = 0 Then
            'Zero Tables...return 0
            Return 0

        End If

        If TDs.Tables(0).Rows.Count = 0 Then
            'Zero Records...return 0
            Return 0

        End If

        ' Val turns the column value into a number, which is then narrowed to Integer. For
        ' example, a stored 42 returns 42.
        Return Val(TDs.Tables(0).Rows(0).Item(0))

    End Function


    ''' <summary>
    ''' Shows the Fabric column of the view in the combo. DisplayMember is set before DataSource,
    ''' and no ValueMember is set. An empty result leaves the combo unchanged.
    ''' </summary>
    Public Function FillFabric_Into_ComboBox(ByVal Cmbbox As ComboBox)
        Dim TDtSet As New DataSet
        Dim TStr As String

        TStr = " Select Fabric from ViewFabricTypeContentGSM"

        TDtSet = ExecuateQuery(TStr)

        If TDtSet.Tables.Count = 0 Then
            Exit Function
        Else
            If TDtSet.Tables(0).Rows.Count = 0 Then Exit Function
            Cmbbox.DisplayMember = "Fabric"

            Cmbbox.DataSource = TDtSet.Tables(0)
        End If

    End Function
#End Region
End Module
