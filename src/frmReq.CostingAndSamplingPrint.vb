' Builds and shows Crystal cost-sheet and sampling reports from data fetched through the
' WovenService web service, and records print history for the form. Each print routine asks the
' service for an XML result, turns it into a DataSet with cnvtToDs, writes that DataSet to a fixed
' file under C:\XmlData, loads an .rpt file from the CrystalFiles folder beside the executable,
' binds an image table and fills the report parameters from fixed table positions in the DataSet.
' Form controls (the Torsatra button, the format combo, the Fabric and Trim checkboxes, TxtAmend
' and the form Tag) decide which service call, layout and parameter values are used. ImageDS and
' SampleImageDS fetch the image data sets, and HistorySave reads the track-changes text that
' LabelTrackChanges_Click stores in the label's Tag.
Imports System.Data.SqlClient
Imports System.Security.Principal
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.IO

Partial Public Class frmReq

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Prints the costing sheet for one cost and amendment number, either in the Crystal viewer or,
    ''' when the format combo is at index 1, as an Excel report. The DataSet must hold at least nine
    ''' tables for the factory path with an amendment: table 0 row 0 carries the header and
    ''' amendment fields, table 4 the group captions, table 7 the creator and table 8 the amendment
    ''' details. A missing table or row throws and is reported by the outer handler.
    ''' </summary>
    Public Sub PreCostingPrint(ByVal CostNo As Integer, ByVal AmendNo As Integer)
        Dim Xmldoc As New XmlDocument
        Dim MyWS As New WovenServ.WovenService
        Dim ds As New Data.DataSet
        Dim ImgId As Long
        Dim objSearch As New clsGblSearch
        Dim SearchItem As clsGblSearch.SampleType
        Cursor = Cursors.Default

        Try
            Dim StrXml As String
            Dim XmlDocument1 As System.Xml.XmlDocument

            Try

                ' The stored procedure runs before each fetch; its returned set is discarded
                ' because ds is replaced on the next line.
                ds = modCommon.ExecuateQuery("exec Precostingdroptable")
                ds = New DataSet
                ' The service call is chosen from the Tag, compared after trimming and
                ' lower-casing, and then from the Torsatra button, so there are three possible
                ' sources of the same DataSet shape.
                If LCase(Trim(Me.Tag)) = "factorycost" Then
                    If rbtnTorsatra.Checked = True Then
                        StrXml = MyWS.TorsatraFactoryCostPrinting(Val(CostNo), Val(AmendNo)).OuterXml
                    Else
                        StrXml = MyWS.FactoryCostPrinting(Val(CostNo), Val(AmendNo)).OuterXml
                    End If
                Else
                    StrXml = MyWS.PreCostingPrinting(Val(CostNo), Val(AmendNo)).OuterXml
                End If

                XmlDocument1 = New XmlDocument
                XmlDocument1.LoadXml(StrXml)

                ' Any failure in the fetch, the XML parse or the conversion shows the message and
                ' leaves the routine before anything is written or loaded.
                ds = cnvtToDs(XmlDocument1)

            Catch ex As Exception
                Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
                Exit Sub
            End Try

            ' The DataSet is written before the record check, so the file is refreshed even when
            ' nothing is found. If the C:\XmlData folder does not exist, WriteXml throws and the
            ' outer handler shows the message.
            ds.WriteXml("C:\XmlData\PreCostingPrint.Xml")
            ' One table or none counts as no records; at least two tables are needed to go on.
            If ds.Tables.Count > 1 Then
            Else
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Text)
                Exit Sub
            End If
            Dim rptrpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim objfrmReport As New frmCryReport
            objfrmReport.Text = "Report"
            ' This choice depends only on the Torsatra button, not on the Tag. A checked Torsatra
            ' button loads the factory layout even in pre-costing mode.
            If rbtnTorsatra.Checked = True Then
                rptrpt.Load(Application.StartupPath & "\CrystalFiles\FactoryCostSheetDoc.rpt")
            Else
                rptrpt.Load(Application.StartupPath & "\CrystalFiles\CostSheetDoc.rpt")
            End If

            Try
                Dim ImgDS As New Data.DataSet
                ' The ImageId from the header row picks the image set. Any failure from here down
                ' to the image handling is shown in a message box and printing continues without
                ' the image.
                ImgDS = ImageDS(Val(ds.Tables(0).Rows(0).Item("ImageId")))
                ' The report's TblImageMst table is bound to the first table of the image set,
                ' before the temp file handling below.
                rptrpt.Database.Tables("TblImageMst").SetDataSource(ImgDS.Tables(0))
                Try
                    ' The previous run's temp image is removed first so that an old picture does
                    ' not stay at the fixed path when this costing has none.
                    If File.Exists("C:\XMLData\Tempimage.jpeg") Then
                        File.Delete("C:\XMLData\Tempimage.jpeg")
                    End If
                Catch ex As Exception
                    MsgBox("File Creation Error,Restart the System once", MsgBoxStyle.Information, Text)
                End Try
                If ImgDS.Tables.Count > 0 Then
                    Try
                        If Not IsDBNull(ImgDS.Tables(0).Rows(0).Item("ImageData")) Then
                            ' Only image data longer than 10 bytes is treated as a picture. A null
                            ' or shorter value, for example 4 bytes, deletes the temp file instead
                            ' of writing one.
                            If Val(ImgDS.Tables(0).Rows(0).Item("ImageData").length) > 10 Then
                                Dim OutImg() As Byte = ImgDS.Tables(0).Rows(0).Item("ImageData")
                                Dim stream As New IO.MemoryStream(OutImg)
                                ' The picture is decoded into the form-level TempImg and saved to
                                ' the fixed temp path, replacing the file deleted above.
                                TempImg = Image.FromStream(stream)
                                TempImg.Save("C:\XMLData\Tempimage.jpeg")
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
                        ' A decode or save failure also removes the temp file, so a half-written
                        ' image is not left behind.
                        If File.Exists("C:\XMLData\Tempimage.jpeg") Then
                            File.Delete("C:\XMLData\Tempimage.jpeg")
                        End If
                    End Try
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try
            ' Index 1 of the format combo sends the costing to Excel_Reports instead of the
            ' viewer, passing the password text and both checkbox states. The Crystal objects
            ' created above are disposed before the early exit.
            If ComboBoxFormat.SelectedIndex = 1 Then
                Dim Gobj As New Excel_Reports
                Dim amnd As String = ""
                ' The amendment caption follows the same three-way rule as the report's Amend
                ' parameter below. For example, AmendNo 2 gives "Amend No/Dt : 2-" followed by
                ' AmendDt, while AmendNo 0 with Amended "Y" gives "Final Cost(Amended)".
                If ds.Tables(0).Rows(0).Item("AmendNo") > 0 Then
                    amnd = "Amend No/Dt : " & ds.Tables(0).Rows(0).Item("AmendNo") & "-" & ds.Tables(0).Rows(0).Item("AmendDt")
                Else
                    If ds.Tables(0).Rows(0).Item("Amended") = "Y" Then
                        amnd = "Final Cost(Amended)"
                    Else
                        amnd = "Final Costing"
                    End If
                End If

                Gobj.CostingReport(TextBoxPassword.Text.Trim, amnd, chkFabric.Checked, chkTrim.Checked)
                objfrmReport.Dispose()
                rptrpt.Close()
                rptrpt.Dispose()

                Exit Sub
            End If

            Dim crParameterDiscreteValue As New ParameterDiscreteValue
            Dim crParameterValues As New ParameterValues

            ' Factory follows chkFabric and Trims follows chkTrim, with 1 when the box is checked
            ' and 0 when it is not. The four branches cover the four combinations.
            If chkFabric.Checked = True And chkTrim.Checked = True Then
                crParameterDiscreteValue.Value = 1
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Factory").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = 1
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Trims").ApplyCurrentValues(crParameterValues)
            ElseIf chkFabric.Checked = True And chkTrim.Checked = False Then
                crParameterDiscreteValue.Value = 1
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Factory").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = 0
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Trims").ApplyCurrentValues(crParameterValues)
            ElseIf chkFabric.Checked = False And chkTrim.Checked = True Then
                crParameterDiscreteValue.Value = 0
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Factory").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = 1
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Trims").ApplyCurrentValues(crParameterValues)
            Else
                crParameterDiscreteValue.Value = 0
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Factory").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = 0
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Trims").ApplyCurrentValues(crParameterValues)
            End If
            ' A positive AmendNo fills Amend, Amendedby and Remarks with labelled values from the
            ' header row. Otherwise Amend gets a final-costing caption and the other two are
            ' blank.
            If ds.Tables(0).Rows(0).Item("AmendNo") > 0 Then

                crParameterDiscreteValue.Value = "Amend No/Dt : " & ds.Tables(0).Rows(0).Item("AmendNo") & "-" & ds.Tables(0).Rows(0).Item("AmendDt")
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Amend").ApplyCurrentValues(crParameterValues)

                crParameterDiscreteValue.Value = "Amend By : " & ds.Tables(0).Rows(0).Item("Amendby")
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Amendedby").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = "Reason : " & ds.Tables(0).Rows(0).Item("AmendReason")
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Remarks").ApplyCurrentValues(crParameterValues)
            Else
                If ds.Tables(0).Rows(0).Item("Amended") = "Y" Then
                    crParameterDiscreteValue.Value = "Final Cost(Amended)"
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amend").ApplyCurrentValues(crParameterValues)
                    crParameterDiscreteValue.Value = ""
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amendedby").ApplyCurrentValues(crParameterValues)
                    crParameterDiscreteValue.Value = ""
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Remarks").ApplyCurrentValues(crParameterValues)
                Else
                    crParameterDiscreteValue.Value = "Final Costing"
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amend").ApplyCurrentValues(crParameterValues)
                    crParameterDiscreteValue.Value = ""
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amendedby").ApplyCurrentValues(crParameterValues)
                    crParameterDiscreteValue.Value = ""
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Remarks").ApplyCurrentValues(crParameterValues)
                End If

            End If

            ' Each of the four group captions from table 4 is applied twice, once to GroupN and
            ' once to Group1N.
            crParameterDiscreteValue.Value = ds.Tables(4).Rows(0).Item("Group1") 'group1
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("Group1").ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = ds.Tables(4).Rows(0).Item("Group2")  'group2
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("Group2").ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = ds.Tables(4).Rows(0).Item("Group3") 'group3
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("Group3").ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = ds.Tables(4).Rows(0).Item("Group4")  'group4
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("Group4").ApplyCurrentValues(crParameterValues)

            crParameterDiscreteValue.Value = ds.Tables(4).Rows(0).Item("Group1")  'group1
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("Group11").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ds.Tables(4).Rows(0).Item("Group2")  'group2
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("Group12").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ds.Tables(4).Rows(0).Item("Group3") 'group3
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("Group13").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ds.Tables(4).Rows(0).Item("Group4")  'group4
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("Group14").ApplyCurrentValues(crParameterValues)


            ' The creator and creation date come from table 7, which must have at least one row.
            crParameterDiscreteValue.Value = ds.Tables(7).Rows(0).Item("CreatedBy")
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("CreatedBy").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ds.Tables(7).Rows(0).Item("CreatedDate")
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("CreatedDate").ApplyCurrentValues(crParameterValues)
            ' The Tag is compared here as it stands, without the trim and lower-casing used when
            ' choosing the service call.
            If Me.Tag = "Factorycost" Then
                ' The four Amended_ parameters are read from table 8 only in factory mode with
                ' TxtAmend filled. In every other case each one is set to an empty string, so the
                ' report always receives a value for all four.
                If TxtAmend.Text <> "" Then
                    crParameterDiscreteValue.Value = ds.Tables(8).Rows(0).Item("Amendno")
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(crParameterValues)
                Else
                    crParameterDiscreteValue.Value = ""
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(crParameterValues)
                End If


                If TxtAmend.Text <> "" Then
                    crParameterDiscreteValue.Value = ds.Tables(8).Rows(0).Item("AmendDt")
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(crParameterValues)
                Else
                    crParameterDiscreteValue.Value = ""
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(crParameterValues)

                End If


                If TxtAmend.Text <> "" Then
                    crParameterDiscreteValue.Value = ds.Tables(8).Rows(0).Item("Amendby")
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(crParameterValues)
                Else
                    crParameterDiscreteValue.Value = ""
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(crParameterValues)

                End If

                If TxtAmend.Text <> "" Then
                    crParameterDiscreteValue.Value = ds.Tables(8).Rows(0).Item("AmendReason")
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(crParameterValues)
                Else
                    crParameterDiscreteValue.Value = ""
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(crParameterValues)

                End If
            Else
                crParameterDiscreteValue.Value = ""
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Amended_No").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = ""
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Amended_Date").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = ""
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Amended_By").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = ""
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Amended_Reason").ApplyCurrentValues(crParameterValues)
            End If
            ' PrintType is given only for the Torsatra layout. All four Screen_ parameters are set
            ' in both branches.
            If Me.Tag = "Factorycost" Then
                ' Factory mode passes "factory" to all four Screen_ parameters; the else branch
                ' passes "precost".
                crParameterDiscreteValue.Value = "factory"
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Screen_Name").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = "factory"
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Screen_Tag").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = "factory"
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Screen_NameFirst").ApplyCurrentValues(crParameterValues)
                If rbtnTorsatra.Checked = True Then
                    crParameterDiscreteValue.Value = "Fac"
                    crParameterValues.Add(crParameterDiscreteValue)
                    rptrpt.DataDefinition.ParameterFields("PrintType").ApplyCurrentValues(crParameterValues)
                End If

                crParameterDiscreteValue.Value = "factory"
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Screen_Tag_Fab").ApplyCurrentValues(crParameterValues)

            Else
                crParameterDiscreteValue.Value = "precost"
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Screen_Name").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = "precost"
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Screen_Tag").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = "precost"
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Screen_NameFirst").ApplyCurrentValues(crParameterValues)
                crParameterDiscreteValue.Value = "precost"
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("Screen_Tag_Fab").ApplyCurrentValues(crParameterValues)
            End If
            ' ShowDialog blocks until the viewer closes, so the report document stays open while
            ' it is shown and is closed and disposed only afterwards.
            objfrmReport.crv.ReportSource = rptrpt
            objfrmReport.ShowDialog()
            objfrmReport.Dispose()
            rptrpt.Close()
            rptrpt.Dispose()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Returns the image data set for one image id straight from the service's VImageRetrive call,
    ''' using a new service proxy on each call. PreCostingPrint reads its first table's ImageData
    ''' column.
    ''' </summary>
    Public Function ImageDS(ByVal ImageId As Integer) As Data.DataSet
        Dim ds As New data.DataSet
        Dim ImgByte As Byte()
        Dim Myws As New WovenServ.WovenService
        ds = Myws.VImageRetrive(ImageId)

        Return ds

    End Function
    ''' <summary>
    ''' Prints the sampling report for one sample number with the SamplingRpt layout, filling up to
    ''' seven size parameters from table 1 of the fetched DataSet. The viewer opens without
    ''' blocking, so this routine does not close or dispose the report.
    ''' </summary>
    Private Sub SamplingPrint(ByVal SampleNo As Integer)
        Dim Xmldoc As New XmlDocument
        Dim MyWS As New WovenServ.WovenService
        Dim ds As New Data.DataSet
        Dim ImgId As Long
        Dim objSearch As New clsGblSearch
        Dim SearchItem As clsGblSearch.SampleType
        Cursor = Cursors.Default

        Try
            Dim StrXml As String

            Dim XmlDocument1 As System.Xml.XmlDocument
            Try

                StrXml = MyWS.SampleCrystalPrint(Val(SampleNo)).OuterXml
                XmlDocument1 = New XmlDocument
                XmlDocument1.LoadXml(StrXml)
                ds = cnvtToDs(XmlDocument1)

            Catch ex As Exception
                Cursor = Cursors.Default
                MsgBox(ex.Message, MsgBoxStyle.Critical, Text)
                Exit Sub
            End Try
            ' The DataSet is written to its own fixed file, so a sampling print does not overwrite
            ' the costing print's file.
            ds.WriteXml("C:\XmlData\SamplingingPrint.Xml")
            ' Unlike the costing print, a missing-records result only shows a message and the
            ' routine goes on. Access to table 0 then fails inside the image handler, and access
            ' to table 1 fails in the outer handler.
            If ds.Tables.Count > 1 Then
            Else
                MsgBox("Records Not Found", MsgBoxStyle.Critical, Text)
            End If
            Dim rptrpt As New CrystalDecisions.CrystalReports.Engine.ReportDocument
            Dim crParameterDiscreteValue As CrystalDecisions.Shared.ParameterDiscreteValue
            Dim objfrmReport As New frmCryReport
            Dim crParameterValues As CrystalDecisions.Shared.ParameterValues
            objfrmReport.Text = "Report"
            rptrpt.Load(Application.StartupPath & "\CrystalFiles\" & "SamplingRpt.rpt")
            Try
                Dim ImgDS As New Data.DataSet
                ' The sample's image set is looked up by the SampNo in table 0 row 0.
                ImgDS = SampleImageDS(Val(ds.Tables(0).Rows(0).Item("SampNo")))

                If ImgDS.Tables.Count > 0 Then
                    ' ImageMst is bound only when the first column of the first image row is
                    ' longer than 10 characters as text. Otherwise that table is left unbound
                    ' here.
                    If Len(ImgDS.Tables(0).Rows(0).Item(0).ToString) > 10 Then
                        rptrpt.Database.Tables("ImageMst").SetDataSource(ImgDS.Tables(0))
                    End If
                End If
            Catch ex As Exception
                MsgBox(ex.Message)
            End Try

            crParameterDiscreteValue = New CrystalDecisions.Shared.ParameterDiscreteValue
            crParameterValues = New CrystalDecisions.Shared.ParameterValues

            ' All seven size slots are first set to empty so that unused ones print blank. For
            ' example, three size rows fill S1 to S3 and leave S4 to S7 empty.
            crParameterDiscreteValue.Value = ""
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("S1").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ""
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("S2").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ""
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("S3").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ""
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("S4").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ""
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("S5").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ""
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("S6").ApplyCurrentValues(crParameterValues)
            crParameterDiscreteValue.Value = ""
            crParameterValues.Add(crParameterDiscreteValue)
            rptrpt.DataDefinition.ParameterFields("S7").ApplyCurrentValues(crParameterValues)

            ' Row i of table 1 goes to parameter "S" followed by i + 1. Only S1 to S7 are preset
            ' above, so an eighth row asks for an S8 parameter.
            For i As Integer = 0 To ds.Tables(1).Rows.Count - 1
                crParameterDiscreteValue.Value = ds.Tables(1).Rows(i).Item("Size")
                crParameterValues.Add(crParameterDiscreteValue)
                rptrpt.DataDefinition.ParameterFields("S" & i + 1).ApplyCurrentValues(crParameterValues)
            Next

            objfrmReport.crv.ReportSource = rptrpt
            ' Show returns at once, so rptrpt must stay open for the viewer and is not disposed
            ' here.
            objfrmReport.Show()
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Sub
    ''' <summary>
    ''' Returns the sample image data set for one sample number from the service's BSampleImage
    ''' call, using a new service proxy on each call. SamplingPrint checks the first column of its
    ''' first row before binding it.
    ''' </summary>
    Public Function SampleImageDS(ByVal SampNo As Integer) As Data.DataSet
        Dim ds As New data.DataSet
        Dim ImgByte As Byte()
        Dim Myws As New WovenServ.WovenService
        ds = Myws.BSampleImage(SampNo)

        Return ds

    End Function

    Private Sub BtnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles BtnClose.Click
        Me.Close()

    End Sub

    ''' <summary>
    ''' Going back to index 0, the viewer format, clears the password text that only the Excel path
    ''' at index 1 uses.
    ''' </summary>
    Private Sub ComboBoxFormat_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ComboBoxFormat.SelectedIndexChanged
        If ComboBoxFormat.SelectedIndex = 0 Then
            TextBoxPassword.Text = ""
        End If
    End Sub
    ''' <summary>
    ''' Fills the shared history fields and calls SaveHistory for a print action. The Tag "COST"
    ''' uses form id 37 and "SAMPLE" uses 39; any other Tag leaves the form id and comments at
    ''' whatever they held before.
    ''' </summary>
    Private Sub HistorySave()
        Select Case Me.Tag
            Case "COST"
                History_Form_Id = 37
                ' The comment string joins the cost number, the chosen format text and the style.
                History_Transaction_Comments = "CostNo : " & Trim(txtReqNo.Text) + " --> " & Trim(ComboBoxFormat.Text) & " Style : " & Trim(txtStyle.Text)
            Case "SAMPLE"
                History_Form_Id = 39
                History_Transaction_Comments = "Sample No : " & Trim(txtReqNo.Text) + " Style : " & Trim(txtStyle.Text)
        End Select
        History_Transaction_Type = "Print"
        ' Only the first 200 characters of the trimmed track-changes text entered through the
        ' label are kept.
        History_TrackChanges = Microsoft.VisualBasic.Left(Trim(LabelTrackChanges.Tag), 200)
        Call SaveHistory()
    End Sub

    Private Sub LabelTrackChanges_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelTrackChanges.Click
        ' The text is kept in the label's Tag for HistorySave to read. Cancelling the InputBox
        ' stores an empty string and replaces any earlier entry.
        LabelTrackChanges.Tag = InputBox("Enter The Track Changes", "Track Changes", "")
    End Sub

    Private Sub chkFabric_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chkFabric.CheckedChanged
    End Sub
End Class
