' A plain holder of public string fields and an item count; desc, qty and Unit are string arrays
' with sixteen slots, indexes 0 to 15.
Imports System
Imports ADODB

Public Class DCstruct  'definition of RECORD TYPE dummy.
    Public Itemcount As Integer
    Public TCompany, TAddr1, TAddr2, TAddr3, TPHno As String
    Public tacode, acode, Company, Addr1, Addr2, Addr3, areac, PHno As String
    Public tngstno, cstmo As String
    Public dcno, dcdate As String
    Public desc(15), qty(15), Unit(15), ret As String
    Public dcby, remarks As String
    Public SuppDCNO, SuppDCDt As String
End Class
