Imports System.Data.OleDb
Imports System.Data.Common
Imports System.IO
Imports CrystalDecisions.CrystalReports.Engine

Imports CrystalDecisions.Shared
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Windows.Forms
Imports Microsoft.Win32
Imports System.Reflection
Imports System.Runtime.InteropServices.Marshal

Partial Module ModReport

    ''' <summary>
    ''' Builds an HTML table of trim order status from two queries run through the woven service,
    ''' writes it to Report.html under the common application data folder, and opens it in a
    ''' frmReports window. StrFld is spliced into the select list and StrCOnd into both where
    ''' clauses, so each must be a valid SQL fragment. StrHead is printed as a bold subheading, and
    ''' Pending only changes the title. A failure while building shows the message and returns
    ''' before the viewer opens.
    ''' </summary>
    Public Sub WIn_TrimOrderStatus(Optional ByVal StrCOnd As String = "", Optional ByVal StrFld As String = "", Optional ByVal StrCaption As String = "", Optional ByVal StrHead As String = "", Optional ByVal Pending As Boolean = False)
        Try

            Dim TrimProps As Target.WovenServ.WovenService = New Target.WovenServ.WovenService
            Dim ds As DataSet = New DataSet
            Dim strsql As String
            Dim strment As String
            Dim dsDetails As DataSet = New DataSet
            Dim dtble As DataTable
            Dim xmlstr As String = Nothing
            Dim Fs As FileStream
            Dim Sw As StreamWriter
            Dim i As Integer
            Dim rwIndex As DataRow
            Dim rwIndex1 As DataRow
            Dim ColIndex As DataColumn
            Dim RwCntr As Integer
            Dim TpVal As String
            Dim ColCntr As Integer
            Dim IsRepeat As Boolean
            Dim j As Integer
            Dim arow() As DataRow
            Dim Msg As String
            Dim ConsVal As Double = 0
            Dim MtrVal As Double = 0
            Dim TypeVal As String
            Dim PoDtVal As String
            Dim DelDtVal As String
            Dim OrderNoVal As String
            Dim ItcolorVal As String
            Dim ItsizeVal As String
            Dim ArtnoVal As String
            Dim ItdesVal As String
            Dim IpoNoVal As String
            Dim ItstyleVal As String
            Dim StyleVal As String
            Dim ColorVal As String
            Dim SupVal As String
            Dim CnsVal As String
            Dim str As String
            Dim MrpVal As String
            Dim DDtVal As String
            Dim UnitVal As String
            Dim BomVal As String

            ' Unit, Type and IpoNo fill columns 0 to 2, and the requested fields follow from index
            ' 3. StrCOnd is trimmed and placed straight after the join conditions, so it has to
            ' begin with its own connective, for example "and O.Style='X'".
            strsql = "Select Distinct T.Unit,T.Type,O.IpoNo," & StrFld & " From QryTrimMst as T,bOrdStatusTrimSummary as S,  QryBookedOrders as O  Where T.TrimId=S.Trimid and S.Ipono=O.Ipono and S.OrderNo=O.Orderno and S.Style=O.Style " & Trim(StrCOnd)
            If Pending = True Then
                Msg = "ORDER STATUS FOR TRIMS - PENDING ORDERS"
            Else
                Msg = "ORDER STATUS FOR TRIMS"
            End If

            ' The query result is turned into XML and read back into a DataSet. A result with no
            ' tables is treated as no records.
            xmlstr = TrimProps.ExecuteQuery(strsql).OuterXml
            ds = GetDataSet(xmlstr, "")
            If ds.Tables.Count = 0 Then
                MsgBox("Records not found", MsgBoxStyle.Information, "Fabric Order Status")
                Exit Sub
            Else
                ' PoNo_Date, DelDate and Supplier may be requested in StrFld, but they are removed
                ' from the main table here. They are filled per row from the TrimRPono query
                ' instead, as extra cells after all other columns. Without this removal they would
                ' reach Case Else below and print as numbers.
                If ds.Tables(0).Columns.Contains("PoNo_Date") Then
                    ds.Tables(0).Columns.Remove("PoNo_Date")
                End If
                If ds.Tables(0).Columns.Contains("DelDate") Then
                    ds.Tables(0).Columns.Remove("DelDate")
                End If
                If ds.Tables(0).Columns.Contains("Supplier") Then
                    ds.Tables(0).Columns.Remove("Supplier")
                End If

                ' The condition is lowercased and the o. and s. aliases are stripped, so the same
                ' filter fits the TrimRPono query. For example " and O.IpoNo='12'" becomes " and
                ' ipono='12'". The ipono checks below search this lowercased text.
                StrCOnd = Replace(LCase(StrCOnd), "o.", " ")
                StrCOnd = Replace(LCase(StrCOnd), "s.", " ")

                ' "where 1=1" lets StrCOnd be appended as it stands, since it starts with a
                ' connective. PoDate joins the purchase number and the PO date in style 103
                ' (dd/mm/yyyy), for example "1452 05/03/2010".
                strment = "select convert(varchar(14),purno) + ' ' + convert(varchar(30),podt1,103) as PoDate,DelDt as DelDate,Vendor as Supplier,ipono,style,TrimType from TrimRPono as O where 1=1" & StrCOnd
                xmlstr = TrimProps.ExecuteQuery(strment).OuterXml
                dsDetails = GetDataSet(xmlstr, "")

                str &= "<Html><Body>"
                str &= "<center><Font Face='Verdana' size=4><b>" + Msg + "</b></font></center><BR>"
                str &= "<Font Face='Verdana' size=2><b>" + Trim(StrHead) + "</b></font><BR>"
                If Not ds.Tables.Count = 0 Then

                    rwIndex = ds.Tables(0).Rows(0)
                    ' The user sees the row count and can stop here. Answering No returns before
                    ' any file is written, so an earlier Report.html is left in place.
                    TpVal = MsgBox("Do You Want Proceed, " & ds.Tables(0).Rows.Count & " Records Found", MsgBoxStyle.YesNo, "Order Status For Trims")
                    If TpVal = vbNo Then
                        Exit Sub
                    End If
                    ' Lets pending window messages run after the dialog closes and before the long
                    ' build loop starts.
                    Application.DoEvents()
                    str &= "<Table CellSpacing  = 0 border=1 width = 1200 bordercolordark=white bordercolorlight=gray>"
                    ' Starting at index 2 leaves Unit and Type out of the printed columns, so the
                    ' header and the body both cover only IpoNo and the requested fields.
                    For ColCntr = 2 To ds.Tables(0).Columns.Count - 1
                        ColIndex = ds.Tables(0).Columns(ColCntr)
                        If LCase(Trim(ColIndex.ColumnName)) = "ipono" Then
                            ' When the filter mentions ipono, the IpoNo header is dropped. The
                            ' IPONO case in the row loop runs the same test and drops the cell,
                            ' which keeps the columns aligned, so both places must change
                            ' together.
                            If InStr(StrCOnd, "ipono", CompareMethod.Text) > 0 Then

                            Else
                                str &= "<TD align = Center><Font Face=Verdana Size=1>" + Trim(ColIndex.ColumnName) + "&nbsp;</TD>"
                            End If
                        Else
                            str &= "<TD align = Center><Font Face=Verdana Size=1>" + Trim(ColIndex.ColumnName) + "&nbsp;</TD>"
                        End If
                        ColIndex = Nothing
                    Next
                    ' The detail headers come after all main-table columns and in this fixed
                    ' order. The per-row detail cells below are written in the same order and must
                    ' stay that way.
                    If InStr(StrFld, "PoNo_Date") > 0 Then
                        str &= "<td align = center ><font Face=Verdana Size=1 Color=Black>PoDate</Font></td>"
                    End If
                    If InStr(StrFld, "DelDate") > 0 Then
                        str &= "<td align = center ><font Face=Verdana Size=1 Color=Black>DelDate</Font></td>"
                    End If
                    If InStr(StrFld, "Supplier") > 0 Then
                        str &= "<td align = center ><font Face=Verdana Size=1 Color=Black>Supplier</Font></td>"
                    End If
                    str &= "</tr>"

                    ' IsRepeat gives the table a grouped look. It is True at the start of every
                    ' row except the first, and each key column is blanked while it still equals
                    ' the value last printed for that column. The first column that differs sets
                    ' IsRepeat to False, and every later key column in that row is then printed.
                    ' Example: the previous row has IpoNo 100, OrderNo A and Style S, and this row
                    ' has 100, B, S. This row prints a blank IpoNo, then B, then S again, because
                    ' the change in OrderNo ended the repeat.
                    IsRepeat = False
                    For i = 0 To ds.Tables(0).Rows.Count - 1
                        rwIndex = ds.Tables(0).Rows(i)
                        str &= "<TR bordercolordark=White  bordercolorlight=Gray>"
                        For j = 2 To ds.Tables(0).Columns.Count - 1
                            ' Caption is matched rather than ColumnName. A DataColumn's Caption is
                            ' its ColumnName unless it is set, so the case labels are the column
                            ' names in upper case.
                            Select Case UCase(ds.Tables(0).Columns(j).Caption)
                                Case "IPONO"
                                    ' This is the same test as in the header loop, so no cell is
                                    ' written when the header left IpoNo out.
                                    If InStr(StrCOnd, "ipono", CompareMethod.Text) > 0 Then

                                    Else
                                        RwCntr = j
                                        If IsRepeat = True And (Trim(IpoNoVal) = Trim(rwIndex.Item(RwCntr))) Then
                                            str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap></Font>&nbsp;</TD>"
                                        Else
                                            str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                            IpoNoVal = Trim(rwIndex.Item(j))
                                            IsRepeat = False
                                        End If
                                    End If
                                Case "ORDERNO"
                                    RwCntr = j
                                    If IsRepeat = True And (Trim(OrderNoVal) = Trim(rwIndex.Item(RwCntr))) Then
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap></Font>&nbsp;</TD>"
                                    Else
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                        OrderNoVal = Trim(rwIndex.Item(j))
                                        IsRepeat = False
                                    End If
                                Case "STYLE"
                                    ColCntr = j
                                    If IsRepeat = True And (StyleVal = Trim(rwIndex.Item(ColCntr))) Then
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap></Font>&nbsp;</TD>"
                                    Else
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                        StyleVal = Trim(rwIndex.Item(j))
                                        IsRepeat = False
                                    End If
                                Case "ARTNO"
                                    RwCntr = j
                                    If IsRepeat = True And (ArtnoVal = Trim(rwIndex.Item(RwCntr))) Then
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap></Font>&nbsp;</TD>"
                                    Else
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                        ArtnoVal = Trim(rwIndex.Item(j))
                                        IsRepeat = False
                                    End If
                                Case "TYPE"
                                    ColCntr = j
                                    If IsRepeat = True And (Trim(TypeVal) = Trim(rwIndex.Item(ColCntr))) Then
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap></Font>&nbsp;</TD>"
                                    Else
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                        TypeVal = Trim(rwIndex.Item(j))
                                        IsRepeat = False
                                    End If
                                Case "DESCRIPTION"
                                    ColCntr = j
                                    If IsRepeat = True And (Trim(ItdesVal) = Trim(rwIndex.Item(ColCntr))) Then
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap></Font>&nbsp;</TD>"
                                    Else
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                        ItdesVal = Trim(rwIndex.Item(j))
                                        IsRepeat = False
                                    End If
                                Case "ITCOLOR"
                                    RwCntr = j
                                    If IsRepeat = True And (Trim(ItcolorVal) = Trim(rwIndex.Item(RwCntr))) Then
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap></Font>&nbsp;</TD>"
                                    Else
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                        ItcolorVal = Trim(rwIndex.Item(j))
                                        IsRepeat = False
                                    End If
                                Case "ITSIZE"
                                    ColCntr = j
                                    If IsRepeat = True And (Trim(ItsizeVal) = Trim(rwIndex.Item(ColCntr))) Then
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap></Font>&nbsp;</TD>"
                                    Else
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                        ItsizeVal = Trim(rwIndex.Item(j))
                                        IsRepeat = False
                                    End If
                                Case "ITSTYLE"
                                    RwCntr = j
                                    If IsRepeat = True And (Trim(ItstyleVal) = Trim(rwIndex.Item(RwCntr))) Then
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap></Font>&nbsp;</TD>"
                                    Else
                                        str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                        ItstyleVal = Trim(rwIndex.Item(j))
                                        IsRepeat = False
                                    End If

                                Case "UNIT"
                                    str &= "<TD Align  =  Left><Font Face= verdana  size=1 NoWrap>" + Trim(rwIndex.Item(j)) + "</Font>&nbsp;</TD>"
                                ' Cons is never compared with the row above, so it prints on every
                                ' row with two decimals; 2.5 shows as 2.50.
                                Case "CONS"
                                    str &= "<TD align =  Right><Font size=1 NoWrap>" + Format(Val(rwIndex.Item(j)), "#0.00") + "</Font>&nbsp;</TD>"
                                ' Any other column is treated as numeric. Val reads the leading
                                ' number and Format gives two decimals, so "12AB" shows as 12.00
                                ' and text with no leading digits shows as 0.00.
                                Case Else
                                    str &= "<TD Align  =  Right><Font Face= verdana  size=1 NoWrap>" + Format(Val(rwIndex.Item(j)), "#0.00") + "</Font>&nbsp;</TD>"
                            End Select
                        Next
                        rwIndex = Nothing
                        If dsDetails.Tables.Count > 0 Then
                            ' Detail rows are matched on the IpoNo, style and type of the current
                            ' main row, and only the first match is used. The row values go inside
                            ' quotes in the filter expression.
                            arow = dsDetails.Tables(0).Select("ipono = '" & ds.Tables(0).Rows(i)("IpoNo") & "' and style = '" & ds.Tables(0).Rows(i)("style") & "' and TrimType = '" & ds.Tables(0).Rows(i)("type") & "'")

                            If arow.Length > 0 Then
                                If InStr(StrFld, "PoNo_Date") > 0 Then
                                    ' The detail columns keep their own last printed values in
                                    ' PoDtVal, DDtVal and SupVal instead of using IsRepeat. A
                                    ' value equal to the one printed above is therefore blanked
                                    ' even when the key columns changed. The comparison ignores
                                    ' case.
                                    If LCase(PoDtVal) = LCase(arow(0)("PoDate").ToString()) Then
                                        str &= "<TD><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                    Else
                                        str = str & "<TD><font Face=Verdana Size=1 Color=Black>" & arow(0)("PoDate") & "&nbsp</font></TD>"
                                        PoDtVal = arow(0)("PoDate").ToString()
                                    End If
                                End If
                                If InStr(StrFld, "DelDate") > 0 Then
                                    If LCase(DDtVal) = LCase(arow(0)("DelDate").ToString()) Then
                                        str &= "<TD><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                    Else
                                        str = str & "<TD><font Face=Verdana Size=1 Color=Black>" & arow(0)("DelDate") & "&nbsp</font></TD>"
                                        DDtVal = arow(0)("DelDate").ToString()
                                    End If
                                End If
                                If InStr(StrFld, "Supplier") > 0 Then
                                    If LCase(SupVal) = LCase(arow(0)("Supplier").ToString()) Then
                                        str &= "<TD><font Face=Verdana Size=1 Color=Black>&nbsp</font></TD>"
                                    Else
                                        ' Only the first 16 characters are shown, but the full
                                        ' name is kept for the next comparison. Two suppliers that
                                        ' share their first 16 characters still print separately.
                                        str &= "<TD><font Face=Verdana Size=1 Color=Black>" + Left(arow(0)("Supplier").ToString(), 16) + "&nbsp</font></TD>"
                                        SupVal = arow(0)("Supplier").ToString()
                                    End If
                                End If
                            Else
                                ' When no detail row matches, an X fills each requested detail
                                ' cell, so the row has as many cells as the header. The remembered
                                ' values are not updated, so the next matching row is compared
                                ' against the last real value.
                                If InStr(StrFld, "PoNo_Date") > 0 Then
                                    str &= "<td align = center ><font Face=Verdana Size=1 Color=Black>" + "X" + "</Font></td>"
                                End If
                                If InStr(StrFld, "DelDate") > 0 Then
                                    str &= "<td align = center ><font Face=Verdana Size=1 Color=Black>" + "X" + "</Font></td>"
                                End If
                                If InStr(StrFld, "Supplier") > 0 Then
                                    str &= "<td align = center ><font Face=Verdana Size=1 Color=Black>" + "X" + "</Font></td>"
                                End If
                            End If
                        Else
                            ' The same X cells are written when the detail query returned no table
                            ' at all.
                            If InStr(StrFld, "PoNo_Date") > 0 Then
                                str &= "<td align = center ><font Face=Verdana Size=1 Color=Black>" + "X" + "</Font></td>"
                            End If
                            If InStr(StrFld, "DelDate") > 0 Then
                                str &= "<td align = center ><font Face=Verdana Size=1 Color=Black>" + "X" + "</Font></td>"
                            End If
                            If InStr(StrFld, "Supplier") > 0 Then
                                str &= "<td align = center ><font Face=Verdana Size=1 Color=Black>" + "X" + "</Font></td>"
                            End If
                        End If
                        str &= "</TR>"
                        ' This is set after every row, so the next row starts by comparing against
                        ' this one.
                        IsRepeat = True
                    Next i
                    rwIndex = Nothing
                Else
                    If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                        Kill(Application.CommonAppDataPath & "\Report.html")
                    End If
                    MsgBox("No Records Found", MsgBoxStyle.Information, "Order Status for Trims")
                    Exit Sub
                End If
                str &= "</TABLE>"
                str &= "</Body></Html>"
                ' Report.html is deleted and created again on each run. It is the file the viewer
                ' below opens, so it must be fully written and closed before navigation.
                If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                    Kill(Application.CommonAppDataPath & "\Report.html")
                End If
                Fs = New FileStream(Application.CommonAppDataPath + "\Report.html", FileMode.Create)
                Sw = New StreamWriter(Fs)
                ' A StreamWriter created without an encoding writes UTF-8. Closing the writer also
                ' closes the underlying stream.
                Sw.Write(str)
                Sw.Close()
                Fs.Close()
            End If
        Catch ex As Exception
            ' Exit Sub here skips the second Try, so no viewer opens after a failed build.
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Trim Order Status")
            Exit Sub
        End Try
        Try
            Dim FrReport As frmReports = New frmReports
            ' Navigate2 loads the file that was just written. If creating or showing the form
            ' fails, the full exception text is shown and the report file is removed.
            FrReport.WebControl.Navigate2(Application.CommonAppDataPath + "\Report.html")
            FrReport.Show()
        Catch ex As Exception
            MsgBox(ex.ToString, MsgBoxStyle.Information, "Order Status For Fabric")
            If Len(Dir(Application.CommonAppDataPath & "\Report.html")) <> 0 Then
                Kill(Application.CommonAppDataPath & "\Report.html")
            End If
        End Try

    End Sub


End Module
