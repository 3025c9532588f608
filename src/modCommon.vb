Option Explicit On 

Imports System.Data.OleDb
Imports System.IO
Partial Public Module modCommon

    Public gblApplicationPath As String
    Public gblUserId As Long ' User Id May Be numeric so I used Long
    Public gblUserName As String
    Public gblCompId As Long
    Public gDate As String
    ''' <summary>
    ''' The report paths are read once from the "ReportFilePath" app setting when the module is
    ''' first used. The file names are joined with a leading backslash, so the setting should have
    ''' no trailing separator. If the key is missing, the string concatenation leaves only the bare
    ''' names, such as "\Report.html".
    ''' </summary>
    Public HtmlFilePath_For_Write As String = System.Configuration.ConfigurationSettings.AppSettings("ReportFilePath")
    Public HtmlFilePath_For_Write_FileName As String = System.Configuration.ConfigurationSettings.AppSettings("ReportFilePath") + "\Report.html"
    Public HtmlFilePath_For_Write_FileName_Log As String = System.Configuration.ConfigurationSettings.AppSettings("ReportFilePath") + "\log.text"
    Public HtmlFilePath_For_Write_Summary_FileName As String = System.Configuration.ConfigurationSettings.AppSettings("ReportFilePath") + "\OrderSummaryReport.html"
    Public DblDBMaxDate As Long = 2079
    Public AttachmentDs As New DataSet
    Public gblCompDet As clsGblSearch.CompanyType
    Public gblUnitDet As clsGblSearch.FabPurUnitType
    Public gblUserDet As clsGblSearch.UserType
    Public gblErrCont As New ErrorProvider
    Public gblStruct As clsGblSearch.GeneralStruc

    Public lblForeColor As Integer
    Public txtFont As System.Drawing.Font

    Public gblCommonno As Long

    ' Day() of Microsoft.VisualBasic, which the Day enum of System.Windows.Forms (imported by the
    ' project) would hide from the files that call it.
    Public Function Day(ByVal DateValue As Date) As Integer
        Return DateAndTime.Day(DateValue)
    End Function

    'samp Indent
    Public gblPoNo As Long
    Public gblPotype As String
    Public gblConfigDs As New DataSet
    Public gblCompanyDS As New DataSet

    Public gblPurType As String
    Public gblBlnSampView, gblBlnPAtView, gblBlnCostview, gblBlnEnqView, gblblnPOView As Boolean
    Public SelectedFields As String = ""
    Public XmlFileName As String = ""
    ''' <summary>
    ''' XmlPath and CryFilePath are fixed at module start from the executable's folder. CryXmlPath
    ''' is an absolute folder, and CreateDirectory makes sure it exists.
    ''' </summary>
    Public XmlPath As String = Application.StartupPath
    Public CryXmlPath As String = "C:\xmldata"
    Public CryFilePath As String = Application.StartupPath + "\CrystalFiles"
    Public Buyerlog As String = ""

    'Cost Sheet Session Saved Variables Begin
    Public Tds As New DataSet
    Public SelectedId As String
    Public SelectType As String
    Public Selectindex As String
    Public searchtext As String
    Public PicDs As DataSet
    Public PicDt As DataTable
    Public PicDr As DataRow
    Public Loggedin As Boolean
    Public ovs As OverallStatusHeaderDetails

    Public GFabRecId As Long

    'Shortcut Keys
    Public HelpKey, SearchKey, NewKey, EditKey, SaveKey, DeleteKey, CancelKey, PrintKey, ExitKey As Integer
    Public LocalServer As Boolean

    Private Ps, word1, word2, word3, words, Y, amtp, amt, lak, bal, thou, hun, unit1, unit2, lak1, thou1 As Object

    Public ExePath As String = Application.StartupPath + "\Callavel ImageEditor.exe"

    Public strWebRef As String = System.Configuration.ConfigurationSettings.AppSettings("WebRef")
    Public GuIdentity As String = "T"

    ''' <summary>
    ''' Builds one comma-separated address line for a party. Type "P" reads the account master by
    ''' AccID and aliases AccName to company; any other Type reads the company master by companyID.
    ''' Only the first row is used. Example: Company "A", Addr1 "B", City "C", Pincode "9", others
    ''' blank gives "A,B,C,Pin code-9". If the query returns no tables, the function ends without
    ''' assigning and returns Nothing. Any exception, including an empty table failing on Rows(0),
    ''' returns "".
    ''' </summary>
    Public Function GetGoodsDeliverTo(ByVal lngcompanyID As Long, ByVal Type As String) As String
        Dim Sql, XmlString, strRet, strcompDet As String
        Dim Ds As DataSet
        Dim Dr As DataRow
        Dim Selectwov1 As WovenServ.WovenService
        Try
            Selectwov1 = New WovenServ.WovenService
            Ds = New DataSet
            If Type = "P" Then
                ' Val turns the id into a number, so it is inserted into the SQL text as a numeric
                ' literal.
                Sql = " Select AccName as company,addr1,addr2,Addr3,Area,city,Country,Pincode " & _
                " from tblgenmst where AccID= " & Val(lngcompanyID)
            Else
                Sql = " select company,addr1,addr2,Addr3,Area,city,Country,Pincode " & _
                " from tblcompanyMst where companyID=" & Val(lngcompanyID)
            End If
            XmlString = Selectwov1.ExecuteQuery(Trim(Sql)).OuterXml
            Ds = GetDataSet(XmlString, "")
            If Ds.Tables.Count > 0 Then
                Dr = Ds.Tables(0).Rows(0)
                strcompDet = Trim(Dr("Company"))
                If Len(Trim(Dr("Addr1"))) > 0 Then
                    strcompDet = strcompDet & "," & Trim(Dr("Addr1"))
                End If
                If Len(Trim(Dr("addr2"))) > 0 Then
                    strcompDet = strcompDet & "," & Trim(Dr("Addr2"))
                End If
                If Len(Trim(Dr("Addr3"))) > 0 Then
                    strcompDet = strcompDet & "," & Trim(Dr("Addr3"))
                End If
                If Len(Trim(Dr("Area"))) > 0 Then
                    strcompDet = strcompDet & "," & Trim(Dr("Area"))
                End If
                If Len(Trim(Dr("City"))) > 0 Then
                    strcompDet = strcompDet & "," & Trim(Dr("City"))
                End If
                If Len(Trim(Dr("Country"))) > 0 Then
                    strcompDet = strcompDet & "," & Trim(Dr("Country"))
                End If
                ' The pin code is the only part that gets a label in front of it instead of a bare
                ' comma.
                If Len(Trim(Dr("PinCode"))) > 0 Then
                    strcompDet = strcompDet & ",Pin code-" & Trim(Dr("Pincode"))
                End If
                GetGoodsDeliverTo = Trim(strcompDet)
                Exit Function
            End If
        Catch ex As Exception
            GetGoodsDeliverTo = ""

        End Try
    End Function

    ''' <summary>
    ''' Reads every work-order row for the order, copies the rows into a typed three-column table
    ''' and sends that dataset to the service's RegenerateBOM. The service's string reply is
    ''' returned as is. "Record Not Found" is returned when the first query throws or yields no
    ''' tables. An exception from RegenerateBOM is returned as its text, not thrown.
    ''' </summary>
    Public Function ReGenBoMOrderwise(ByVal lngOrderid As Long, ByVal lngwono As Long) As String
        Dim Dr As DataRow
        Dim Dt As DataTable
        Dim Selectwov5 As New WovenServ.WovenService
        Dim Ds As New DataSet
        Dim strRet As String
        Dim RegenDs As New DataSet
        Dim strUnused, strResult, XmlString As String
        Dim Xmldoc As New Xml.XmlDocument
        Try
            XmlString = Selectwov5.ExecuteQuery("Select Wono,Orderid,UnitId from tblwoHdr where Orderid=" & Val(lngOrderid)).OuterXml
        Catch ex As Exception
            strRet = "Record Not Found"
            Return strRet
        End Try
        ' This step is outside the Try, so malformed XML from the service propagates to the
        ' caller.
        Xmldoc.LoadXml(XmlString)
        Ds = cnvtToDs(Xmldoc)
        If Ds.Tables.Count = 0 Then
            strRet = "Record Not Found"
        Else
            Dt = New DataTable
            ' The columns are filled by position 0, 1 and 2, which must match the select order
            ' Wono, Orderid, UnitId. Val turns each value's text into a number, so "12" becomes 12
            ' and blank text becomes 0.
            Dt.Columns.Add("WoNo", System.Type.GetType("System.Int64"))
            Dt.Columns.Add("OrderId", System.Type.GetType("System.Int64"))
            Dt.Columns.Add("UnitId", System.Type.GetType("System.Int64"))
            For i As Integer = 0 To Ds.Tables(0).Rows.Count - 1
                With Ds.Tables(0).Rows(i)
                    Dr = Dt.NewRow
                    Dr("WoNo") = Val(.Item(0).ToString)
                    Dr("OrderId") = Val(.Item(1).ToString)
                    Dr("UnitId") = Val(.Item(2).ToString)
                    Dt.Rows.Add(Dr)
                End With
            Next
            RegenDs.Tables.Add(Dt)
            Try
                ' A new service instance is created for the regeneration call.
                Selectwov5 = New WovenServ.WovenService
                strResult = Selectwov5.RegenerateBOM(GetXMLDoc(RegenDs))
            Catch ex As Exception
                strResult = ex.ToString
            End Try
            strRet = strResult
        End If
        Return strRet
    End Function

    ''' <summary>
    ''' Rounds by formatting the value with the "N" format at intDec decimals in the fixed en-US
    ''' culture and parsing it back with the same culture. Example: 1234.567 with intDec 2 becomes
    ''' "1,234.57" and then 1234.57. Because the culture is fixed, the user's locale cannot change
    ''' the decimal or group separators.
    ''' </summary>
    Public Function GetNumber(ByVal dblTot As Double, Optional ByVal intDec As Short = 2) As Double
        Dim nfi As Globalization.NumberFormatInfo = New Globalization.CultureInfo("en-Us", False).NumberFormat
        nfi.NumberDecimalDigits = intDec
        Return Double.Parse(dblTot.ToString("N", nfi), nfi)
    End Function

    ''' <summary>
    ''' Returns True when CryXmlPath already exists or was just created. On failure it shows the
    ''' error and returns the Boolean default, False.
    ''' </summary>
    Public Function CreateDirectory() As Boolean
        Try
            If Directory.Exists(CryXmlPath) = True Then
            Else
                Directory.CreateDirectory(CryXmlPath)
            End If
            CreateDirectory = True
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information, "Directory Creation")
            Exit Function
        End Try
    End Function

    ''' <summary>
    ''' Returns the HTML top of a report page: the date and time with the page number, then the
    ''' company name, the address and the report title. The sentinel -33 means the company from
    ''' gblCompDet is used. The result is Nothing when company data is missing or no row matches
    ''' CompanyId.
    ''' </summary>
    Public Function HTMLPageHeader(Optional ByVal CompanyId As Integer = -33, Optional ByVal ReportName As String = "", Optional ByVal PageNo As String = "1") As String
        Dim strBody As String
        Dim dt As New DataTable
        Dim rows() As DataRow
        If gblCompanyDS.Tables.Count = 0 Then
            Exit Function
        End If
        ' gblCompanyDS is searched for a marker table whose first cell is "Company". The table
        ' after it is then named "Company". The rename is made on the shared global dataset, so it
        ' stays in place for other callers.
        For i As Integer = 0 To gblCompanyDS.Tables.Count - 1
            If gblCompanyDS.Tables(i).Rows(0).Item(0) = "Company" Then
                gblCompanyDS.Tables(i + 1).TableName = "Company"
                Exit For
            End If
        Next
        If gblCompanyDS.Tables.Contains("Company") = False Then
            Exit Function
        End If
        If CompanyId = -33 Then
            CompanyId = gblCompDet.CompanyId
        End If
        ' The id is compared as a quoted string in the row filter.
        rows = gblCompanyDS.Tables("Company").Select(" CompanyId = '" & CompanyId.ToString & "'")
        If rows.Length = 0 Then
            Exit Function
        End If
        strBody &= "<html><body><table width = 650><tr><td align = left>" & _
        "<Font Face=Verdana size = 1>" & _
        "System Date : " & Now.ToShortDateString & "&nbsp;" & Now.ToShortTimeString & _
        "</font></td><td align = right>" & _
        "<Font Face=Verdana size = 1>" & _
        "Page No : " & PageNo.ToString & "&nbsp;</font></td></tr></table>"
        strBody &= "<Table Border = 0 cellspacing=0 width=675>"
        strBody &= "<tr><td align = center ><Font Face=Verdana size = 4><b>" & rows(0).Item("Company") & "</b></td></tr>"
        strBody &= "<TR><TD align = center ><Font Face=Verdana size = 2>"
        ' Addr1 is written with no comma before it, and each later part starts with one. City and
        ' PinCode are joined by a hyphen.
        If Trim(rows(0).Item("Addr1")).Length > 0 Then
            strBody &= Trim(rows(0).Item("Addr1"))
        End If
        If Trim(rows(0).Item("Addr2")).Length > 0 Then
            strBody &= "," & Trim(rows(0).Item("Addr2"))
        End If
        If Trim(rows(0).Item("Addr3")).Length > 0 Then
            strBody &= "," & Trim(rows(0).Item("Addr3"))
        End If
        If Trim(rows(0).Item("Area")).Length > 0 Then
            strBody &= "," & Trim(rows(0).Item("Area"))
        End If
        If Trim(rows(0).Item("City")).Length > 0 Then
            strBody &= "," & Trim(rows(0).Item("City")) & "-" & Trim(rows(0).Item("PinCode"))
        End If
        If Trim(rows(0).Item("State")).Length > 0 Then
            strBody &= "," & Trim(rows(0).Item("State"))
        End If
        strBody &= "</font></Td></Tr><br>"
        strBody &= "<TR><TD align = center ><Font Face=Verdana size = 3><b>" & ReportName & "</b></font></td>"
        strBody &= "</tr></table><br>"
        HTMLPageHeader = strBody
    End Function

    ''' <summary>
    ''' Runs an ad-hoc query through the service and turns the returned XML into a DataSet with
    ''' GetDataSet. There is no handler here, so service errors reach the caller.
    ''' </summary>
    Public Function GetDSet(ByVal Qry As String) As DataSet
        Dim Selectwov2 As New WovenServ.WovenService
        Dim ds As New DataSet
        Dim XmlString As String  'string to be changed in to dataset

        XmlString = Selectwov2.ExecuteQuery(Qry).OuterXml
        ds = GetDataSet(XmlString, "")
        Return ds
    End Function
    Public Function ReadAddress(ByVal Tag As String, ByVal Id As Integer) As String()
        Try
            Dim Ds As New DataSet
            Dim retValue(0) As String
            Dim Selectwov3 As New WovenServ.WovenService
            Dim Xmldoc As New Xml.XmlDocument

            Dim sqlTag As New WovenServ.SqlParameter
            Dim sqlId As New WovenServ.SqlParameter
            sqlTag.DbType = WovenServ.DbType.String
            sqlTag.ParameterName = "@tag"
            sqlTag.Value = Tag

            sqlId.DbType = WovenServ.DbType.Int64
            sqlId.ParameterName = "@id"
            sqlId.Value = Id

            Dim sqlParameters() As WovenServ.SqlParameter = {sqlTag, sqlId}

            Dim reXmlString As String = Selectwov3.FillDatasetFromProcedure("Sh_ReadAddress", sqlParameters).OuterXml
            Xmldoc.LoadXml(reXmlString)
            Ds = cnvtToDs(Xmldoc)
            If Ds.Tables.Contains("Error") = True Then
                MsgBox(Ds.Tables("Error").Rows(0).Item("Message"), MsgBoxStyle.Critical, "ReadAddress Error")
                Return retValue
            End If
            For i As Integer = 0 To Ds.Tables(0).Columns.Count - 1
                Select Case LCase(Ds.Tables(0).Columns(i).ColumnName)
                    Case "city"
                        If Trim(Ds.Tables(0).Rows(0).Item(i)).Length > 0 Then
                            ' Each line written grows the array by one slot, so there is always
                            ' one empty slot at the end. The final ReDim trims it, and if no line
                            ' was written the result is a zero-length array.
                            retValue(UBound(retValue)) = Trim(Ds.Tables(0).Rows(0).Item(i))
                            ' A non-blank city needs a pincode column in the result. The pin code
                            ' is attached here, which is why the "pincode" case itself adds
                            ' nothing.
                            If Trim(Ds.Tables(0).Rows(0).Item("pincode")).Length > 0 Then
                                retValue(UBound(retValue)) &= " - " & Trim(Ds.Tables(0).Rows(0).Item("pincode"))
                            End If
                            ReDim Preserve retValue(UBound(retValue) + 1)
                        End If
                    Case "pincode"
                    Case "tel"
                        If Trim(Ds.Tables(0).Rows(0).Item(i)).Length > 0 Then
                            retValue(UBound(retValue)) = "Tel : " & Trim(Ds.Tables(0).Rows(0).Item(i))
                            ReDim Preserve retValue(UBound(retValue) + 1)
                        End If
                    Case "fax"
                        ' A fax value is checked, but no line is added for it.
                        If Trim(Ds.Tables(0).Rows(0).Item(i)).Length > 0 Then
                        End If
                    Case Else
                        If Trim(Ds.Tables(0).Rows(0).Item(i)).Length > 0 Then
                            retValue(UBound(retValue)) = Trim(Ds.Tables(0).Rows(0).Item(i))
                            ReDim Preserve retValue(UBound(retValue) + 1)
                        End If
                End Select
            Next
            ReDim Preserve retValue(UBound(retValue) - 1)
            Return retValue
        Catch Ex As Exception
            MsgBox(Ex.Message, MsgBoxStyle.Critical)
        End Try
    End Function

    ''' <summary>
    ''' Builds NumRows table rows of NumCols blank cells, using the function's own return variable
    ''' as the buffer. That variable starts as Nothing, which &amp;= treats as empty. Example: BR(2,
    ''' 1) gives
    ''' "&lt;tr&gt;&lt;td&gt;&amp;nbsp;&lt;/td&gt;&lt;/tr&gt;&lt;tr&gt;&lt;td&gt;&amp;nbsp;&lt;/td&gt;&lt;/tr&gt;".
    ''' NumRows 0 returns Nothing.
    ''' </summary>
    Public Function BR(Optional ByVal NumRows As Integer = 1, Optional ByVal NumCols As Integer = 1) As String
        For i As Integer = 1 To NumRows
            BR &= "<tr>"
            For j As Integer = 1 To NumCols
                BR &= "<td>&nbsp;</td>"
            Next
            BR &= "</tr>"
        Next
        Return BR
    End Function

    ''' <summary>
    ''' Builds an SQL IN-list of the user's buyer ids. The list starts with 0 so it is never empty.
    ''' No rows gives " ( 0 )", and buyers 5 and 7 give " ( 0 ,5,7)".
    ''' </summary>
    Public Function concatenateBuyerIds(ByVal UserId As Long) As String
        Dim Selectwov4 As New WovenServ.WovenService
        Dim Ds As New DataSet
        Dim Xmldoc As New Xml.XmlDocument
        Dim XmlString As String
        ' UserId is written straight into the query text as a number.
        XmlString = Selectwov4.ExecuteQuery("select BuyerId from tblBuyerLog where UserId=" & UserId).OuterXml
        Xmldoc.LoadXml(XmlString)
        Ds = cnvtToDs(Xmldoc)
        concatenateBuyerIds = " ( 0 "
        With Ds
            If .Tables.Count < 1 Then
                concatenateBuyerIds &= ")"
                Exit Function
            End If
            If .Tables(0).Rows.Count < 1 Then
                concatenateBuyerIds &= ")"
                Exit Function
            End If
            With .Tables(0)
                For i As Integer = 0 To .Rows.Count - 1
                    concatenateBuyerIds &= "," & .Rows(i).Item("BuyerId")
                Next
            End With
            concatenateBuyerIds &= ")"
        End With
    End Function

    ''' <summary>
    ''' Works like GetDSet, but it loads the reply into an XmlDocument and converts it with
    ''' cnvtToDs. Service errors and malformed XML both propagate to the caller.
    ''' </summary>
    Public Function ExecuateQuery(ByVal StrQuery As String) As DataSet
        Dim selectWov15 As New WovenServ.WovenService
        Dim Ds As New DataSet
        Dim Xmldoc As New Xml.XmlDocument
        Dim XmlString As String
        XmlString = selectWov15.ExecuteQuery(StrQuery).OuterXml
        Xmldoc.LoadXml(XmlString)
        Ds = cnvtToDs(Xmldoc)
        ExecuateQuery = Ds
        selectWov15 = Nothing
    End Function

End Module
