' Turns an XML string into a DataSet whose tables are built from the repeated child elements of
' the root, typing each column by its element name. It also copies the first row of the form's DS
' into a one-row dataset that holds company, buyer, season and IPO number. GetBackDataSet parses
' the text and passes the XmlDocument to CnvtBackToDs. CreateSupDS reads DS, so DS must already
' hold a table with at least one row before it is called.
Imports System.Xml
Imports ADODB


Partial Public Class FrmOrderStatus
    Inherits System.Windows.Forms.Form

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Code to create the ReportReceived Dataset "
    ''' <summary>
    ''' CreateSupDS reads row 0 of this dataset's first table.
    ''' </summary>
    Private DS As New DataSet

#End Region

#Region "---------- Screen Columns and filter -----------"
    Private TempDS As New DataSet
    ''' <summary>
    ''' Column positions counted from 1, one per displayed field, running from job number to
    ''' supplier.
    ''' </summary>
    Private COLJOBNO As Integer = 1
    Private COLSTYLE As Integer = 2
    Private COLFABCOLOR As Integer = 3
    Private COLORDERTYPE As Integer = 4
    Private COLORDERNO As Integer = 5
    Private COLGARQTY As Integer = 6
    Private COLCONS As Integer = 7
    Private COLSHIPDT As Integer = 8
    Private COLESTIMATE As Integer = 9
    Private COLORDERED As Integer = 10
    Private COLRECIEVED As Integer = 11
    Private COLSTATUS As Integer = 12
    Private COLLEADDAYS As Integer = 13
    Private COLAVAILDAYS As Integer = 14
    Private COLBUYER As Integer = 15
    Private COLPODATE As Integer = 16
    Private COLDELDATE As Integer = 17
    Private COLSUPPLIER As Integer = 18
#End Region

    Public Ret As Boolean
#Region "------ Conversion Routine -----"
    ''' <summary>
    ''' Each run of consecutive root children with the same name becomes one DataTable named after
    ''' them. The first element of a run defines the columns, and each later element in the run adds
    ''' a row. Example: a root holding Job, Job, Item gives table Job with two rows and table Item
    ''' with one. An empty root gives an empty DataSet.
    ''' </summary>
    Function CnvtBackToDs(ByVal xdoc As XmlDocument) As DataSet
        Dim DS As New DataSet
        If xdoc.DocumentElement.HasChildNodes Then
            Dim Nodeno As XmlNode
            Dim ChildNode As XmlNode
            Dim nodecount As Long
            Dim childnodecount As Long
            Dim i As Long
            Dim DT As DataTable
            Dim DR As DataRow
            Dim Str As String, lstr As String
            For Each Nodeno In xdoc.DocumentElement.ChildNodes
                ' Str starts as Nothing, which VB compares as an empty string, so the first
                ' element always opens a new table.
                If Str <> Nodeno.Name Then
                    Str = Nodeno.Name
                    DT = New DataTable(Str)
                    DR = DT.NewRow

                    childnodecount = Nodeno.ChildNodes.Count - 1
                    For i = 0 To childnodecount
                        ChildNode = Nodeno.ChildNodes.Item(i)
                        lstr = LCase(ChildNode.Name)
                        Select Case lstr
                            ' Names are matched in lower case. Val reads leading digits, so
                            ' "12abc" gives 12 and empty text gives 0.
                            Case "ipono", "availdays", "estimate", "ordered", "recieved", "leaddays", "shipqty", "qty", "artno", "balance", "garqty"
                                DT.Columns.Add(ChildNode.Name, Type.GetType("System.Int64"))
                                DR(ChildNode.Name) = Val(Nodeno.ChildNodes(i).InnerText)
                            Case "shipdt", "orderdt", "podate", "deldate"
                                DT.Columns.Add(ChildNode.Name, Type.GetType("System.DateTime"))
                                ' The text must be something CDate can parse, or the call raises.
                                DR(ChildNode.Name) = CDate(Nodeno.ChildNodes(i).InnerText)
                            Case "cons", "perc", "statusperc", "rate"
                                DT.Columns.Add(ChildNode.Name, Type.GetType("System.Double"))
                                DR(ChildNode.Name) = Val(Nodeno.ChildNodes(i).InnerText)
                            Case Else
                                DT.Columns.Add(ChildNode.Name, Type.GetType("System.String"))
                                ' Names not listed above become text columns, with surrounding
                                ' spaces trimmed.
                                DR(ChildNode.Name) = Trim(Nodeno.ChildNodes(i).InnerText)
                        End Select
                    Next
                    DT.Rows.Add(DR)
                    DS.Tables.Add(DT)
                Else
                    ' Later rows reuse the columns made from the run's first element, so their
                    ' child names must match that element's.
                    DR = DT.NewRow
                    childnodecount = Nodeno.ChildNodes.Count - 1
                    For i = 0 To childnodecount
                        ChildNode = Nodeno.ChildNodes.Item(i)
                        lstr = LCase(ChildNode.Name)
                        Select Case lstr
                            ' perc, statusperc and rate are read with Val here and stored into the
                            ' Double columns the first element created.
                            Case "ipono", "availdays", "estimate", "ordered", "recieved", "leaddays", "shipqty", "qty", "artno", "balance", "perc", "statusperc", "rate", "garqty"
                                DR(ChildNode.Name) = Val(Nodeno.ChildNodes(i).InnerText)
                            Case "shipdt", "orderdt", "podate", "deldate"
                                DR(ChildNode.Name) = CDate(Nodeno.ChildNodes(i).InnerText)
                            Case "cons"
                                DR(ChildNode.Name) = Val(Nodeno.ChildNodes(i).InnerText)
                            Case Else
                                DR(ChildNode.Name) = Trim(Nodeno.ChildNodes(i).InnerText)
                        End Select
                    Next
                    DT.Rows.Add(DR)
                End If
            Next
        End If
        Return DS
    End Function
#End Region

#Region "----- overloaded function -----"
    Function GetBackDataSet(ByVal XmlString As String, Optional ByVal strFilePathName As String = "") As DataSet
        Dim xdoc As New XmlDocument
        Dim resultDs As New DataSet
        ' LoadXml raises on malformed text before any conversion takes place.
        xdoc.LoadXml(XmlString)

        resultDs = CnvtBackToDs(xdoc)
        Return resultDs
    End Function
#End Region


    Private SuppDS As DataSet

    ''' <summary>
    ''' Builds a one-row table and copies every column of DS's first row into it by name. Each
    ''' column of that source table must therefore be Company, Buyer, Season or Ipono.
    ''' </summary>
    Private Function CreateSupDS()
        SuppDS = New DataSet
        Dim dt As New DataTable
        With dt
            .Columns.Add("Company", Type.GetType("System.String"))
            .Columns.Add("Buyer", Type.GetType("System.String"))
            .Columns.Add("Season", Type.GetType("System.String"))
            .Columns.Add("Ipono", Type.GetType("System.Int64"))
        End With
        SuppDS.Tables.Add(dt)
        Dim dr As DataRow
        Dim colname As String
        Dim i As Integer
        dr = SuppDS.Tables(0).NewRow
        ' Loops over the columns of DS, not of the new table, so DS decides which fields are
        ' filled.
        For i = 0 To DS.Tables(0).Columns.Count - 1
            With DS.Tables(0).Rows(0)
                colname = DS.Tables(0).Columns(i).ColumnName
                dr(colname) = .Item(colname)
            End With
        Next
        SuppDS.Tables(0).Rows.Add(dr)
    End Function
    Private Company, Buyer, Season As String
    Private IpoNo As Integer
End Class
