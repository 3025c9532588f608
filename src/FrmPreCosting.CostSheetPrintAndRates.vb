' Prints a cost sheet through a Crystal report and saves approved cost rates back through the
' WovenService web service. PreCostingPrint asks the service for the cost sheet as XML, picking
' the factory or pre-costing call from the form's Tag, and turns the XML into a DataSet. From that
' DataSet it takes the image row, the report parameters and the amendment details, then shows the
' report in a modal viewer. Update_CostRate sends the cost number and the two approved prices to a
' stored procedure. Depending on the Tag, it then offers to copy the buyer price to the buyer
' order or tells the user that the factory price needs a separate approval.
Imports System.Data.SqlClient
Imports System.Xml
Imports ADODB
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' CostNo selects the cost sheet. Each failure before the viewer opens is reported in a message
    ''' box and ends the print, except failures in the image block, which are reported and then
    ''' printing goes on without the image.
    ''' </summary>
    Sub PreCostingPrint(ByVal CostNo As Integer)
        Dim XmlDoc As New Xml.XmlDocument
        Dim pcost As WovenServ.WovenService
        pcost = New WovenServ.WovenService
        Dim PrecostingDS As New DataSet
        Dim cls As New clsGblSearch
        Dim SampleType As clsGblSearch.SampleType
        Me.Cursor = Cursors.Default
        Dim result, result1 As String
        Dim crpt As ReportDocument = Nothing
        Try
            Try
                ' Only the database effect of this procedure matters here, because the DataSet it
                ' returns is thrown away on the next line.
                PrecostingDS = modCommon.ExecuateQuery("exec Precostingdroptable")
                PrecostingDS = New DataSet
                ' Tag values "factory" and "fcostingapproval" are compared without regard to case,
                ' so "Factory" also takes the factory-costing call; any other Tag takes the
                ' pre-costing call.
                If LCase(Me.Tag) = "factory" Or LCase(Me.Tag) = "fcostingapproval" Then
                    result = pcost.FactoryCostPrinting(Val(CostNo), 0).OuterXml()
                Else
                    result = pcost.PreCostingPrinting(Val(CostNo), 0).OuterXml
                End If
                Dim Resultxml = New XmlDocument
                Resultxml.LoadXml(result)
                ' The table positions used below come from this conversion: table 0 holds ImageId,
                ' table 4 holds Group1 to Group4, table 7 holds CreatedBy and CreatedDate, and
                ' table 8, when present, holds the amendment fields.
                PrecostingDS = cnvtToDs(Resultxml)

            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End Try
            ' The C:\XmlData folder must already exist, since WriteXml throws if it is missing and
            ' the outer Catch then ends the print.
            PrecostingDS.WriteXml("C:\XmlData\PreCostingPrint.Xml")
            ' One table or none counts as "no records". Passing this check does not ensure that
            ' tables 4 and 7 exist; if either is missing, or has no first row, the parameter lines
            ' below throw into the outer Catch.
            If PrecostingDS.Tables.Count > 1 Then
            Else
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Me.Text)
                Exit Sub
            End If
            crpt = New ReportDocument
            Dim frm As New frmCryReport
            Dim dsimg As DataSet
            Dim ParamValue As ParameterDiscreteValue
            Dim parValues As ParameterValues
            frm.Text = "Report"
            ' The .rpt file is loaded from the CrystalFiles folder beside the executable, so that
            ' folder has to ship with the application.
            crpt.Load(Application.StartupPath & "\CrystalFiles\" & "CostSheetDoc.rpt")
            Try
                dsimg = New DataSet
                ' If table 0 has no rows or no ImageId column, this throws into the Catch at the
                ' end of the image block, which shows the message and lets the report print
                ' without image data.
                dsimg = ImageDS(Val(PrecostingDS.Tables(0).Rows(0)("ImageId")))
                crpt.Database.Tables("TblImageMst").SetDataSource(dsimg.Tables(0))
                Try
                    ' Any earlier temp image is removed first, so a picture from a previous cost
                    ' sheet cannot show up on this one.
                    If System.IO.File.Exists("C:\XMLData\Tempimage.jpeg") = True Then
                        System.IO.File.Delete("C:\XMLData\Tempimage.jpeg")
                    End If
                Catch ex As Exception
                    MsgBox("File Creation Error,Restart the System once", MsgBoxStyle.Information, Me.Text)
                End Try
                If dsimg.Tables.Count > 0 Then
                    Try
                        If IsDBNull(dsimg.Tables(0).Rows(0)("ImageData")) = False Then
                            ' Byte arrays of 10 bytes or fewer are treated as having no image and
                            ' lead to the file being deleted, so a tiny or placeholder blob never
                            ' reaches FromStream.
                            If Val(dsimg.Tables(0).Rows(0)("ImageData").length) > 10 Then
                                Dim buffer() As Byte
                                buffer = dsimg.Tables(0).Rows(0)("ImageData")
                                Dim ms As New System.IO.MemoryStream(buffer)
                                ' The stream is left open because GDI+ needs it for the whole life
                                ' of an image made with FromStream. The image serves only the file,
                                ' so it is released once saved.
                                TempImg = System.Drawing.Image.FromStream(ms)
                                TempImg.Save("C:\XMLData\Tempimage.jpeg")
                                TempImg.Dispose() : TempImg = Nothing
                            Else
                                If System.IO.File.Exists("C:\XMLData\Tempimage.jpeg") = True Then
                                    System.IO.File.Delete("C:\XMLData\Tempimage.jpeg")
                                End If
                            End If
                        Else
                            If System.IO.File.Exists("C:\XMLData\Tempimage.jpeg") = True Then
                                System.IO.File.Delete("C:\XMLData\Tempimage.jpeg")
                            End If
                        End If
                    Catch ex As Exception
                        ' An image that cannot be decoded or saved ends in the same state as
                        ' having no image: the temp file is removed and printing goes on.
                        If System.IO.File.Exists("C:\XMLData\Tempimage.jpeg") = True Then
                            System.IO.File.Delete("C:\XMLData\Tempimage.jpeg")
                        End If
                    End Try
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            ' A single ParameterDiscreteValue and a single ParameterValues collection are reused
            ' for every field below. Each field gets ApplyCurrentValues with the collection as it
            ' stands after the latest Add.
            ParamValue = New ParameterDiscreteValue
            parValues = New ParameterValues

            ' Factory and Trims are both fixed at 1, and Amend is fixed at "Final Costing",
            ' whatever the Tag.
            ParamValue.Value = 1
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Factory").ApplyCurrentValues(parValues)

            ParamValue.Value = 1
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Trims").ApplyCurrentValues(parValues)

            ParamValue.Value = "Final Costing"
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Amend").ApplyCurrentValues(parValues)

            ParamValue.Value = ""
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Amendedby").ApplyCurrentValues(parValues)

            ParamValue.Value = ""
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Remarks").ApplyCurrentValues(parValues)

            ParamValue.Value = PrecostingDS.Tables(4).Rows(0)("Group1")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Group1").ApplyCurrentValues(parValues)

            ParamValue.Value = PrecostingDS.Tables(4).Rows(0)("Group2")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Group2").ApplyCurrentValues(parValues)

            ParamValue.Value = PrecostingDS.Tables(4).Rows(0)("Group3")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Group3").ApplyCurrentValues(parValues)

            ParamValue.Value = PrecostingDS.Tables(4).Rows(0)("Group4")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Group4").ApplyCurrentValues(parValues)

            ' Group11 to Group14 receive the same values as Group1 to Group4.
            ParamValue.Value = PrecostingDS.Tables(4).Rows(0)("Group1")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Group11").ApplyCurrentValues(parValues)

            ParamValue.Value = PrecostingDS.Tables(4).Rows(0)("Group2")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Group12").ApplyCurrentValues(parValues)

            ParamValue.Value = PrecostingDS.Tables(4).Rows(0)("Group3")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Group13").ApplyCurrentValues(parValues)

            ParamValue.Value = PrecostingDS.Tables(4).Rows(0)("Group4")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Group14").ApplyCurrentValues(parValues)

            ParamValue.Value = PrecostingDS.Tables(7).Rows(0)("CreatedBy")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("CreatedBy").ApplyCurrentValues(parValues)

            ParamValue.Value = PrecostingDS.Tables(7).Rows(0)("CreatedDate")
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("CreatedDate").ApplyCurrentValues(parValues)

            ' This check is case-sensitive, unlike the one at the service call. Both branches set
            ' the four amendment fields in the same way, so the result does not depend on which
            ' branch runs.
            If Me.Tag = "factory" Then
                ' Amendment details exist only when the service returned a ninth table. Without
                ' it, each Amended_ field gets an empty string. For example, with 8 tables,
                ' Amended_No, Amended_Date, Amended_By and Amended_Reason are all "".
                If PrecostingDS.Tables.Count > 8 Then
                    ParamValue.Value = PrecostingDS.Tables(8).Rows(0)("Amendno")
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(parValues)
                Else
                    ParamValue.Value = ""
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(parValues)
                End If
                If PrecostingDS.Tables.Count > 8 Then
                    ParamValue.Value = PrecostingDS.Tables(8).Rows(0)("AmendDt")
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(parValues)
                Else
                    ParamValue.Value = ""
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(parValues)
                End If
                If PrecostingDS.Tables.Count > 8 Then
                    ParamValue.Value = PrecostingDS.Tables(8).Rows(0)("Amendby")
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(parValues)
                Else
                    ParamValue.Value = ""
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(parValues)
                End If
                If PrecostingDS.Tables.Count > 8 Then
                    ParamValue.Value = PrecostingDS.Tables(8).Rows(0)("AmendReason")
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(parValues)
                Else
                    ParamValue.Value = ""
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(parValues)
                End If
            Else
                If PrecostingDS.Tables.Count > 8 Then
                    ParamValue.Value = PrecostingDS.Tables(8).Rows(0)("Amendno")
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(parValues)
                Else
                    ParamValue.Value = ""
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(parValues)
                End If
                If PrecostingDS.Tables.Count > 8 Then
                    ParamValue.Value = PrecostingDS.Tables(8).Rows(0)("AmendDt")
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(parValues)
                Else
                    ParamValue.Value = ""
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(parValues)
                End If
                If PrecostingDS.Tables.Count > 8 Then
                    ParamValue.Value = PrecostingDS.Tables(8).Rows(0)("Amendby")
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(parValues)
                Else
                    ParamValue.Value = ""
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(parValues)
                End If
                If PrecostingDS.Tables.Count > 8 Then
                    ParamValue.Value = PrecostingDS.Tables(8).Rows(0)("AmendReason")
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(parValues)
                Else
                    ParamValue.Value = ""
                    parValues.Add(ParamValue)
                    crpt.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(parValues)
                End If
            End If

            ' The four Screen_ fields all carry the form's Tag; only Screen_Name is trimmed first.
            ParamValue.Value = Trim(Me.Tag)
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Screen_Name").ApplyCurrentValues(parValues)

            ParamValue.Value = Me.Tag
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Screen_Tag").ApplyCurrentValues(parValues)

            ParamValue.Value = Me.Tag
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Screen_NameFirst").ApplyCurrentValues(parValues)

            ParamValue.Value = Me.Tag
            parValues.Add(ParamValue)
            crpt.DataDefinition.ParameterFields("Screen_Tag_Fab").ApplyCurrentValues(parValues)

            frm.crv.ReportSource = crpt
            ' ShowDialog blocks until the viewer closes, so the report stays in use for the whole
            ' time it is on screen.
            frm.ShowDialog()

        Catch ex As Exception
            If crpt IsNot Nothing Then crpt.Close() : crpt.Dispose()
            MsgBox(ex.Message)
        End Try
    End Sub
    ''' <summary>
    ''' Saves the approved buyer and factory prices for the cost number held in txtCostNo.Tag, then
    ''' handles follow-up by Tag. Any exception, including a failure of the service call, is shown
    ''' as a critical message box.
    ''' </summary>
    Public Sub Update_CostRate()
        Try
            Dim result, Result2 As String
            Dim pcost As WovenServ.WovenService
            pcost = New WovenServ.WovenService
            Dim parm As New WovenServ.SqlParameter
            Dim fprice As New WovenServ.SqlParameter
            Dim Bport As New WovenServ.SqlParameter
            parm.ParameterName = "@Costno"
            parm.DbType = WovenServ.DbType.Double
            ' The cost number is read from the text box's Tag, not its Text, and is sent as a
            ' Double.
            parm.Value = txtCostNo.Tag

            ' The variable fprice carries the buyer price and Bport carries the factory price; the
            ' parameter names decide which value the procedure receives.
            fprice.ParameterName = "@BuyerPrice"
            fprice.DbType = WovenServ.DbType.Double
            ' Val reads the leading number from the label text and returns 0 when there is none.
            ' For example, "" gives 0 and "12.5 USD" gives 12.5.
            fprice.Value = Val(lblBuyAppVal.Text)

            Bport.ParameterName = "@FactoryPrice"
            Bport.DbType = WovenServ.DbType.Double
            Bport.Value = Val(lblFApprovedval.Text)

            ' The bound 2 in SqlParameter(2) makes an array of three elements, one for each
            ' parameter listed.
            Dim params As WovenServ.SqlParameter() =
          New WovenServ.SqlParameter(2) {parm, fprice, Bport}
            ' The order-rate update needs only the cost number, so it gets its own one-element
            ' array built from the same parm object.
            Dim params1 As WovenServ.SqlParameter() =
          New WovenServ.SqlParameter(0) {parm}
            ' The rate update runs every time, even when both prices are 0, before any check on
            ' the buyer price.
            result = pcost.FillDatasetFromProcedure("Usp_Update_CostRate", params).OuterXml
            ' A buyer price of 0 ends the method after the save. No follow-up prompt appears for
            ' either Tag in that case, even if a factory price was given.
            If (Val(lblBuyAppVal.Text) = 0) Then
                Exit Sub
            Else
                ' These string comparisons are case-sensitive. A Tag other than "precost" or
                ' "factory" gets the save with no follow-up.
                If Me.Tag = "precost" Then
                    If MsgBox("Do you want to effect the buyer price at Buyer order?", MsgBoxStyle.YesNo, Me.Text) = MsgBoxResult.Yes Then
                        ' The buyer order is updated only after the user answers Yes; answering No
                        ' leaves the order rates as they were.
                        Result2 = pcost.FillDatasetFromProcedure("USP_Update_OrderDtlRate", params1).OuterXml
                    End If
                ElseIf Me.Tag = "factory" Then
                    ' For factory costing, the order sheet is not changed here; the message points
                    ' the user to factory costing approval for that step.
                    MsgBox("Please approve factory costing for factory price updation in factory order sheet", MsgBoxStyle.Information, Me.Text)
                End If
            End If
        Catch ex As Exception
            Dim result As String = ex.Message
            MsgBox(ex.Message, MsgBoxStyle.Critical, Me.Text)
        End Try
    End Sub
End Class
