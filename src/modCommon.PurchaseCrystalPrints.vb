' Prints fabric, trim and other purchase orders through Crystal Reports, and all three functions
' follow the same path. Each checks the order's approval through WovenServ.WovenService, then runs
' a stored procedure for the order and company and turns the returned XML into a DataSet with
' GetDataSet. It builds report parameters from that DataSet's tables, writes the DataSet to an XML
' file, then loads a .rpt file and shows it in a new frmCryReport. The functions share no state
' with each other; each reads gblUserId, CryXmlPath and CryFilePath. Option Strict Off lets the
' Object cells of the DataSet be compared with strings and passed to Trim without casts.
Option Strict Off
Option Explicit On
Imports System.Data.SqlClient
Imports FPUSpreadADO
Imports FPSpreadADO
Imports FarPoint
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Xml
Imports System.Xml.Schema
Imports System.Web
Imports System.Web.Security
Imports System.Math
Imports System.Windows.Forms
Imports Microsoft.Office.Interop

Partial Public Module modCommon


#Region " Crystal Report Print "

    ''' <summary>
    ''' Shows fabric purchase order Pono of company Compid. [Type] and displayipo only choose the
    ''' ShowIPONO parameter. Result tables are read by position: table 0 is the header (PoType,
    ''' NetAmt), table 4 the lines (Ipono, Style), table 5 the company settings (FabPoNoPrefix,
    ''' FabPoCode) and table 6 the user names. No value is ever assigned to the function, so it
    ''' returns Nothing.
    ''' </summary>
    Public Function FabPurchaseCrystalPrint(ByVal Pono As Integer, ByVal Compid As Integer, ByVal [Type] As String, ByVal displayipo As Boolean)
        Dim objXmlDoc As XmlDocument
        Dim Str As String
        Dim objTemp As WovenServ.WovenService
        Dim ObjDs As DataSet
        Dim objcry As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim objfrm As frmCryReport
        Dim amountstr As String = ""
        Dim InNotStr As String = ""
        Dim StyleNoStr As String = ""
        Dim SupplierCode As String
        Dim Prefix As String
        Dim umailid As String
        Dim Preparedby As String
        Dim Approvedby As String
        ' Any exception from the service, a missing row or column, or the report engine ends in
        ' the Catch below and is shown only as its message.
        Try
            amountstr = ""
            InNotStr = ""
            StyleNoStr = ""
            Prefix = ""
            SupplierCode = ""
            ' A Pono of 0 skips all work and shows no message.
            If Pono <> 0 Then
                objXmlDoc = New XmlDocument
                objTemp = New WovenServ.WovenService
                Dim objSqlParam As New WovenServ.SqlParameter
                Dim objSqlParam1 As New WovenServ.SqlParameter
                ObjDs = New DataSet
                Dim a As Integer = 0

                ' The query returns the FabApp parameter and the order's Approved flag; Rows(0)
                ' below throws, and is caught, when the order does not exist for this company.
                Str = objTemp.ExecuteQuery("select FabApp,Approved from TblParameters P,TblfabPurHdr H where H.CompanyId=P.CompanyId and P.CompanyId=" & Compid & " and PoNo=" & Pono).OuterXml
                Dim xml As New XmlDocument


                ObjDs = GetDataSet(Str, "")
                ' Printing stops only when approval is switched on (first column "Y") and the
                ' order is not yet approved ("N"); with approval off, an unapproved order still
                ' prints.
                If ObjDs.Tables(0).Rows(0).Item(0) = "Y" Then
                    If ObjDs.Tables(0).Rows(0).Item(1) = "N" Then
                        MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fabric Purchase Print")
                        Exit Function
                    End If
                End If

                ' Both keys go to the procedure as Int64 parameters; the Integer arguments widen
                ' without loss.
                objSqlParam.ParameterName = "@PoNo"
                objSqlParam.DbType = WovenServ.DbType.Int64
                objSqlParam.Value = Pono
                objSqlParam1.ParameterName = "@CompanyID"
                objSqlParam1.DbType = WovenServ.DbType.Int64
                objSqlParam1.Value = Compid
                Dim objParam(1) As WovenServ.SqlParameter
                objParam(0) = objSqlParam
                objParam(1) = objSqlParam1
                Str = objTemp.FillDatasetFromProcedure("RFabPurchaseCryPrint", objParam).OuterXml
                objXmlDoc = New XmlDocument
                ' LoadXml parses the reply first, so malformed XML raises an exception here,
                ' before GetDataSet reads it.
                objXmlDoc.LoadXml(Str)

                ObjDs = GetDataSet(Str, "")
                ' A table named Error carries the procedure's own message, which is shown instead
                ' of the report; fewer than six tables is treated as no data for this order.
                If ObjDs.Tables.Contains("Error") = True Then
                    MsgBox(ObjDs.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Fabric Purchase Print")
                    Exit Function
                ElseIf ObjDs.Tables.Count < 6 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    ' Only orders whose trimmed PoType is not General collect the Ipono and Style
                    ' lists; for General orders both stay empty.
                    If Trim(ObjDs.Tables(0).Rows(0).Item("PoType")) <> "General" Then
                        ' Example: Ipono rows 101, 102, 101 give "101, 102". Row 0 appends 101,
                        ' row 1 adds ", 102", and at row 2 the text ", 101, 102, " already holds
                        ' ", 101, ", so nothing is added.
                        For i As Integer = 0 To ObjDs.Tables(4).Rows.Count - 1
                            ' A value is added only if InStr does not find it as a whole entry in
                            ' the list built so far, so repeated rows produce one entry. The ", " separator
                            ' is added for every row after the first that gets appended.
                            If InStr(", " & InNotStr & ", ", ", " & Trim(ObjDs.Tables(4).Rows(i).Item("Ipono")) & ", ") <= 0 Then
                                If i > 0 Then
                                    InNotStr = InNotStr & ", "
                                End If
                                InNotStr = InNotStr & Trim(ObjDs.Tables(4).Rows(i).Item("Ipono"))
                            End If
                        Next
                        ' Style values are collected by the same rule; rows A, B, A give "A, B".
                        For a = 0 To ObjDs.Tables(4).Rows.Count - 1
                            If InStr(", " & StyleNoStr & ", ", ", " & Trim(ObjDs.Tables(4).Rows(a).Item("Style")) & ", ") <= 0 Then
                                If a > 0 Then
                                    StyleNoStr = StyleNoStr & ", "
                                End If
                                StyleNoStr = StyleNoStr & Trim(ObjDs.Tables(4).Rows(a).Item("Style"))
                            End If
                        Next
                    End If
                End If
                ' Row 0 of table 5 supplies the number prefix and supplier code that the report
                ' receives as Prefix and PoCode.
                Prefix = Trim(ObjDs.Tables(5).Rows(0).Item("FabPoNoPrefix"))
                SupplierCode = Trim(ObjDs.Tables(5).Rows(0).Item("FabPoCode"))
                umailid = ""
                Dim mailds As New DataSet
                ' Looks up the signed-in user's mail address; when ExecuateQuery gives Nothing, no
                ' table or no row, umailid stays empty.
                mailds = ExecuateQuery("select mailid from tblusermst where userid = " & gblUserId)
                If mailds Is Nothing = False Then
                    If mailds.Tables.Count > 0 Then
                        If mailds.Tables(0).Rows.Count > 0 Then
                            umailid = Trim(mailds.Tables(0).Rows(0).Item("mailid"))
                        End If
                    End If
                End If
                ' Val reads the leading number of NetAmt, so "1250.50" gives 1250.5, which
                ' RupeeInWord turns into the words passed as amountstring.
                amountstr = RupeeInWord(Val(ObjDs.Tables(0).Rows(0).Item("NetAmt")), "Rupees")
                ' The whole DataSet, with all its tables, is written to a fixed file name under
                ' CryXmlPath, replacing the file from the previous fabric print.
                ObjDs.WriteXml(CryXmlPath & "\FagRegPurCrystalPrint.xml")
                objfrm = New frmCryReport
                objcry = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                Preparedby = ""
                Approvedby = ""
                ' The report is loaded before any SetParameterValue call, because parameters are
                ' set on the loaded report.
                objcry.Load(CryFilePath & "\Purchase\FabPurRpt_Hdr_Dtl.rpt")
                objcry.SetParameterValue("amountstring", amountstr)
                ' Both lists are cut to their first 254 characters, so a 300-character list keeps
                ' characters 0 to 253, and the cut can fall inside an entry.
                If InNotStr.Length > 254 Then
                    InNotStr = InNotStr.Substring(0, 254)
                End If
                If StyleNoStr.Length > 254 Then
                    StyleNoStr = StyleNoStr.Substring(0, 254)
                End If
                ' Empty lists, which include every General order, are printed as the word None.
                objcry.SetParameterValue("IPONO", IIf(InNotStr = "", "None", InNotStr).ToString)
                objcry.SetParameterValue("STYLE", IIf(StyleNoStr = "", "None", StyleNoStr).ToString)
                objcry.SetParameterValue("Prefix", Prefix)
                ' ShowIPONO is N only when displayipo is True and [Type] is not G. For example,
                ' True with "F" gives N, while True with "G", or any False, gives Y.
                If displayipo = True And [Type] <> "G" Then
                    objcry.SetParameterValue("ShowIPONO", "N")
                Else
                    objcry.SetParameterValue("ShowIPONO", "Y")
                End If
                objcry.SetParameterValue("PoCode", SupplierCode)
                objcry.SetParameterValue("umailid", umailid)
                ' Table 6 rows are taken by position: row 0 is the preparer and row 1 the
                ' approver. Extra rows are ignored, and a missing row leaves that name empty.
                If ObjDs.Tables(6).Rows.Count > 0 Then
                    Preparedby = Trim(ObjDs.Tables(6).Rows(0).Item("UserName"))
                    If ObjDs.Tables(6).Rows.Count > 1 Then
                        Approvedby = Trim(ObjDs.Tables(6).Rows(1).Item("UserName"))
                    End If
                End If
                objcry.SetParameterValue("Preparedby", Preparedby)
                objcry.SetParameterValue("Aprovedby", Approvedby)

                ' Each call opens its own non-modal report window, and Show returns at once.
                objfrm.crv.ReportSource = objcry
                objfrm.Show()

            End If
        Catch ex As Exception
            ' Errors are only displayed, not rethrown, so a caller cannot tell a failed print from
            ' a shown one.
            MsgBox(ex.Message)
        End Try

    End Function

    ''' <summary>
    ''' Works like FabPurchaseCrystalPrint for trim orders. Approval is read against TbltrimPurHdr,
    ''' data comes from RTrimPurchaseCryPrint, table 5 gives TrimPoNoPrefix and TrimPoCode, and the
    ''' report file is TrimPurRpt_Hdr_Dtl.rpt.
    ''' </summary>
    Public Function TrimPurchaseCrystalPrint(ByVal Pono As Integer, ByVal Compid As Integer, ByVal [type] As String, ByVal displayipo As Boolean)
        Dim objXmlDoc As XmlDocument
        Dim Str As String
        Dim objTemp As WovenServ.WovenService
        Dim ObjDs As DataSet
        Dim objcry As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim objfrm As frmCryReport
        Dim amountstr As String = ""
        Dim InNotStr As String = ""
        Dim StyleNoStr As String = ""
        Dim SupplierCode As String
        Dim Prefix As String
        Dim umailid As String
        Dim preparedby As String
        Dim approvedby As String
        Try
            amountstr = ""
            InNotStr = ""
            StyleNoStr = ""
            Prefix = ""
            SupplierCode = ""
            If Pono <> 0 Then
                objXmlDoc = New XmlDocument
                objTemp = New WovenServ.WovenService
                Dim objSqlParam As New WovenServ.SqlParameter
                Dim objSqlParam1 As New WovenServ.SqlParameter
                ObjDs = New DataSet
                Dim a As Integer = 0
                Str = objTemp.ExecuteQuery("select FabApp,Approved from TblParameters P,TbltrimPurHdr H where H.CompanyId=P.CompanyId and P.CompanyId=" & Compid & " and PoNo=" & Pono).OuterXml
                Dim xml As New XmlDocument
                ObjDs = GetDataSet(Str, "")
                ' Stops only when approval is on and this trim order is still marked N.
                If ObjDs.Tables(0).Rows(0).Item(0) = "Y" Then
                    If ObjDs.Tables(0).Rows(0).Item(1) = "N" Then
                        MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Trim Purchase Print")
                        Exit Function
                    End If
                End If
                objSqlParam.ParameterName = "@PoNo"
                objSqlParam.DbType = WovenServ.DbType.Int64
                objSqlParam.Value = Pono
                objSqlParam1.ParameterName = "@CompanyID"
                objSqlParam1.DbType = WovenServ.DbType.Int64
                objSqlParam1.Value = Compid
                Dim objParam(1) As WovenServ.SqlParameter
                objParam(0) = objSqlParam
                objParam(1) = objSqlParam1
                Str = objTemp.FillDatasetFromProcedure("RTrimPurchaseCryPrint", objParam).OuterXml
                objXmlDoc = New XmlDocument
                objXmlDoc.LoadXml(Str)
                ObjDs = GetDataSet(Str, "")
                ' The Error table and the six-table minimum are handled as in the fabric print,
                ' with a trim caption.
                If ObjDs.Tables.Contains("Error") = True Then
                    MsgBox(ObjDs.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Trim Purchase Print")
                    Exit Function
                ElseIf ObjDs.Tables.Count < 6 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Trim(ObjDs.Tables(0).Rows(0).Item("PoType")) <> "General" Then
                        For i As Integer = 0 To ObjDs.Tables(4).Rows.Count - 1
                            ' Values already found as a whole entry in the list by InStr are
                            ' skipped, so repeated rows give one entry.
                            If InStr(", " & InNotStr & ", ", ", " & Trim(ObjDs.Tables(4).Rows(i).Item("Ipono")) & ", ") <= 0 Then
                                If i > 0 Then
                                    InNotStr = InNotStr & ", "
                                End If
                                InNotStr = InNotStr & Trim(ObjDs.Tables(4).Rows(i).Item("Ipono"))
                            End If
                        Next
                        For a = 0 To ObjDs.Tables(4).Rows.Count - 1
                            If InStr(", " & StyleNoStr & ", ", ", " & Trim(ObjDs.Tables(4).Rows(a).Item("Style")) & ", ") <= 0 Then
                                If a > 0 Then
                                    StyleNoStr = StyleNoStr & ", "
                                End If
                                StyleNoStr = StyleNoStr & Trim(ObjDs.Tables(4).Rows(a).Item("Style"))
                            End If
                        Next
                    End If
                End If
                ' Trim settings come from the same table position 5 as in the fabric print, under
                ' trim column names.
                Prefix = Trim(ObjDs.Tables(5).Rows(0).Item("TrimPoNoPrefix"))
                SupplierCode = Trim(ObjDs.Tables(5).Rows(0).Item("TrimPoCode"))
                umailid = ""
                Dim mailds As New DataSet
                mailds = ExecuateQuery("select mailid from tblusermst where userid = " & gblUserId)
                If mailds Is Nothing = False Then
                    If mailds.Tables.Count > 0 Then
                        If mailds.Tables(0).Rows.Count > 0 Then
                            umailid = Trim(mailds.Tables(0).Rows(0).Item("mailid"))
                        End If
                    End If
                End If
                amountstr = RupeeInWord(Val(ObjDs.Tables(0).Rows(0).Item("NetAmt")), "Rupees")
                ' The trim print writes its own file name, so it does not replace the fabric
                ' print's XML.
                ObjDs.WriteXml(CryXmlPath & "\TrimPurCrystalPrint.xml")
                objfrm = New frmCryReport
                objcry = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                preparedby = ""
                approvedby = ""
                objcry.Load(CryFilePath & "\Purchase\TrimPurRpt_Hdr_Dtl.rpt")
                objcry.SetParameterValue("amountstring", amountstr)
                If InNotStr.Length > 254 Then
                    InNotStr = InNotStr.Substring(0, 254)
                End If
                If StyleNoStr.Length > 254 Then
                    StyleNoStr = StyleNoStr.Substring(0, 254)
                End If
                ' Unlike the fabric print, empty lists are passed as empty strings rather than
                ' None.
                objcry.SetParameterValue("IPONO", InNotStr)
                objcry.SetParameterValue("STYLE", StyleNoStr)
                objcry.SetParameterValue("Prefix", Prefix)
                ' The ShowIPONO rule is the same as in the fabric print: N only when displayipo is
                ' True and [type] is not G.
                If displayipo = True And [type] <> "G" Then
                    objcry.SetParameterValue("ShowIPONO", "N")
                Else
                    objcry.SetParameterValue("ShowIPONO", "Y")
                End If
                objcry.SetParameterValue("PoCode", SupplierCode)
                objcry.SetParameterValue("umailid", umailid)
                If ObjDs.Tables(6).Rows.Count > 0 Then
                    preparedby = Trim(ObjDs.Tables(6).Rows(0).Item("UserName"))
                    If ObjDs.Tables(6).Rows.Count > 1 Then
                        approvedby = Trim(ObjDs.Tables(6).Rows(1).Item("UserName"))
                    End If
                End If
                objcry.SetParameterValue("Preparedby", preparedby)
                objcry.SetParameterValue("Aprovedby", approvedby)

                objfrm.crv.ReportSource = objcry
                objfrm.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function


    ''' <summary>
    ''' Prints an other purchase order by the same flow, using ROthPurchaseCryPrint and
    ''' OtherPurRpt_Hdr_Dtl.rpt. It takes no displayipo argument, and [type] is never read.
    ''' </summary>
    Public Function OtherPurchaseCrystalPrint(ByVal Pono As Integer, ByVal Compid As Integer, ByVal [type] As String)
        Dim objXmlDoc As XmlDocument
        Dim Str As String
        Dim objTemp As WovenServ.WovenService
        Dim ObjDs As DataSet
        Dim objcry As CrystalDecisions.CrystalReports.Engine.ReportDocument
        Dim objfrm As frmCryReport
        Dim amountstr As String = ""
        Dim InNotStr As String = ""
        Dim StyleNoStr As String = ""
        Dim SupplierCode As String
        Dim Prefix As String
        Dim umailid As String
        Dim preaparedby As String
        Dim approvedby As String
        Try
            amountstr = ""
            InNotStr = ""
            StyleNoStr = ""
            Prefix = ""
            SupplierCode = ""
            If Pono <> 0 Then
                objXmlDoc = New XmlDocument
                objTemp = New WovenServ.WovenService
                Dim objSqlParam As New WovenServ.SqlParameter
                Dim objSqlParam1 As New WovenServ.SqlParameter
                ObjDs = New DataSet
                Dim a As Integer = 0
                ' The approval check reads TbltrimPurHdr, the same header table that the trim
                ' print uses.
                Str = objTemp.ExecuteQuery("select FabApp,Approved from TblParameters P,TbltrimPurHdr H where H.CompanyId=P.CompanyId and P.CompanyId=" & Compid & " and PoNo=" & Pono).OuterXml
                Dim xml As New XmlDocument
                ObjDs = GetDataSet(Str, "")
                If ObjDs.Tables(0).Rows(0).Item(0) = "Y" Then
                    If ObjDs.Tables(0).Rows(0).Item(1) = "N" Then
                        MsgBox("Purchase Order is Not Approved", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Other Purchase Print")
                        Exit Function
                    End If
                End If
                objSqlParam.ParameterName = "@PoNo"
                objSqlParam.DbType = WovenServ.DbType.Int64
                objSqlParam.Value = Pono
                objSqlParam1.ParameterName = "@CompanyID"
                objSqlParam1.DbType = WovenServ.DbType.Int64
                objSqlParam1.Value = Compid
                Dim objParam(1) As WovenServ.SqlParameter
                objParam(0) = objSqlParam
                objParam(1) = objSqlParam1
                Str = objTemp.FillDatasetFromProcedure("ROthPurchaseCryPrint", objParam).OuterXml
                objXmlDoc = New XmlDocument
                objXmlDoc.LoadXml(Str)
                ObjDs = GetDataSet(Str, "")
                If ObjDs.Tables.Contains("Error") = True Then
                    MsgBox(ObjDs.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "Other Purchase Print")
                    Exit Function
                ElseIf ObjDs.Tables.Count < 6 Then
                    MsgBox("Records Not Found")
                    Exit Function
                Else
                    If Trim(ObjDs.Tables(0).Rows(0).Item("PoType")) <> "General" Then
                        For i As Integer = 0 To ObjDs.Tables(4).Rows.Count - 1
                            ' Values already found as a whole entry in the list by InStr are
                            ' skipped, so repeated rows give one entry.
                            If InStr(", " & InNotStr & ", ", ", " & Trim(ObjDs.Tables(4).Rows(i).Item("Ipono")) & ", ") <= 0 Then
                                If i > 0 Then
                                    InNotStr = InNotStr & ", "
                                End If
                                InNotStr = InNotStr & Trim(ObjDs.Tables(4).Rows(i).Item("Ipono"))
                            End If
                        Next
                        For a = 0 To ObjDs.Tables(4).Rows.Count - 1
                            If InStr(", " & StyleNoStr & ", ", ", " & Trim(ObjDs.Tables(4).Rows(a).Item("Style")) & ", ") <= 0 Then
                                If a > 0 Then
                                    StyleNoStr = StyleNoStr & ", "
                                End If
                                StyleNoStr = StyleNoStr & Trim(ObjDs.Tables(4).Rows(a).Item("Style"))
                            End If
                        Next
                    End If
                End If
                ' Prefix and supplier code are read from the Trim columns of table 5.
                Prefix = Trim(ObjDs.Tables(5).Rows(0).Item("TrimPoNoPrefix"))
                SupplierCode = Trim(ObjDs.Tables(5).Rows(0).Item("TrimPoCode"))
                umailid = ""
                Dim mailds As New DataSet
                mailds = ExecuateQuery("select mailid from tblusermst where userid = " & gblUserId)
                If mailds Is Nothing = False Then
                    If mailds.Tables.Count > 0 Then
                        If mailds.Tables(0).Rows.Count > 0 Then
                            umailid = Trim(mailds.Tables(0).Rows(0).Item("mailid"))
                        End If
                    End If
                End If
                amountstr = RupeeInWord(Val(ObjDs.Tables(0).Rows(0).Item("NetAmt")), "Rupees")
                ' Writes the DataSet to a file name of its own under CryXmlPath.
                ObjDs.WriteXml(CryXmlPath & "\OtherPurCrystalPrint.xml")
                objfrm = New frmCryReport
                objcry = New CrystalDecisions.CrystalReports.Engine.ReportDocument
                objcry.Load(CryFilePath & "\Purchase\OtherPurRpt_Hdr_Dtl.rpt")
                objcry.SetParameterValue("amountstring", amountstr)
                If InNotStr.Length > 254 Then
                    InNotStr = InNotStr.Substring(0, 254)
                End If
                If StyleNoStr.Length > 254 Then
                    StyleNoStr = StyleNoStr.Substring(0, 254)
                End If
                objcry.SetParameterValue("IPONO", InNotStr)
                objcry.SetParameterValue("STYLE", StyleNoStr)
                objcry.SetParameterValue("Prefix", Prefix)
                ' ShowIPONO is always Y for this print, whatever [type] holds.
                objcry.SetParameterValue("ShowIPONO", "Y")
                objcry.SetParameterValue("PoCode", SupplierCode)
                objcry.SetParameterValue("umailid", umailid)
                ' preaparedby and approvedby are never set to empty first, so each stays Nothing
                ' when table 6 has no row for it.
                If ObjDs.Tables(6).Rows.Count > 0 Then
                    preaparedby = Trim(ObjDs.Tables(6).Rows(0).Item("UserName"))
                    If ObjDs.Tables(6).Rows.Count > 1 Then
                        approvedby = Trim(ObjDs.Tables(6).Rows(1).Item("UserName"))
                    End If
                End If
                ' This report receives the parameter names preparedby and approvedby, where the
                ' other two prints send Preparedby and Aprovedby.
                objcry.SetParameterValue("preparedby", preaparedby)
                ' Appending "" turns an approver left as Nothing into an empty string.
                objcry.SetParameterValue("approvedby", approvedby & "")
                objfrm.crv.ReportSource = objcry
                objfrm.Show()
            End If
        Catch ex As Exception
            MsgBox(ex.Message)
        End Try

    End Function


#End Region

End Module
