' Shows a year's shipment records in a spreadsheet-style grid, filtered by year plus optional
' buyer, factory, invoice date range and invoice, and exports them to an HTML file opened in
' Excel. The buyer, factory and invoice boxes each hold the picked name as text and the picked id
' in Tag, and LoadGrid reads only those Tag ids. LoadGrid sends one condition string to the
' ProcShipmentTracker procedure through the WovenServ web service and writes one grid row per
' invoice row, plus a bold total row. Export_To_Excel needs a loaded grid: it saves the grid as
' HTML, puts a header from Rep in front and launches Excel on the file.
Imports System.Xml
Imports System.Text
Imports System.Data.SqlClient
Imports System.IO
Imports System.Windows.Forms
Imports System.Diagnostics
''' <summary>
''' Row 0 of GridShipmentTracker is the column caption row, so data rows start at 1. The COL
''' constants below give the grid column for each field, from 1 to 59.
''' </summary>
Public Class FormShipmentTracker

    ''' <summary>
    ''' Column 1 holds no text on data rows; only its back colour shows whether the invoice has a
    ''' numeric ICNo. On the total row it holds the "Total" caption.
    ''' </summary>
    Private Const COLICSTATUS As Integer = 1
    Private Const COLLCNo As Integer = 2
    Private Const COLLCDATE As Integer = 3
    Private Const COLLCEXPIRYDATE As Integer = 4
    Private Const COLCUSTOMER As Integer = 5
    Private Const COLINVNO As Integer = 6
    Private Const COLINVDATE As Integer = 7
    Private Const COLNOOFPCS As Integer = 8
    Private Const COLNoOfCortons As Integer = 9
    Private Const COLINVVALUEINUSD As Integer = 10
    Private Const COLINVVALUEINEURO As Integer = 11
    Private Const COLINVVALUEINGBP As Integer = 12
    Private Const COLPADMAINVVALUEINUSD As Integer = 13
    Private Const COLPADMAINVVALUEINEURO As Integer = 14
    Private Const COLPADMAINVVALUEINGBP As Integer = 15
    Private Const COLFACTORY As Integer = 16
    Private Const COLSTYLENO As Integer = 17
    Private Const COLORDERNO As Integer = 18
    Private Const COLMODEOFSHIPMENT As Integer = 19
    Private Const COLPAYMENTMODE As Integer = 20
    Private Const COLVESSELORFLIGHT As Integer = 21
    Private Const COLETD As Integer = 22
    Private Const COLETA As Integer = 23
    Private Const COLICNo As Integer = 24
    Private Const COLICISSUEDATE As Integer = 25
    Private Const COLDOCSENDTOBUYER As Integer = 26
    Private Const COLBANKTOBANKDOC As Integer = 27
    Private Const COLACTUALFACTORY As Integer = 28
    Private Const COLREVISEDFACTORY As Integer = 29
    Private Const COLFREIGHTAMOUNT As Integer = 30
    Private Const COLREMARKS As Integer = 31
    Private Const COLFEEDRVESSEL As Integer = 32
    Private Const COLETDLOCATIONDATE As Integer = 33
    Private Const COLETALOCATIONDATE As Integer = 34
    Private Const COLMOTHERVESSEL As Integer = 35
    Private Const COLMETDLOCATIONDATE As Integer = 36
    Private Const COLMETALOCATIONDATE As Integer = 37
    Private Const COLMAWBNODATE As Integer = 38
    Private Const COLHAWBNODATE As Integer = 39
    Private Const COLFLIGHTDETAILS As Integer = 40
    Private Const COLBLNO As Integer = 41
    Private Const COLCONTAINERNO As Integer = 42
    Private Const COLMODE As Integer = 43
    Private Const COLSEALNO As Integer = 44
    Private Const COLGROSSWEIGHT As Integer = 45
    Private Const COLTOTALCBM As Integer = 46
    Private Const COLINCOTERM As Integer = 47
    Private Const COLDESTINATION As Integer = 48
    Private Const COLFORWARDER As Integer = 49
    Private Const COLRELIZATIONVALUE As Integer = 50
    Private Const COLDATEOFRELIZATION As Integer = 51
    Private Const COLEXPNODATE As Integer = 52
    Private Const COLBANKREPORTDATE As Integer = 53
    Private Const COLDOCUMENTTOBUYERDATE As Integer = 54
    Private Const COLFACTORYINVOICESENDTOUKDATE As Integer = 55
    Private Const COLGSPCOURIER As Integer = 56
    Private Const COLFBPNO As Integer = 57
    Private Const COLCOMMISION As Integer = 58
    Private Const COLDELIVERYCOST As Integer = 59

    ''' <summary>
    ''' Running sums for the total row. LoadGrid zeroes them before the loop, adds each row's cell
    ''' value as it is written and puts the sums into the last grid row.
    ''' </summary>
    Dim GrandTotalFld As GrandTotalColumns

    ''' <summary>
    ''' Clicking the caption works like pressing F2 in the buyer box, so the mouse and the keyboard
    ''' open the same lookup.
    ''' </summary>
    Private Sub LabelBuyer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelBuyer.Click
        Dim eventArgs As System.Windows.Forms.KeyEventArgs
        eventArgs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxBuyer_KeyDown(sender, eventArgs)
    End Sub

    ''' <summary>
    ''' A non-zero Tag means a buyer is already picked, so the lookup opens only while the box has
    ''' no id. TextBoxBuyer_KeyUp clears the Tag when the text is erased, which makes the lookup
    ''' usable again.
    ''' </summary>
    Private Sub TextBoxBuyer_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyDown
        If Val(TextBoxBuyer.Tag) <> 0 Then Exit Sub

        Dim obj As New clsGblSearch
        Dim ret As New clsGblSearch.BuyerType

        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            ' The typed text is passed to the buyer lookup as its starting filter. On a pick, the
            ' name goes to Text and the id to Tag, because LoadGrid filters on the Tag.
            ret = obj.BuyerHelp(Trim(TextBoxBuyer.Text), False, 0)
            If ret.Ret = True Then
                TextBoxBuyer.Text = Trim(ret.Buyer)
                TextBoxBuyer.Tag = Val(ret.BuyerId)
                ' Focus moves to the factory box only when it is enabled, since Focus does nothing
                ' useful on a disabled control.
                If TextBoxFactory.Enabled Then TextBoxFactory.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Erasing the text resets the id to 0, so LoadGrid drops the buyer filter and the lookup guard
    ''' in TextBoxBuyer_KeyDown lets the lookup open again.
    ''' </summary>
    Private Sub TextBoxBuyer_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxBuyer.KeyUp
        If Trim(TextBoxBuyer.Text).Length = 0 Then TextBoxBuyer.Tag = 0
    End Sub

    ''' <summary>
    ''' Does the same for the factory box as LabelBuyer_Click does for the buyer box.
    ''' </summary>
    Private Sub LabelFactory_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelFactory.Click
        Dim eventArgs As System.Windows.Forms.KeyEventArgs
        eventArgs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
        TextBoxFactory_KeyDown(sender, eventArgs)
    End Sub

    ''' <summary>
    ''' Unlike the buyer box, this handler has no Tag guard, so Enter or F2 opens the lookup even
    ''' when a factory is already picked.
    ''' </summary>
    Private Sub TextBoxFactory_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then FactoryHelp()
    End Sub

    ''' <summary>
    ''' Opens the factory lookup with an extra condition that limits it to ACCTYPE U or S. Any
    ''' exception from the lookup is shown in a message box, and the box keeps its old text and Tag.
    ''' </summary>
    Private Sub FactoryHelp()

        Dim obj As New clsGblSearch
        Dim ret As New clsGblSearch.FactoryType1
        Try
            ret = obj.FactoryHelp(Trim(TextBoxFactory.Text) _
                                  , " AND ACCTYPE in ('U','S') ", "Factory Selection")
            If ret.Ret = True Then
                TextBoxFactory.Text = Trim(ret.FactoryName)
                TextBoxFactory.Tag = Val(ret.FactoryId)
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try
    End Sub

    ''' <summary>
    ''' Erasing the factory text sets Tag to 0, which removes the factory filter from the next load.
    ''' </summary>
    Private Sub TextBoxFactory_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBoxFactory.KeyUp
        If Trim(TextBoxFactory.Text).Length = 0 Then TextBoxFactory.Tag = 0
    End Sub

    ''' <summary>
    ''' Focus goes back to the year picker after loading, so the user can change the year and load
    ''' again.
    ''' </summary>
    Private Sub ButtonLoad_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonLoad.Click
        LoadGrid()
        DateTimePickerYear.Focus()
    End Sub

    ''' <summary>
    ''' Builds the filter, gets two tables from the service, fills the grid and adds the total row.
    ''' Under On Error, any runtime error jumps to ErrHand, shows the message and ends the load with
    ''' the rows written so far. The function returns no value.
    ''' </summary>
    Private Function LoadGrid()
        On Error GoTo ErrHand
        Dim pcondstr As String = ""
        Dim sp_Command As New WovenServ.SqlParameter
        Dim sp_Condition As New WovenServ.SqlParameter
        Dim objWovenServ As New WovenServ.WovenService
        Dim XmlData As New XmlDataDocument
        Dim impId As String = ""
        Dim newLCno As String = ""
        Dim Ds As New DataSet
        Dim DRow() As DataRow
        Dim iRow As Integer
        Dim ModeOfShipment As String = ""

        ' Each load starts from an empty grid and zero totals, so running it twice never doubles
        ' the sums.
        newLCno = ""
        GridShipmentTracker.MaxRows = 0
        GrandTotalFld.ActualFactoryValue = 0
        GrandTotalFld.Comminsion = 0
        GrandTotalFld.Deliverycost = 0
        GrandTotalFld.FaightAmount = 0
        GrandTotalFld.InvoiceValueInEuro = 0
        GrandTotalFld.InvoiceValueInGBP = 0
        GrandTotalFld.InvoiceValueInUSD = 0
        GrandTotalFld.NoOfPcs = 0
        GrandTotalFld.TorsatraValueInEuro = 0
        GrandTotalFld.TorsatraValueInGBP = 0
        GrandTotalFld.TorsatraValueInUSD = 0
        GrandTotalFld.ReverseFactoryValue = 0

        ' The year condition is always included. Every other condition starts with " And", so the
        ' procedure gets a list of AND clauses. Example: year 2023 with buyer Tag 12 gives " And
        ' InvYear = 2023 And BuyerId = 12".
        pcondstr = pcondstr & " And InvYear = " & Year(DateTimePickerYear.Value)

        ' A filter is added only for a positive id in Tag. A Tag of 0 or an empty string gives Val
        ' 0 and leaves that field unfiltered.
        If Val(TextBoxBuyer.Tag) > 0 Then pcondstr = pcondstr & " And BuyerId = " & TextBoxBuyer.Tag
        If Val(TextBoxFactory.Tag) > 0 Then pcondstr = pcondstr & " And FactoryId = " & TextBoxFactory.Tag

        ' The date range is used only while checkBoxDate is ticked. DtToYMD turns each picker
        ' value into the quoted date text placed in the BETWEEN clause.
        If checkBoxDate.Checked = True Then
            pcondstr = pcondstr & " and InvDate between '" & DtToYMD(DateTimePickerFrom.Value) & "' and '" _
                                & DtToYMD(DateTimePickerTo.Value) & "'"
        End If

        If Val(textBoxInvNo.Tag) > 0 Then
            pcondstr = pcondstr & " And InvoiceId = " & textBoxInvNo.Tag
        End If

        ' The whole condition string goes to the procedure as one string parameter, @StrCond, not
        ' as separate values.
        sp_Command.ParameterName = "@StrCond"
        sp_Command.DbType = WovenServ.DbType.String
        sp_Command.Value = pcondstr
        Dim sp_CollInput(0) As WovenServ.SqlParameter
        sp_CollInput(0) = sp_Command
        Dim sp_Coll() = sp_CollInput
        ' The service returns the data as XML. It is parsed and turned into a DataSet by cnvtToDs,
        ' which the table checks below use.
        Dim XMLstring As String = objWovenServ.FillDatasetFromProcedure("ProcShipmentTracker", sp_Coll).OuterXml
        XmlData.LoadXml(XMLstring)
        Ds = cnvtToDs(XmlData)
        ' Table 0 holds order rows keyed by INVOICEID and table 1 holds one row per invoice. With
        ' fewer than two tables, the grid stays empty and Excel export is turned off.
        If Ds.Tables.Count < 2 Then
            MsgBox("Records not Found!", MsgBoxStyle.Information, Me.Text)
            GridShipmentTracker.MaxRows = 0
            ButtonExcel.Enabled = False
            Exit Function
        End If
        ' Export is enabled even if table 1 has no rows. In that case the loop is skipped and the
        ' grid shows only a total row of zeros in row 1.
        ButtonExcel.Enabled = True
        Dim I As Integer = 0

        For iRow = I To Ds.Tables(1).Rows.Count - 1
            With GridShipmentTracker
                ' MaxRows is set to the invoice count on every pass. It gets the same value each
                ' time, and the total row is added after the loop.
                GridShipmentTracker.MaxRows = Ds.Tables(1).Rows.Count
                ' Grid rows are 1-based and row 0 holds captions, so data row iRow goes to grid
                ' row iRow + 1.
                .Row = iRow + 1

                .Col = COLICSTATUS
                ' Val reads only a leading number, so an empty or non-numeric ICNo colours the
                ' status cell red and a positive one light blue.
                If Val(Ds.Tables(1).Rows(iRow).Item("ICNo")) > 0 Then
                    .BackColor = Color.LightSkyBlue
                Else
                    .BackColor = Color.Red
                End If

                .Col = COLLCNo
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("LCNo"))
                .CellType = 5

                .Col = COLLCDATE
                ' Date columns are padded with a space on each side, and their widths are set to
                ' fit the text.
                .Text = " " & Trim(Ds.Tables(1).Rows(iRow).Item("LcDate")) & " "
                .CellType = 5
                .ColWidth(COLLCDATE) = 10
                .Col = COLLCEXPIRYDATE
                .Text = " " & Trim(Ds.Tables(1).Rows(iRow).Item("LCExpiryDate")) & " "
                .CellType = 5
                .ColWidth(COLLCEXPIRYDATE) = 10

                .Col = COLINVVALUEINEURO
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("InvValueInEuro"))
                ' Totals are added from the cell text just written, through Val. The grid value
                ' and the total therefore come from the same trimmed text, and text that doesn't
                ' start with a number adds 0.
                GrandTotalFld.InvoiceValueInEuro = GrandTotalFld.InvoiceValueInEuro + Val(.Text)
                .CellType = 5
                .TypeHAlign = 1
                .ColWidth(COLINVVALUEINEURO) = 13

                .Col = COLINVVALUEINUSD
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("InvValueInUSD"))
                GrandTotalFld.InvoiceValueInUSD = GrandTotalFld.InvoiceValueInUSD + Val(.Text)
                .CellType = 5
                .TypeHAlign = 1
                .ColWidth(COLINVVALUEINUSD) = 13

                .Col = COLINVVALUEINGBP
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("InvValueInGBP"))

                GrandTotalFld.InvoiceValueInGBP = GrandTotalFld.InvoiceValueInGBP + Val(.Text)
                .CellType = 5
                .TypeHAlign = 1
                .ColWidth(COLINVVALUEINGBP) = 13

                .Col = COLINVNO
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("InvNo"))
                .CellType = 5

                .Col = COLINVDATE
                .Text = " " & Trim(Ds.Tables(1).Rows(iRow).Item("InvDDate")) & " "
                .CellType = 5
                .ColWidth(COLINVDATE) = 10

                .Col = COLPADMAINVVALUEINUSD
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("TorsatraInvValueInUSD"))
                GrandTotalFld.TorsatraValueInUSD = GrandTotalFld.TorsatraValueInUSD + Val(.Text)
                .CellType = 5
                .TypeHAlign = 1
                .Col = COLPADMAINVVALUEINEURO
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("TorsatraInvValueInEuro"))
                GrandTotalFld.TorsatraValueInEuro = GrandTotalFld.TorsatraValueInEuro + Val(.Text)
                .CellType = 5
                .TypeHAlign = 1
                .Col = COLPADMAINVVALUEINGBP
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("TorsatraInvValueInGBP"))
                GrandTotalFld.TorsatraValueInGBP = GrandTotalFld.TorsatraValueInGBP + Val(.Text)
                .CellType = 5
                .TypeHAlign = 1
                .Col = COLCUSTOMER
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Customer"))
                .CellType = 5
                .Col = COLFACTORY
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Factory"))
                .CellType = 5
                .ColWidth(COLFACTORY) = 17
                ' Finds the order rows for this invoice in table 0. newLCno is used here to
                ' collect order numbers, each followed by a comma; orders A1 and A2 give "A1,A2,".
                ' An invoice with no order rows shows an empty order number cell.
                DRow = Ds.Tables(0).Select("INVOICEID= '" & Ds.Tables(1).Rows(iRow).Item("INVOICEID") & "' ")
                newLCno = ""
                If DRow.Length > 0 Then
                    For j = 0 To DRow.Length - 1
                        newLCno = newLCno & DRow(j).Item("OrderNo")
                        newLCno = newLCno & ","
                    Next
                End If
                .Col = COLSTYLENO
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("StyleNo"))
                .CellType = 5
                .Col = COLORDERNO
                .Text = Trim(newLCno)
                .CellType = 5
                .Col = COLNOOFPCS
                ' The piece count is rounded to a whole number by the "#0" format before Val adds
                ' it to the total. For example, 12.6 is shown as 13 and 13 is added.
                .Text = Format(Val(Ds.Tables(1).Rows(iRow).Item("NoofPcs")), "#0")
                GrandTotalFld.NoOfPcs = GrandTotalFld.NoOfPcs + Val(.Text)
                .CellType = 5
                .TypeHAlign = 1
                .ColWidth(COLNOOFPCS) = 12

                .Col = COLMODEOFSHIPMENT
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ModeofShipment"))
                .CellType = 5
                .Col = COLPAYMENTMODE
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("paymentMode"))
                .CellType = 5
                .Col = COLVESSELORFLIGHT
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("VesselorFlight"))
                .CellType = 5
                .Col = COLETD
                .Text = " " & (Trim(Ds.Tables(1).Rows(iRow).Item("ETD"))) & " "
                .CellType = 5
                .ColWidth(COLETD) = 10
                .Col = COLETA
                .Text = " " & (Trim(Ds.Tables(1).Rows(iRow).Item("ETA"))) & " "
                .CellType = 5
                .ColWidth(COLETA) = 10
                .Col = COLICNo
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ICNo"))
                .CellType = 5
                .Col = COLICISSUEDATE
                .Text = " " & Trim(Ds.Tables(1).Rows(iRow).Item("ICIssueDate")) & " "
                .CellType = 5
                .ColWidth(COLICISSUEDATE) = 11
                .Col = COLDOCSENDTOBUYER
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("DocSendtoBuyer"))
                .CellType = 5
                .Col = COLBANKTOBANKDOC
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("BanktoBankDoc"))
                .CellType = 5
                .ColWidth(COLBANKTOBANKDOC) = 11
                .Col = COLACTUALFACTORY
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Actual_Factory_Value"))
                GrandTotalFld.ActualFactoryValue = GrandTotalFld.ActualFactoryValue + Val(.Text)
                .CellType = 5
                .TypeHAlign = 1
                .ColWidth(COLACTUALFACTORY) = 12
                .Col = COLREVISEDFACTORY
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Revised_Factory_Value"))
                GrandTotalFld.ReverseFactoryValue = GrandTotalFld.ReverseFactoryValue + Val(.Text)
                .CellType = 5
                .TypeHAlign = 1
                .ColWidth(COLREVISEDFACTORY) = 12
                .Col = COLFREIGHTAMOUNT
                ' Freight depends on the exact trimmed shipment mode. "Sea" uses Sea_Freight_Value
                ' and "Air" uses the SeaFreight column. Any other mode adds both; for example, 100
                ' and 40 give 140.
                If Trim(Ds.Tables(1).Rows(iRow).Item("ModeofShipment")) = "Sea" Then
                    .Text = Val(Ds.Tables(1).Rows(iRow).Item("Sea_Freight_Value"))
                ElseIf Trim(Ds.Tables(1).Rows(iRow).Item("ModeofShipment")) = "Air" Then
                    .Text = Val(Ds.Tables(1).Rows(iRow).Item("SeaFreight"))
                Else
                    .Text = Val(Ds.Tables(1).Rows(iRow).Item("Sea_Freight_Value")) _
                            + Val(Ds.Tables(1).Rows(iRow).Item("SeaFreight"))
                End If
                .TypeHAlign = 1
                ' The freight total adds what the cell shows, so it follows the same mode choice.
                GrandTotalFld.FaightAmount = GrandTotalFld.FaightAmount + Val(.Text)

                .Col = COLREMARKS
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Remarks"))
                .CellType = 5
                .Col = COLFEEDRVESSEL
                ' The feeder vessel column shows the same VesselorFlight value as
                ' COLVESSELORFLIGHT.
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("VesselorFlight"))
                .Col = COLETDLOCATIONDATE
                ' Location and date cells are joined as "location - date". Either part may be
                ' blank, for example "Chennai - " when the date is empty.
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ETDLocation")) & " - " & Trim(Ds.Tables(1).Rows(iRow).Item("ETD"))

                .Col = COLETALOCATIONDATE
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ETALocation")) & " - " & Trim(Ds.Tables(1).Rows(iRow).Item("ETA"))

                .Col = COLMOTHERVESSEL
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("MotherVesselName"))

                .Col = COLMETDLOCATIONDATE
                ' A date of exactly "01/01/1900" is shown as blank, so the cell keeps only the
                ' location and the separator. IIf evaluates both branches, which is harmless here
                ' because both are plain reads.
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ETDMLocation")) & " - " & IIf(Trim(Ds.Tables(1).Rows(iRow).Item("ETDM")) = "01/01/1900", "", Trim(Ds.Tables(1).Rows(iRow).Item("ETDM")))

                .Col = COLMETALOCATIONDATE
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ETAMLocation")) & " - " & IIf(Trim(Ds.Tables(1).Rows(iRow).Item("ETAM")) = "01/01/1900", "", Trim(Ds.Tables(1).Rows(iRow).Item("ETAM")))

                .Col = COLMAWBNODATE
                ' Airway bill cells follow the same "number - date" pattern, with the 1900 date
                ' shown as blank.
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("MAWB_No")) & " - " & IIf(Trim(Ds.Tables(1).Rows(iRow).Item("MAWB_Date")) = "01/01/1900", "", Trim(Ds.Tables(1).Rows(iRow).Item("MAWB_Date")))

                .Col = COLHAWBNODATE
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("HAWB_No")) & " - " & IIf(Trim(Ds.Tables(1).Rows(iRow).Item("HAWB_Date")) = "01/01/1900", "", Trim(Ds.Tables(1).Rows(iRow).Item("HAWB_Date")))

                .Col = COLFLIGHTDETAILS
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Air_Flight_Detail"))

                .Col = COLBLNO
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("BLNo_AWBNo"))

                .Col = COLCONTAINERNO
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ContainerNo"))

                .Col = COLMODE
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ContainerMode"))

                .Col = COLSEALNO
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ContainerSeal"))

                .Col = COLGROSSWEIGHT
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ContainerGrossWt"))

                .Col = COLTOTALCBM
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ContainerTotalCBM"))

                .Col = COLINCOTERM
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ContainerIncoTerm"))

                .Col = COLDESTINATION
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("ContainerDest"))

                .Col = COLFORWARDER
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Forwarder"))

                ' The realization, bank report, courier and FBP columns are copied as text and are
                ' not added to any total.
                .Col = COLRELIZATIONVALUE
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Realiz_Value"))
                .Col = COLDATEOFRELIZATION
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Realiz_Date"))
                .Col = COLEXPNODATE
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Exp_No")) & " - " & IIf(Trim(Ds.Tables(1).Rows(iRow).Item("Exp_Date")) = "01/01/1900", "", Trim(Ds.Tables(1).Rows(iRow).Item("Exp_Date")))
                .Col = COLBANKREPORTDATE
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Report_To_Bank_Month"))

                .Col = COLDOCUMENTTOBUYERDATE
                ' Only a status of exactly "Y" shows "Yes"; any other value, including empty,
                ' shows "No". The date after the dash follows the 1900 blanking rule.
                .Text = IIf(Trim(Ds.Tables(1).Rows(iRow).Item("DocToBuyerStatus")) = "Y", "Yes", "No") & " - " & IIf(Trim(Ds.Tables(1).Rows(iRow).Item("DocToBuyerDate")) = "01/01/1900", "", Trim(Ds.Tables(1).Rows(iRow).Item("DocToBuyerDate")))
                .Col = COLFACTORYINVOICESENDTOUKDATE
                .Text = IIf(Trim(Ds.Tables(1).Rows(iRow).Item("FactoryInvtoUKStatus")) = "Y", "Yes", "No") & " - " & IIf(Trim(Ds.Tables(1).Rows(iRow).Item("FactoryInvtoUKDate")) = "01/01/1900", "", Trim(Ds.Tables(1).Rows(iRow).Item("FactoryInvtoUKDate")))
                .Col = COLGSPCOURIER
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Gsp_Courier"))
                .Col = COLFBPNO
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("FBP_NO"))
                .Col = COLCOMMISION
                ' Commission and delivery cost are added to the totals, and the total row shows
                ' them with three decimals.
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Commission_Value"))
                .TypeHAlign = 1
                GrandTotalFld.Comminsion = GrandTotalFld.Comminsion + Val(.Text)
                .Col = COLDELIVERYCOST
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Delivery_Cost"))
                GrandTotalFld.Deliverycost = GrandTotalFld.Deliverycost + Val(.Text)
                .Col = COLNoOfCortons
                ' The carton count is right-aligned like the other numeric columns but is not
                ' added to any total.
                .Text = Trim(Ds.Tables(1).Rows(iRow).Item("Total_Ctn"))
                .TypeHAlign = 1
                newLCno = Trim(Ds.Tables(1).Rows(iRow).Item("LCNo"))
            End With
        Next
        With GridShipmentTracker

            ' Adds one row after the data for the totals. TopRow = 1 scrolls the grid back to the
            ' first data row after the fill.
            .MaxRows = .MaxRows + 1
            GridShipmentTracker.TopRow = 1
            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLINVVALUEINEURO
            ' Currency and factory value totals use the "#0.00" format. For example, 1234.5 is
            ' shown as 1234.50.
            GridShipmentTracker.Text = Format(GrandTotalFld.InvoiceValueInEuro, "#0.00")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLINVVALUEINUSD
            GridShipmentTracker.Text = Format(GrandTotalFld.InvoiceValueInUSD, "#0.00")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLINVVALUEINGBP
            GridShipmentTracker.Text = Format(GrandTotalFld.InvoiceValueInGBP, "#0.00")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLPADMAINVVALUEINEURO
            GridShipmentTracker.Text = Format(GrandTotalFld.TorsatraValueInEuro, "#0.00")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLPADMAINVVALUEINUSD
            GridShipmentTracker.Text = Format(GrandTotalFld.TorsatraValueInUSD, "#0.00")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLPADMAINVVALUEINGBP
            GridShipmentTracker.Text = Format(GrandTotalFld.TorsatraValueInGBP, "#0.00")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLNOOFPCS
            ' Pieces use "#0", so the total is shown without decimals.
            GridShipmentTracker.Text = Format(GrandTotalFld.NoOfPcs, "#0")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLACTUALFACTORY
            GridShipmentTracker.Text = Format(GrandTotalFld.ActualFactoryValue, "#0.00")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLREVISEDFACTORY
            GridShipmentTracker.Text = Format(GrandTotalFld.ReverseFactoryValue, "#0.00")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLFREIGHTAMOUNT
            ' The freight total is put in the cell without a format, so it shows as many decimals
            ' as the Double has.
            GridShipmentTracker.Text = GrandTotalFld.FaightAmount
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLCOMMISION
            GridShipmentTracker.Text = Format(GrandTotalFld.Comminsion, "#0.000")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True

            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLDELIVERYCOST
            GridShipmentTracker.Text = Format(GrandTotalFld.Deliverycost, "#0.000")
            GridShipmentTracker.TypeHAlign = 1
            GridShipmentTracker.FontBold = True
            ' Merges four cells from the status column on the total row, so the "Total" caption
            ' covers columns 1 to 4.
            GridShipmentTracker.AddCellSpan(COLICSTATUS, GridShipmentTracker.MaxRows, 4, 1)
            GridShipmentTracker.Row = GridShipmentTracker.MaxRows
            GridShipmentTracker.Col = COLICSTATUS
            GridShipmentTracker.Text = "Total"
            GridShipmentTracker.FontBold = True
            GridShipmentTracker.TypeHAlign = 2

            ' Clears the sums after they are written. NoOfPcs is not cleared here but is cleared
            ' at the start of every load, before anything is added.
            GrandTotalFld.ActualFactoryValue = 0
            GrandTotalFld.Comminsion = 0
            GrandTotalFld.Deliverycost = 0
            GrandTotalFld.FaightAmount = 0
            GrandTotalFld.InvoiceValueInEuro = 0
            GrandTotalFld.InvoiceValueInGBP = 0
            GrandTotalFld.InvoiceValueInUSD = 0
            GrandTotalFld.TorsatraValueInEuro = 0
            GrandTotalFld.TorsatraValueInGBP = 0
            GrandTotalFld.TorsatraValueInUSD = 0
            GrandTotalFld.ReverseFactoryValue = 0
        End With

        Exit Function
