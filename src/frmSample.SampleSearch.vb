' Loads an existing sample's header details into the form through a web service that runs SQL text
' and returns XML, which GetDataSet turns into a DataSet. Retrieve finds a sample with the search
' helper, fills the company, buyer, order, style and garment fields, then passes the sample ID to
' GenRetrieve and RetriveImage. DispPO and RetAgent read txtSampNo.Tag and txtBuyer.Tag, so those
' tags must already hold IDs. Lookup errors are caught silently and leave the fields unchanged.
Imports System.Xml
Imports System.Data.SqlClient
Partial Public Class frmSample
    Inherits System.Windows.Forms.Form

    Private Sub DispPO()
        Dim PODS As New DataSet
        Dim POStr As String
        Dim POXml As String
        Dim objWv As New WovenServ.WovenService
        Try
            ' The Tag holds the numeric sample ID; Val gives 0 for a blank or non-numeric tag.
            POStr = "Select SamplesNo from tblSamplehdr where SampNo=" & Val(txtSampNo.Tag)
            POXml = objWv.ExecuteQuery(Trim(POStr)).OuterXml
            PODS = GetDataSet(POXml, "")
            ' Only the table count is checked; an empty table makes Rows(0) throw, and the empty
            ' Catch keeps the current text.
            If PODS.Tables.Count > 0 Then
                txtSampNo.Text = Trim(PODS.Tables(0).Rows(0).Item("SamplesNo"))
            End If
        Catch ex As Exception
        End Try
    End Sub

    Public Sub Retrieve(ByVal Inttype As Integer)
        Dim LastNo As Int64
        ' In New mode a lookup happens only when copying from a repeated sample.
        If OpType = "New" And ChkRepeat.Checked = False Then Exit Sub
        Dim strSQL As String
        Dim objWv As New WovenServ.WovenService
        Dim objXML As New XmlDocument
        Dim TmpData As New DataSet
        Dim objSearch As New clsGblSearch
        Dim objSamp As New clsGblSearch.SampleType
        Dim strwhere As String
        ' A zero tag means nothing is selected, so that filter is left out.
        If Val(txtCompany.Tag) <> 0 Then strwhere = strwhere & " And S.CompID=" & Val(txtCompany.Tag)
        If Val(txtBuyer.Tag) <> 0 Then strwhere = strwhere & " And S.BuyerID=" & Val(txtBuyer.Tag)

        ' This filter is always added and limits results to the buyers in the current user's list.
        strwhere = strwhere & " And B.Buyerid In " & gblUserDet.strBuyerIds
        ' Inttype 1 searches on the repeat sample number; any other value uses the main sample
        ' number.
        If Inttype = 1 Then
            objSamp = objSearch.SampleHelp(Trim(txtRepSampNo.Text), strwhere)
        Else
            objSamp = objSearch.SampleHelp(Trim(txtSampNo.Text), strwhere)
        End If
        If objSamp.Ret = True Then
            If Inttype = 1 Then
                txtRepSampNo.Tag = objSamp.SampNo
                LastNo = Val(txtRepSampNo.Tag)
                txtRepSampNo.Text = Val(objSamp.SampSNo)
            Else
                If ChkRepeat.Checked = False Then
                    txtSampNo.Tag = objSamp.SampNo
                    LastNo = Val(txtSampNo.Tag)
                    txtSampNo.Text = Val(objSamp.SampSNo)
                Else
                    ' When repeating, the found sample is loaded as the source, but the form's own
                    ' sample number and tag stay unchanged.
                    LastNo = objSamp.SampNo
                End If
                txtSampDt.Text = objSamp.SampDt
            End If
            txtCompany.Text = objSamp.Company
            txtCompany.Tag = objSamp.CompanyID
            txtBuyer.Text = objSamp.Buyer
            txtBuyer.Tag = objSamp.BuyerID
            txtOrderNo.Text = objSamp.OrderNo
            txtStyle.Text = objSamp.Style
            txtGarDesc.Text = objSamp.Garment
            txtGarDesc.Tag = objSamp.GarmentId
        End If
        objSearch = Nothing
        objSamp = Nothing
        ' LastNo is still 0 when the search found nothing, so no details or image are loaded.
        If Val(LastNo) = 0 Then
            Exit Sub
        End If
        Call GenRetrieve(Val(LastNo), False, Inttype)
        Call RetriveImage(Val(LastNo))

        If Inttype = 1 Then
            Call Ena_Head(False)
            Call Ena_Det(True)
        End If
    End Sub


    Private Sub RetAgent()
        Dim TmpData As New DataSet
        Dim strSQL As String
        Dim objWv As New WovenServ.WovenService
        Dim metXml As String
        Try
            strSQL = "Select Buyer as Importer,B.BuyerID as ImporterID from tblBuyerMst B,tblSamplehdr H where H.SampNo=" & Val(txtSampNo.Tag) & " And B.BuyerID=H.ImporterID "
            metXml = objWv.ExecuteQuery(Trim(strSQL)).OuterXml
            TmpData = GetDataSet(metXml, "")

            ' This inner Try means a missing importer row does not stop the agent lookup below.
            Try
                txtImporter.Text = Trim(TmpData.Tables(0).Rows(0).Item("Importer"))
                txtImporter.Tag = Val(TmpData.Tables(0).Rows(0).Item("ImporterId"))
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try

        Try
            ' The agent comes from the buyer's AgentID matched to AccID in the general master
            ' table.
            strSQL = "Select AccName as Agent from tblBuyerMst B,tblGenMst G Where B.AgentID = g.AccID And B.BuyerID = " & Val(txtBuyer.Tag)
            metXml = objWv.ExecuteQuery(Trim(strSQL)).OuterXml
            TmpData = GetDataSet(metXml, "")
            Try
                txtAgent.Text = Trim(TmpData.Tables(0).Rows(0).Item("Agent"))
            Catch ex As Exception

            End Try
        Catch ex As Exception

        End Try
    End Sub
End Class
