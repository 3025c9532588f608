''' <summary>
''' Login and licence helpers that each return a structure with only the field they produce filled
''' in, leaving the others at their defaults. ChkMACAddress uses the character flip of
''' SimpleEnryptandDecrypt to decode a stored MAC string before comparing it. CheckForLicense,
''' SelectFixedRole and savePermissions go through a WovenServ.WovenService instance, and the first
''' two turn its XML replies into DataSets with modCommon helpers. Four of the methods show errors
''' in a message box and return a partly filled result, while CheckForLicense ends the whole
''' application when its licence data is short or unreadable.
''' </summary>
Public Class userpasswlogin

    ''' <summary>
    ''' Codes below 128 gain 128 and codes above 128 lose 128, so calling it twice gives back the
    ''' original text. For example, "A" (65) becomes Chr(193), and Chr(193) turns back into "A".
    ''' Text is passed ByVal, so the Mid assignment edits a local copy. The result goes only into
    ''' Passw, which stays Nothing if an exception is shown.
    ''' </summary>
    Public Function SimpleEnryptandDecrypt(ByVal Text As String) As loginuserType
        Dim UserType As loginuserType
        Dim StrChar As String
        Dim i As Integer
        Try
            For i = 1 To Len(Text)
                If Asc(Mid(Text, i, 1)) < 128 Then
                    StrChar = Asc(Mid(Text, i, 1)) + 128
                ElseIf Asc(Mid(Text, i, 1)) > 128 Then
                    StrChar = Asc(Mid(Text, i, 1)) - 128
                End If
                Mid(Text, i, 1) = Chr(StrChar)
            Next
            UserType.Passw = Text
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Return UserType
    End Function

    ''' <summary>
    ''' Resolves the machine's own host name and takes the first address in the returned list,
    ''' whatever its address family. If resolution fails, the error is shown and LocalIP stays
    ''' Nothing.
    ''' </summary>
    Public Function localsysIP() As loginuserType
        Dim UserType As loginuserType
        Try
            Dim HostEntry As System.Net.IPHostEntry = System.Net.Dns.GetHostByName(System.Net.Dns.GetHostName())
            UserType.LocalIP = HostEntry.AddressList.GetValue(0).ToString()
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Information)
        End Try
        Return UserType
    End Function

    ''' <summary>
    ''' Decodes StrMACAdd with SimpleEnryptandDecrypt and returns True only when the trimmed result
    ''' equals the trimmed Str. A blank Str shows the network card prompt and gives False. Any
    ''' exception, including one from a Nothing Passw, is shown and also gives False.
    ''' </summary>
    Public Function ChkMACAddress(ByVal StrMACAdd As String, ByVal Str As String) As Boolean
        Dim bolResult As Boolean
        Dim objLogin As New userpasswlogin
        Dim UserType As loginuserType
        UserType = Nothing
        Try
            bolResult = False
            UserType = objLogin.SimpleEnryptandDecrypt(Trim(StrMACAdd))
            If Len(Trim(Str)) > 0 Then
                If Trim(Str) = Trim(UserType.Passw.ToString()) Then
                    bolResult = True
                Else
                    bolResult = False
                End If
            Else
                MsgBox(" Please Check The NetWorkCard ", MsgBoxStyle.Critical, "Verification !")
                bolResult = False
            End If
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.Critical, "Verification !")
        End Try
        Return bolResult
    End Function

    ''' <summary>
    ''' Reads the Authentication procedure through the service and returns an Authenticate holding
    ''' only the trimmed MAC from the first row. Any failure inside the inner Try, such as an empty
    ''' table making Rows(0) throw, ends the application after the logout update.
    ''' </summary>
    Public Function CheckForLicense() As Authenticate
        Dim Auth As Authenticate
        Dim objService As WovenServ.WovenService
        Dim StrXml As String
        Dim dsAuth As DataSet
        Dim xmlDoc As System.Xml.XmlDocument
        Dim objMACService As WovenServ.WovenService
        Dim frmMAC As FrmMACAddress
        Try
            objService = New WovenServ.WovenService
            Try
                StrXml = objService.FillDatasetFromProcedure("Authentication", Nothing).OuterXml
                xmlDoc = New System.Xml.XmlDocument
                xmlDoc.LoadXml(StrXml)
                dsAuth = modCommon.cnvtToDs(xmlDoc)
                objMACService = New WovenServ.WovenService
                ' A result with fewer than 9 columns makes it fetch the MAC address from the
                ' service and hand it to FrmMACAddress through Tag.
                If dsAuth.Tables(0).Columns.Count < 9 Then
                    StrXml = objMACService.FindMACAddress()
                    frmMAC = New FrmMACAddress
                    frmMAC.Tag = StrXml
                    ' The End that follows runs as soon as the modal dialog closes, terminating
                    ' the process without returning Auth.
                    frmMAC.ShowDialog()
                    End
                End If
                With dsAuth.Tables(0).Rows(0)
                    Auth.MAC = Trim(.Item("MAC"))
                End With
            Catch ex As Exception
                ' Clears Logged for modCommon.gblUserDet.intUserId and stores the current time as
                ' formatted text in LogTime. If this update throws, the outer handler shows the
                ' message and returns Auth without ending.
                SplashScreen.Obj.ExecuteQuery("Update tblUserMst Set Logged = 0 ,LogTime = '" & Format(Now, "MMM dd - yy hh:mm") & "'  Where UserID = " & modCommon.gblUserDet.intUserId.ToString())
                End
            End Try
        Catch ex As Exception
            MsgBox(ex.Message, MsgBoxStyle.OkOnly)
        End Try
        Return Auth
    End Function

    ''' <summary>
    ''' Sends the query through the service's ExecuteQuery, converts the XML reply with
    ''' modCommon.GetDataSet and returns the rows in dsfield. The query joins sysusers to
    ''' master.dbo.spt_values rows of type 'DBR' over the given uid range, giving each role's name
    ''' and description. There is no Try, so service or conversion errors reach the caller.
    ''' </summary>
    Public Function SelectFixedRole() As loginuserType
        Dim dsRole As New DataSet
        Dim UserType As loginuserType
        Dim StrSql, StrXml As String
        Dim objService As New WovenServ.WovenService
        StrSql = " select 'DbFixedRole' = usr.name, 'Description' = spv.name from sysusers usr, master.dbo.spt_values spv  where usr.uid >= 16384 and  usr.uid <= 16393 and  usr.uid = spv.number and  spv.type = 'DBR' and  spv.low = -1  "
        StrXml = objService.ExecuteQuery(StrSql).OuterXml
        dsRole = modCommon.GetDataSet(StrXml, "")
        UserType.dsfield = dsRole
        Return UserType
    End Function

    ''' <summary>
    ''' Runs Proc_SelectedFields with the trimmed login, the trimmed field name and the type.
    ''' bolReturn is True only when the service ran it without an error.
    ''' </summary>
    Public Function savePermissions(ByVal Loginname As String, ByVal FieldName As String, ByVal [Type] As Integer) As loginuserType
        Dim UserType As loginuserType
        Dim objService As New WovenServ.WovenService
        Dim ParamLogin As New WovenServ.SqlParameter
        ParamLogin.ParameterName = "@loginame"
        ParamLogin.DbType = WovenServ.DbType.String
        ParamLogin.Value = Trim(Loginname)
        Dim ParamField As New WovenServ.SqlParameter
        ParamField.ParameterName = "@FieldName"
        ParamField.DbType = WovenServ.DbType.String
        ParamField.Value = Trim(FieldName)
        Dim ParamType As New WovenServ.SqlParameter
        ParamType.ParameterName = "@Type"
        ParamType.DbType = WovenServ.DbType.Int32
        ParamType.Value = Val([Type])
        Dim Params() As WovenServ.SqlParameter = {ParamLogin, ParamField, ParamType}
        Dim StrResult As String
        Try
            If objService Is Nothing Then objService = New WovenServ.WovenService
            StrResult = objService.ExecuteProcedure("Proc_SelectedFields", Params)
            ' Any occurrence of "Error:" in the returned text, not only at its start, counts as
            ' failure.
            If StrResult.IndexOf("Error:") >= 0 Then
                UserType.bolReturn = False
                Exit Try
            End If
            UserType.bolReturn = True
        Catch ex As Exception
            ' An exception leaves bolReturn at its default False; the message is kept only in the
            ' local StrResult and is not returned.
            StrResult = ex.Message
        End Try
        Return UserType
    End Function

#Region "Structure"

    ''' <summary>
    ''' CheckForLicense fills only MAC; the remaining fields keep their default values.
    ''' </summary>
    Public Structure Authenticate
        Dim LKey As String
        Dim LD As String
        Dim Safe As DataSet
        Dim MAC As String
        Dim LicDateNxt As String
        Dim CurDt As String
        Dim bolReturn As Boolean
    End Structure

    ''' <summary>
    ''' SimpleEnryptandDecrypt sets Passw, localsysIP sets LocalIP, SelectFixedRole sets dsfield and
    ''' savePermissions sets bolReturn.
    ''' </summary>
    Public Structure loginuserType
        Dim Passw As String
        Dim LocalIP As String
        Dim dsfield As DataSet
        Dim bolReturn As Boolean
    End Structure

#End Region

End Class
