Imports System.Windows.Forms.MessageBoxButtons
Imports System.Windows.Forms.MessageBoxIcon
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Data.SqlClient
Imports System.IO
Imports IsstControls

Partial Public Class FrmPreCosting
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Builds the cost sheet from CostSheetDoc.rpt for one costing number. A Tag of "factory" (case
    ''' and surrounding spaces ignored) uses the factory costing service; any other Tag uses
    ''' pre-costing. On any failure a message is shown and the function returns Nothing, so callers
    ''' must check the result before attaching it.
    ''' </summary>
    Public Function CrystalForAttachment(ByVal CostNo As Integer) As ReportDocument

        Dim Database, server As String : Dim Start As Long
        Dim ms As New Xml.XmlDocument
        Dim Ws As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim Gs As New clsGblSearch
        Dim SType As New clsGblSearch.SampleType
        Me.Cursor = Cursors.Default
        Dim XStr As String
        Dim Report As ReportDocument = Nothing
        Try
            Try
                ' The result of this query is thrown away and ds is replaced at once, so none of
                ' its rows reach the report.
                ds = ExecuateQuery("exec Precostingdroptable")
                ds = New DataSet
                If LCase(Trim(Me.Tag)) = "factory" Then
                    XStr = Ws.FactoryCostPrinting(Val(CostNo), 0).OuterXml
                Else
                    XStr = Ws.PreCostingPrinting(Val(CostNo), 0).OuterXml
                End If
                Dim oXmlDoc As System.Xml.XmlDocument
                oXmlDoc = New System.Xml.XmlDocument
                oXmlDoc.LoadXml(XStr)
                ds = cnvtToDs(oXmlDoc)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                ' A service or XML failure ends here with Nothing returned and no report loaded.
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Text)
                Exit Function
            End Try
            ' The folder must already exist. If it doesn't, WriteXml throws, the outer Catch shows
            ' the message, and Nothing is returned.
            ds.WriteXml("C:\XmlData\PreCostingPrint.Xml")
            ' With one table or none, only a message is shown and the code carries on. The reads
            ' of tables 0, 4 and 7 below then fail: the image one inside its own Catch, the group
            ' one in the outer Catch.
            If ds.Tables.Count > 1 Then
            Else
                MsgBox("Records Not Found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Text)
            End If

            Report = New ReportDocument : Dim fm As New frmCryReport : fm.Text = "Report"
            Report.Load(Application.StartupPath & "\CrystalFiles\CostSheetDoc.rpt")
            Try
                Dim ds1 As DataSet = New DataSet
                ' The picture is looked up by the ImageId in the first row of table 0. If this
                ' fails, the message is shown and the report is built without an image source.
                ds1 = ImageDS(Val(ds.Tables(0).Rows(0)("ImageId")))
                Report.Database.Tables("TblImageMst").SetDataSource(ds1.Tables(0))

                Try
                    ' This version only deletes the temporary picture and never writes one.
                    If File.Exists("C:\XMLData\Tempimage.jpeg") Then
                        File.Delete("C:\XMLData\Tempimage.jpeg")
                    End If
                Catch ex As Exception
                    MsgBox("File Creation Error,Restart the System once", MsgBoxStyle.Information, Text)
                End Try

            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' One value object and one collection serve every parameter below. Each block sets PV,
            ' adds it to PVS and then applies PVS. Keep that order when adding a parameter.
            Dim PV As New ParameterDiscreteValue
            Dim PVS As New ParameterValues
            'baSed on factory
            PV.Value = 1
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Factory").ApplyCurrentValues(PVS)
            ''baSed on trims
            PV.Value = 1
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Trims").ApplyCurrentValues(PVS)
            ' Here the heading is always "Final Costing", with Amendedby and Remarks blank.
            PV.Value = "Final Costing"
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Amend").ApplyCurrentValues(PVS)

            PV.Value = ""
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Amendedby").ApplyCurrentValues(PVS)

            PV.Value = ""
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Remarks").ApplyCurrentValues(PVS)

            ' The group captions come from the first row of table 4. An empty or missing table 4
            ' drops to the outer Catch and returns Nothing.
            PV.Value = ds.Tables(4).Rows(0)("Group1")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group1").ApplyCurrentValues(PVS)

            PV.Value = ds.Tables(4).Rows(0)("Group2")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group2").ApplyCurrentValues(PVS)
            PV.Value = ds.Tables(4).Rows(0)("Group3")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group3").ApplyCurrentValues(PVS)
            PV.Value = ds.Tables(4).Rows(0)("Group4")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group4").ApplyCurrentValues(PVS)


            ' The same four captions are sent a second time under Group11 to Group14.
            PV.Value = ds.Tables(4).Rows(0)("Group1")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group11").ApplyCurrentValues(PVS)

            PV.Value = ds.Tables(4).Rows(0)("Group2")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group12").ApplyCurrentValues(PVS)
            PV.Value = ds.Tables(4).Rows(0)("Group3")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group13").ApplyCurrentValues(PVS)
            PV.Value = ds.Tables(4).Rows(0)("Group4")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group14").ApplyCurrentValues(PVS)

            ' The creator and creation date come from the first row of table 7.
            PV.Value = ds.Tables(7).Rows(0)("CreatedBy")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("CreatedBy").ApplyCurrentValues(PVS)

            PV.Value = ds.Tables(7).Rows(0)("CreatedDate")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("CreatedDate").ApplyCurrentValues(PVS)

            ' This test ignores case and surrounding spaces, like the one used for the fetch.
            ' Only a factory Tag reads the amendment details.
            If LCase(Trim(Me.Tag)) = "factory" Then
                ' Amendment details are read from table 8 only when at least nine tables came
                ' back. Otherwise empty strings are sent, so every parameter still gets a value.
                If ds.Tables.Count > 8 Then
                    PV.Value = ds.Tables(8).Rows(0)("Amendno")
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(PVS)
                Else
                    PV.Value = ""
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(PVS)
                End If
                If ds.Tables.Count > 8 Then
                    PV.Value = ds.Tables(8).Rows(0)("AmendDt")
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(PVS)
                Else
                    PV.Value = ""
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(PVS)
                End If
                If ds.Tables.Count > 8 Then
                    PV.Value = ds.Tables(8).Rows(0)("Amendby")
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(PVS)
                Else
                    PV.Value = ""
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(PVS)
                End If
                If ds.Tables.Count > 8 Then
                    PV.Value = ds.Tables(8).Rows(0)("AmendReason")
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(PVS)
                Else
                    PV.Value = ""
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(PVS)
                End If
            Else
                PV.Value = ""
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(PVS)
                PV.Value = ""
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(PVS)
                PV.Value = ""
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(PVS)
                PV.Value = ""
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(PVS)
            End If
            ' The raw Tag goes to all four screen parameters.
            PV.Value = Me.Tag
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Screen_Name").ApplyCurrentValues(PVS)

            PV.Value = Me.Tag
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Screen_Tag").ApplyCurrentValues(PVS)
            PV.Value = Me.Tag
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Screen_NameFirst").ApplyCurrentValues(PVS)

            PV.Value = Me.Tag
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Screen_Tag_Fab").ApplyCurrentValues(PVS)

            Return Report
        Catch ex As Exception
            If Report IsNot Nothing Then Report.Close() : Report.Dispose()
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function
    ''' <summary>
    ''' Builds the factory cost sheet from FactoryCostSheetDoc.rpt for one costing and amendment
    ''' number. The service called does not depend on Tag. On failure it shows a message and returns
    ''' Nothing.
    ''' </summary>
    Public Function CrystalForAttachment1(ByVal CostNo As Integer, ByVal AmendNo As Integer) As ReportDocument

        Dim Database, server As String : Dim Start As Long
        Dim ms As New Xml.XmlDocument
        Dim Ws As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim Gs As New clsGblSearch
        Dim SType As New clsGblSearch.SampleType
        Me.Cursor = Cursors.Default
        Dim XStr As String
        ' Starts at 0, so an empty trims table prints "0.000".
        Dim Salcost As Decimal
        Dim Report As ReportDocument = Nothing
        Try
            Try
                ds = ExecuateQuery("exec Precostingdroptable")
                ds = New DataSet

                XStr = Ws.TorsatraFactoryCostPrinting(Val(CostNo), Val(AmendNo)).OuterXml
                Dim oXmlDoc As System.Xml.XmlDocument
                oXmlDoc = New System.Xml.XmlDocument
                oXmlDoc.LoadXml(XStr)
                ds = cnvtToDs(oXmlDoc)
            Catch ex As Exception
                Me.Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Text)
                Exit Function
            End Try
            ds.WriteXml("C:\XmlData\PreCostingPrint.Xml")
            If ds.Tables.Count > 1 Then
            Else
                MsgBox("Records Not Found", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, Text)
            End If

            Report = New ReportDocument : Dim fm As New frmCryReport : fm.Text = "Report"
            Report.Load(Application.StartupPath & "\CrystalFiles\FactoryCostSheetDoc.rpt")
            Try
                Dim ds1 As DataSet = New DataSet
                ds1 = ImageDS(Val(ds.Tables(0).Rows(0)("ImageId")))
                Report.Database.Tables("TblImageMst").SetDataSource(ds1.Tables(0))

                Try
                    If File.Exists("C:\XMLData\Tempimage.jpeg") Then
                        File.Delete("C:\XMLData\Tempimage.jpeg")
                    End If
                Catch ex As Exception
                    MsgBox("File Creation Error,Restart the System once", MsgBoxStyle.Information, Text)
                End Try

                ' The picture is written to the temporary file only when ImageData is present and
                ' longer than 10 bytes. A null value, a value of 10 bytes or fewer, or a decode or
                ' save error leaves no file behind, so no picture from an earlier order is left
                ' over.
                If ds1.Tables.Count > 0 Then
                    Try
                        If Not IsDBNull(ds1.Tables(0).Rows(0)("ImageData")) Then
                            If Val(ds1.Tables(0).Rows(0)("ImageData").length) > 10 Then
                                Dim imageData As Byte() = DirectCast(ds1.Tables(0).Rows(0)("ImageData"), Byte())
                                Dim stream As New MemoryStream(imageData)
                                ' The decoded picture serves only the file, so it is released once saved.
                                TempImg = System.Drawing.Image.FromStream(stream)
                                TempImg.Save("C:\XMLData\Tempimage.jpeg")
                                TempImg.Dispose() : TempImg = Nothing
                            Else
                                If File.Exists("C:\XMLData\Tempimage.jpeg") Then
                                    File.Delete("C:\XMLData\Tempimage.jpeg")
                                End If
                            End If
                        Else
                            If File.Exists("C:\XMLData\Tempimage.jpeg") Then
                                File.Delete("C:\XMLData\Tempimage.jpeg")
                            End If
                        End If
                    Catch ex As Exception
                        If File.Exists("C:\XMLData\Tempimage.jpeg") Then
                            File.Delete("C:\XMLData\Tempimage.jpeg")
                        End If
                    End Try
                End If


            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            Dim PV As New ParameterDiscreteValue
            Dim PVS As New ParameterValues
            'baSed on factory
            PV.Value = 1
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Factory").ApplyCurrentValues(PVS)
            ''baSed on trims
            PV.Value = 1
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Trims").ApplyCurrentValues(PVS)
            ' A positive AmendNo in table 0 prints the amendment line, for example AmendNo 2 gives
            ' "Amend No/Dt : 2-" followed by AmendDt. The by and reason lines are filled too.
            ' Otherwise an Amended flag of "Y" prints "Final Cost(Amended)", and anything else
            ' prints "Final Costing".
            If ds.Tables(0).Rows(0)("AmendNo") > 0 Then
                PV.Value = "Amend No/Dt : " & ds.Tables(0).Rows(0)("AmendNo") & "-" & ds.Tables(0).Rows(0)("AmendDt")
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amend").ApplyCurrentValues(PVS)

                PV.Value = "Amend By : " & ds.Tables(0).Rows(0)("Amendby")
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amendedby").ApplyCurrentValues(PVS)

                PV.Value = "Reason : " & ds.Tables(0).Rows(0)("AmendReason")
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Remarks").ApplyCurrentValues(PVS)
            Else
                If ds.Tables(0).Rows(0)("Amended") = "Y" Then
                    PV.Value = "Final Cost(Amended)"
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amend").ApplyCurrentValues(PVS)

                    PV.Value = ""
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amendedby").ApplyCurrentValues(PVS)

                    PV.Value = ""
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Remarks").ApplyCurrentValues(PVS)

                Else
                    PV.Value = "Final Costing"
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amend").ApplyCurrentValues(PVS)

                    PV.Value = ""
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Amendedby").ApplyCurrentValues(PVS)

                    PV.Value = ""
                    PVS.Add(PV)
                    Report.DataDefinition.ParameterFields("Remarks").ApplyCurrentValues(PVS)
                End If
            End If

            PV.Value = ds.Tables(4).Rows(0)("Group1")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group1").ApplyCurrentValues(PVS)

            PV.Value = ds.Tables(4).Rows(0)("Group2")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group2").ApplyCurrentValues(PVS)
            PV.Value = ds.Tables(4).Rows(0)("Group3")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group3").ApplyCurrentValues(PVS)
            PV.Value = ds.Tables(4).Rows(0)("Group4")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group4").ApplyCurrentValues(PVS)


            PV.Value = ds.Tables(4).Rows(0)("Group1")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group11").ApplyCurrentValues(PVS)

            PV.Value = ds.Tables(4).Rows(0)("Group2")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group12").ApplyCurrentValues(PVS)
            PV.Value = ds.Tables(4).Rows(0)("Group3")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group13").ApplyCurrentValues(PVS)
            PV.Value = ds.Tables(4).Rows(0)("Group4")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Group14").ApplyCurrentValues(PVS)

            PV.Value = ds.Tables(7).Rows(0)("CreatedBy")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("CreatedBy").ApplyCurrentValues(PVS)

            PV.Value = ds.Tables(7).Rows(0)("CreatedDate")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("CreatedDate").ApplyCurrentValues(PVS)


            ' Here at least nine tables are required, as the row is read from table 8.
            If ds.Tables.Count > 8 Then
                PV.Value = ds.Tables(8).Rows(0)("Amendno")
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(PVS)
            Else
                PV.Value = ""
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(PVS)
            End If
            If ds.Tables.Count > 8 Then
                PV.Value = ds.Tables(8).Rows(0)("AmendDt")
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(PVS)
            Else
                PV.Value = ""
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(PVS)
            End If
            If ds.Tables.Count > 8 Then
                PV.Value = ds.Tables(8).Rows(0)("Amendby")
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(PVS)
            Else
                PV.Value = ""
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(PVS)
            End If
            If ds.Tables.Count > 8 Then
                PV.Value = ds.Tables(8).Rows(0)("AmendReason")
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(PVS)
            Else
                PV.Value = ""
                PVS.Add(PV)
                Report.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(PVS)
            End If

            ' The screen parameters are fixed to "factory" whatever the Tag.
            PV.Value = "factory"
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Screen_Name").ApplyCurrentValues(PVS)

            PV.Value = "factory"
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Screen_Tag").ApplyCurrentValues(PVS)
            PV.Value = "factory"
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Screen_NameFirst").ApplyCurrentValues(PVS)

            ' PrintType is set only by this function.
            PV.Value = "Fac"
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("PrintType").ApplyCurrentValues(PVS)
            ' The trims total is exact-case on Tag. For "factory" only rows with FromTorsatra = 0
            ' are summed; for any other Tag all rows are. Example: TTLCost 1.5 with FromTorsatra 0
            ' and 2.25 with FromTorsatra 1 gives "1.500" for factory and "3.750" otherwise.
            If Me.Tag = "factory" Then
                For i As Integer = 0 To ds.Tables(2).Rows.Count - 1
                    If ds.Tables(2).Rows(i)("FromTorsatra") = 0 Then
                        Salcost = Salcost + ds.Tables(2).Rows(i)("TTLCost")
                    End If
                Next
            Else
                For i As Integer = 0 To ds.Tables(2).Rows.Count - 1
                    Salcost = Salcost + ds.Tables(2).Rows(i)("TTLCost")
                Next
            End If
            ' Always three decimals, using the current culture's decimal separator.
            PV.Value = Salcost.ToString("0.000")
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Trims_GTotal").ApplyCurrentValues(PVS)

            ' Unlike the other screen parameters, this one takes the raw Tag.
            PV.Value = Me.Tag
            PVS.Add(PV)
            Report.DataDefinition.ParameterFields("Screen_Tag_Fab").ApplyCurrentValues(PVS)
            Return Report
        Catch ex As Exception
            If Report IsNot Nothing Then Report.Close() : Report.Dispose()
            MsgBox(ex.Message)
            Exit Function
        End Try
    End Function


End Class