' Reached from any runtime error in the load. The error text is shown, Excel export keeps its
' current state, and any rows already written stay in the grid.
ErrHand:
        MsgBox(Err.Description, MsgBoxStyle.Information, Me.Text)

    End Function

    ''' <summary>
    ''' Opens the commercial invoice lookup unless an invoice id is already in Tag. The lookup is
    ''' limited to the picked factory and buyer, if any. A pick fills the buyer and the invoice, so
    ''' choosing an invoice also sets the buyer filter for the load.
    ''' </summary>
    Private Sub CommercialInvoiceNoHelp()
        If Val(textBoxInvNo.Tag) Then Exit Sub

        Dim obj As New clsGblSearch
        Dim ret As New clsGblSearch.CommercialInvoiceType
        Dim condstr As String = ""

        Try
            ' The conditions use the CI alias and start with " And", for example " And
            ' CI.FactoryId=7 And CI.BuyerId=12". A box whose Tag is 0 adds nothing.
            If Val(TextBoxFactory.Tag) <> 0 Then condstr = " And CI.FactoryId=" & Val(TextBoxFactory.Tag)
            If Val(TextBoxBuyer.Tag) <> 0 Then condstr = condstr & " And CI.BuyerId=" & Val(TextBoxBuyer.Tag)

            ret = obj.CommercialInvoiceHelp(Trim(textBoxInvNo.Text) _
                                            , condstr)
            If ret.Ret = True Then
                TextBoxBuyer.Text = Trim(ret.BUYER)
                TextBoxBuyer.Tag = Val(ret.BUYERID)
                textBoxInvNo.Text = Trim(ret.INVOICENO)
                textBoxInvNo.Tag = Val(ret.INVOICEID)
            End If
            Exit Sub
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, Me.Text)
        End Try

    End Sub

    Private Sub toolStripButton1_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' If Export_To_Excel throws, the HTML file is opened with the program Windows associates with
    ''' that file type instead of being launched in Excel.
    ''' </summary>
    Private Sub ButtonExcel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonExcel.Click
        Try
            Export_To_Excel()
        Catch exp As Exception
            Process.Start(HtmlFilePath_For_Write_FileName)
        End Try
    End Sub

    ''' <summary>
    ''' Builds the HTML header placed above the exported grid. It holds the title, the export time
    ''' in dd/MM/yyyy HH:mm, and a filter row with year, the optional invoice date range, buyer,
    ''' factory and invoice number as shown on the form.
    ''' </summary>
    Function Rep()
        Dim Lc As String
        Dim sb As New StringBuilder()
        Dim Sql As String
        Dim newsty As String
        ' The year comes from the picker at export time, not from the last load, so a changed
        ' picker shows a different year above the same rows.
        Dim Year As String = DateTimePickerYear.Value.Year
        Dim Buyer As String = Trim(TextBoxBuyer.Text)
        Dim Factory As String = Trim(TextBoxFactory.Text)

        sb.Append("<Table width=1000 border=0 CellSpacing  = 0 CellPadding=0 bordercolordark=White  bordercolorlight=Gray>")
        sb.Append("<br>")
        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        sb.Append("<td Colspan=12 Align=Center><B><Font Face=Verdana size=0.25>&nbsp; Shipment Tracker  &nbsp;</FONT></td>")
        sb.Append("</tr>")
        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        sb.Append("<td &nbsp;</td>")
        sb.Append("<td &nbsp;</td>")
        sb.Append("<td &nbsp;</td>")
        sb.Append("<td &nbsp;</td>")
        sb.Append("<td &nbsp;</td>")
        sb.Append("<td &nbsp;</td>")
        sb.Append("<td &nbsp;</td>")
        sb.Append("<td &nbsp;</td>")
        sb.Append("<td Colspan=10 Align=Right><B><Font Face=Verdana size=0.25>&nbsp; Date :" & Format(Now, "dd/MM/yyyy HH:mm") & "  &nbsp;</FONT></td>")
        sb.Append("</tr>")
        sb.Append("<br>")
        sb.Append("</table>")

        sb.Append("<Table width=1000 border=1 CellSpacing  = 0>")

        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        sb.Append("<td Colspan=2><B><Font Face=Verdana size=1>Year</Font></td>")
        sb.Append("<td >&nbsp;" & Year & "</td>")

        ' The date range is included only while checkBoxDate is ticked, which matches the filter
        ' LoadGrid used when the box was left the same.
        If checkBoxDate.Checked = True Then
            sb.Append("<td Colspan=4><B><Font Face=Verdana size=1>Invoice Date From : </Font></b>" _
                      & Trim(DateTimePickerFrom.Value.Date) _
                      & "<b><Font Face=Verdana size=1>&nbsp;&nbsp;To</font></B> : " _
                      & Trim(DateTimePickerTo.Value.Date) & " </td>")
        End If
        sb.Append("<td Colspan=1><B><Font Face=Verdana size=1>Buyer</Font></td>")
        sb.Append("<td Colspan=4>&nbsp;" & Buyer & "</td>")
        sb.Append("<td Colspan=1><B><Font Face=Verdana size=1>Factory</Font></td>")
        sb.Append("<td Colspan=5>&nbsp;" & Factory & "</td>")
        sb.Append("<td Colspan=1><B><Font Face=Verdana size=1>Invoice No</Font></td>")
        sb.Append("<td Colspan=2>&nbsp;" & Trim(textBoxInvNo.Text) & "</td>")
        sb.Append("</tr>")
        sb.Append("<br>")
        sb.Append("<br>")
        sb.Append("</table>")

        sb.Append("<TR bordercolordark=White  bordercolorlight=Gray>")
        sb.Append("<td Colspan=3>&nbsp;</td>")
        sb.Append("<td Colspan=4>&nbsp;</td>")
        sb.Append("</tr>")

        ' Returns markup only, with no html or body tags; Export_To_Excel adds the html wrapper.
        Return sb.ToString
    End Function


    ''' <summary>
    ''' The grid, including its caption row 0 and the total row, is first written as HTML to the
    ''' export file, then read back. The file is then rewritten as "&lt;html&gt;" + Rep header +
    ''' grid HTML + "&lt;/html&gt;" and opened with Excel.exe.
    ''' </summary>
    Private Sub Export_To_Excel()
        Try
            Dim str1 As String = "<html>"
            Dim str As String
            str = Rep()
            Dim bl As Boolean = GridShipmentTracker.ExportRangeToHTML(0, 0, GridShipmentTracker.MaxCols, GridShipmentTracker.MaxRows, HtmlFilePath_For_Write_FileName, False, "")

            ' The grid's own HTML must be read before FileWrite runs, because FileWrite recreates
            ' the same file and would erase it.
            Dim fs As New FileStream(HtmlFilePath_For_Write_FileName, FileMode.Open)
            Dim sr As New System.IO.StreamReader(fs)
            Dim Content As String
            Content = sr.ReadToEnd
            sr.Close()
            fs.Close()
            str1 = str1 & str & Content & "</html>"
            FileWrite(str1, HtmlFilePath_For_Write_FileName)
            Process.Start("Excel.exe", HtmlFilePath_For_Write_FileName)
        Catch excep As Exception
            ' If Excel still has the file open from an earlier export, opening or recreating it
            ' fails with a "being used by another process" message. That case gets its own short
            ' message; any other error shows its full text.
            If excep.Message.Contains("it is being used by another process.") Then
                MsgBox("Excel Sheet Already Openned in this Name.", MsgBoxStyle.Information, Me.Text)
            Else
                MsgBox(excep.ToString, MsgBoxStyle.Information, Me.Text)
            End If
        End Try

    End Sub

    ''' <summary>
    ''' Creates the file, or empties an existing one, and writes the whole string with the
    ''' StreamWriter's default encoding. The function returns no value.
    ''' </summary>
    Function FileWrite(ByVal str As String, ByVal FilePath As String)
        Dim fs As New FileStream(FilePath, FileMode.Create)
        Dim sw As New StreamWriter(fs)
        sw.Write(str)
        sw.Close()
        fs.Close()
    End Function

    ''' <summary>
    ''' Export stays disabled until a load succeeds. The caption of the LC number column in row 0 is
    ''' set here in code.
    ''' </summary>
    Private Sub FormShipmentTracker_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ButtonExcel.Enabled = False

        With Me.GridShipmentTracker
            .SetText(COLLCNo, 0, "M.LC No")

        End With

    End Sub

    ''' <summary>
    ''' Clicking the label sends an F2 key, so the click opens the invoice lookup without starting a
    ''' load.
    ''' </summary>
    Private Sub labelInvNo_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles labelInvNo.Click
        Dim eventargs As System.Windows.Forms.KeyEventArgs

        eventargs = New System.Windows.Forms.KeyEventArgs(Keys.F2)
        textBoxInvNo_KeyDown(sender, eventargs)
        'Invoice Searching
    End Sub

    ''' <summary>
    ''' F2 only opens the lookup. Enter opens it and then loads the grid if an invoice id is in Tag,
    ''' which also covers an invoice that was picked earlier, because the lookup exits early then.
    ''' </summary>
    Private Sub textBoxInvNo_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxInvNo.KeyDown
        If e.KeyCode = Keys.Enter Or e.KeyCode = Keys.F2 Then
            CommercialInvoiceNoHelp()
            If e.KeyCode = Keys.Enter And Val(textBoxInvNo.Tag) > 0 Then ButtonLoad_Click(sender, e)

        End If
    End Sub

    ''' <summary>
    ''' Erasing the invoice text sets Tag to an empty string, which Val treats as 0. The next load
    ''' then has no invoice filter, and the lookup can open again.
    ''' </summary>
    Private Sub textBoxInvNo_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles textBoxInvNo.KeyUp
        If textBoxInvNo.Text = "" Then
            textBoxInvNo.Tag = ""
        End If
    End Sub

    Private Sub ButtonClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonClose.Click
        Me.Close()
    End Sub

    Private Sub ToolStrip1_ItemClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ToolStripItemClickedEventArgs) Handles ToolStrip1.ItemClicked

    End Sub

    Private Sub toolStripButton1_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles toolStripButton1.Click
        Me.Close()
    End Sub

End Class
Partial Class FormShipmentTracker
    ''' <summary>
    ''' Holds one Double sum for each totalled grid column. Each field is only added to inside
    ''' LoadGrid's loop, shown in the total row and then reset.
    ''' </summary>
    Structure GrandTotalColumns
        Dim InvoiceValueInEuro As Double
        Dim InvoiceValueInUSD As Double
        Dim InvoiceValueInGBP As Double
        Dim TorsatraValueInEuro As Double
        Dim TorsatraValueInUSD As Double
        Dim TorsatraValueInGBP As Double
        Dim ActualFactoryValue As Double
        Dim ReverseFactoryValue As Double
        Dim FaightAmount As Double
        Dim Comminsion As Double
        Dim Deliverycost As Double
        Dim NoOfPcs As Double
    End Structure

End Class
