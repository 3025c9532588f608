Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic
Partial Public Class clsGblSearch

    'Component	 : clsGblSearch
    'Project	 : BOS
    'Start Date	 : 07 July 2004
    'Description	 : Search related Global Variables, structures, enums and common
    '				   functions are declared here.

#Region "DC IN Help"
    '	Function Name	: DcInHelp
    '	Parameters	: DefText:- Default text to be displayed in the TextBox of Locate on frmHelp
    '				  Type:- Controls Query for Proc DC-IN, and various other DC-IN Help
    '						   Which Access Non-Bill Passed DC-IN Only 
    '	Returns		: Structure DCInTYPE
    '	Functionality	: Initializes Required Help Header and Query, Calls frmHelp and the 
    '				  Returns the ID and Name

    Public Function DcInHelp(ByVal DefText As String, ByVal Type As Long, ByVal StrCond As String) As DCInTYPE
        'Component	 : clsGblSearch
        'Procedure Name	 : DcInHelp
        'Parameters	 : DefText(String),Type(Long),StrCOnd(String) Default Text,Type of Search
        'Returns	 : DcInTYPE
        'Description	 : Gives Help On DC INs (Proc and PurProc Dc ins, Bill Passed etc)

        ReDim StrColName(20) : ReDim StrColCap(20) : ReDim StrColWidth(20)
        ' The help grid is driven by three parallel arrays. StrColName(i) must match a column
        ' alias in HelpQry, StrColCap(i) is its heading and StrColWidth(i) is its width, so any
        ' column added to one array needs the same index in the other two and in the SELECT list.
        StrColName(0) = "DcInNo" : StrColName(1) = "sDcInNo" : StrColName(2) = "DcInDt" : StrColName(3) = "Process"
        StrColName(4) = "ProcessID" : StrColName(5) = "Vendor" : StrColName(6) = "VendorID"
        StrColName(7) = "Company" : StrColName(8) = "CompanyID" : StrColName(9) = "Remarks" : StrColName(10) = "UnitName" : StrColName(11) = "TypeID" : StrColName(12) = "Type"

        StrColCap(0) = "DcInNo" : StrColCap(1) = "DcInNo" : StrColCap(2) = "DcInDt" : StrColCap(3) = "Process" : StrColCap(4) = "ProcessID"
        StrColCap(5) = "Vendor" : StrColCap(6) = "VendorID" : StrColCap(7) = "Company" : StrColCap(8) = "CompanyID" : StrColCap(9) = "Remarks" : StrColCap(10) = "UnitName" : StrColCap(11) = "UnitID" : StrColCap(12) = "Type"

        ' A width of 0 hides a column in the grid while keeping it in HelpDT. DcInNo, ProcessID,
        ' VendorID, CompanyID, TypeID and Type are hidden here but are still copied back below,
        ' while users pick by sDcInNo.
        StrColWidth(0) = 0 : StrColWidth(1) = 100 : StrColWidth(2) = 100 : StrColWidth(3) = 100 : StrColWidth(4) = 0
        StrColWidth(5) = 100 : StrColWidth(6) = 0 : StrColWidth(7) = 100 : StrColWidth(8) = 0 : StrColWidth(9) = 100 : StrColWidth(10) = 100 : StrColWidth(11) = 0 : StrColWidth(12) = 0
        ' Type picks the table set. A value of 0 reads the process DC-IN tables (tblProcDcInHdr,
        ' tblPurProchdr, tblProcDcInDtl). A value of 2 reads the production tables and keeps only
        ' detail lines whose BillPassFlag is 'N'. Any other value reads the production tables with
        ' no bill-pass filter.
        If Type = 0 Then
            ' StrCond is spliced raw between join conditions, so it must be empty or start with a
            ' connective such as " And ". Distinct collapses the one-row-per-detail-line join back
            ' to one row per DC-IN, and style 103 returns the date as dd/mm/yyyy text.
            HelpQry = " SElect Distinct H.DCInNo,SDcInNo,Convert(Varchar(10),H.DcInDT,103) as DcInDt, " & _
            " M.ProdName as Process, " & _
            " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " & _
            " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeID,U.Type " & _
            " from tblProcDcInHdr H,tblPurProchdr P,tblProcDcInDtl D, " & _
            " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " & _
            " Where P.PoNo = D.PoNo And H.DcInNo = D.DcInNo And C.CompanyID = P.CompanyID " & StrCond & " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID and U.TypeID=H.CurrUnit and U.Type=H.cType" & _
            " order by H.DcInNo Desc"
        ElseIf Type = 2 Then
            ' PH contributes no selected column; as an inner join it only keeps orders that have
            ' at least one tblProdPurProcDtl row.
            HelpQry = " SElect Distinct H.DCInNo,SDcInNo,Convert(Varchar(10),H.DcInDT,103) as DcInDt, " & _
              " M.ProdName as Process, " & _
              " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " & _
              " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeId,U.Type " & _
              " from tblProdDcInHdr H,tblProdPurProchdr P,tblProdDcInDtl D,tblProdPurProcDtl PH, " & _
              " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " & _
              " Where P.PoNo = D.PoNo And H.DcInNo = D.DcInNo And C.CompanyID = P.CompanyID " & StrCond & " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID And PH.PoNo=P.PoNo And U.TypeID=H.Currunit and D.BillPassFlag='N' and U.Type=H.cType  " & _
              " order by H.DcInNo Desc"
        Else
            HelpQry = " SElect Distinct H.DCInNo,SDcInNo,Convert(Varchar(10),H.DcInDT,103) as DcInDt, " & _
              " M.ProdName as Process, " & _
              " H.ProcessID,G.AccName as Vendor,G.AccID as VendorID, " & _
              " C.Company, C.CompanyID, H.Remarks,U.UnitName,U.TypeId,U.Type " & _
              " from tblProdDcInHdr H,tblProdPurProchdr P,tblProdDcInDtl D,tblProdPurProcDtl PH, " & _
              " tblCompanyMst C,tblGenMst G,tblProdProcessMSt M,KPurchaseUnit U " & _
              " Where P.PoNo = D.PoNo And H.DcInNo = D.DcInNo And C.CompanyID = P.CompanyID " & StrCond & " and G.AccID=H.VendorID And M.ProdProcessID=H.ProcessID And PH.PoNo=P.PoNo And U.TypeID=H.Currunit and U.Type=H.cType  " & _
              " order by H.DcInNo Desc"
        End If
        ' HelpQry and the three column arrays are shared class state, so they must be fully set
        ' before PopulateControls runs. The chosen row comes back through the shared HelpDT, which
        ' is read after the form has been disposed.
        Dim FrmHlp As New frmHelp
        ' ShowDialog is skipped when PopulateControls returns False, but HelpDT is read below
        ' either way.
        If FrmHlp.PopulateControls(1, "DCIn Help", 1, Trim(DefText), True) Then FrmHlp.ShowDialog()
        FrmHlp.Dispose()
        Try
            ' Only the first row of HelpDT is used. When it is empty nothing is assigned and the
            ' structure keeps its defaults, so callers must test Ret.
            If HelpDT.Rows.Count <> 0 Then
                ' Val keeps only the leading numeric part of its text, so "12A" becomes 12 and
                ' text with no leading digits becomes 0.
                DcInHelp.DcInNo = Val(HelpDT.Rows(0)("DcInNo"))
                DcInHelp.SDcInNo = Val(HelpDT.Rows(0)("SDcInNo"))
                DcInHelp.DcInDt = Trim(HelpDT.Rows(0)("DcInDt"))
                DcInHelp.Process = Trim(HelpDT.Rows(0)("Process"))
                DcInHelp.ProcessID = Val(HelpDT.Rows(0)("ProcessID"))
                DcInHelp.Vendor = Trim(HelpDT.Rows(0)("Vendor"))
                DcInHelp.VendorID = Val(HelpDT.Rows(0)("VendorID"))
                DcInHelp.Company = Trim(HelpDT.Rows(0)("Company"))
                DcInHelp.CompanyID = Val(HelpDT.Rows(0)("CompanyID"))
                DcInHelp.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
                DcInHelp.UnitName = Trim(HelpDT.Rows(0)("UnitName"))
                ' UnitID comes from the hidden TypeID column of KPurchaseUnit; together with Type
                ' it identifies the unit row joined through H.CurrUnit and H.cType.
                DcInHelp.UnitID = Val(HelpDT.Rows(0)("TypeID"))
                DcInHelp.Type = Trim(HelpDT.Rows(0)("Type"))
                ' Ret is set last, so if any conversion above throws, the caught exception leaves
                ' Ret unset even though earlier fields were filled.
                DcInHelp.Ret = True
            End If
        Catch ex As Exception
            ' Errors go to a message box instead of being rethrown, so the caller still receives a
            ' structure and must rely on Ret.
            MsgBox(ex.ToString)
        End Try

    End Function

#End Region

#Region "DC Out Help"
    ''' <summary>
    ''' Purpose: Function to search Machine Help and GetCode
    ''' Function to search Machine Help and GetCode 
    ''' </summary>
    ''' <param name="DefText">Default text to be displayed in the TextBox of Locate on frmHelp</param>
    ''' <returns>DcMachtype structure containing Machine Details</returns>
    ''' <remarks>This h=returns DcMachType specifyin Machine details:</remarks>
    Public Function DcMachHelp(ByVal DefText As String, ByVal type As Integer, ByVal strcond As String) As DcMachtype
        ' Only indices 0 to 5 are filled, each matching an alias in the machine query below.
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)
        StrColName(0) = "SrNo"
        StrColName(1) = "Machine"
        StrColName(2) = "MachineID"
        StrColName(3) = "Brand"
        StrColName(4) = "MachineType"
        StrColName(5) = "MachTypeId"

        StrColCap(0) = "SrNo"
        StrColCap(1) = "Machine"
        StrColCap(2) = "MachineID"
        StrColCap(3) = "Brand"
        StrColCap(4) = "MachineType"
        StrColCap(5) = "TypeId"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 0
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0

        ' The machine master is inner-joined to its type and to tblMachStoreDtl, so a machine
        ' without a store detail row never appears. StrCond follows those joins and must begin
        ' with " And " when it is not empty.
        HelpQry = " Select SrNo,M.MachineName as Machine,M.MachineID,S.Brand,T.MachineType,T.MachTypeID " & _
                " from tblMachineMst M,tblMachTypeMst T,tblMachStoreDtl S " & _
                " Where M.MachTypeID = T.MachTypeID And S.MachineID=M.MachineID " & strcond & " Order by S.MachineID"
        ' The two branches differ only in the first argument passed to PopulateControls: type 0
        ' passes 1 and any other value passes 0. The query and columns are the same in both.
        If type = 0 Then
            Dim FrmHlp As New frmHelp
            If FrmHlp.PopulateControls(1, "Machine Help", 1, Trim(DefText), True) Then FrmHlp.ShowDialog()
        Else
            Dim FrmHlp As New frmHelp
            If FrmHlp.PopulateControls(0, "Machine Help", 1, Trim(DefText), True) Then FrmHlp.ShowDialog()
        End If
        Try
            If HelpDT.Rows.Count <> 0 Then
                ' Ret is set before the copies, so an exception on a later field returns Ret set,
                ' with the remaining fields left at their defaults.
                DcMachHelp.Ret = True
                DcMachHelp.SrNo = Trim(HelpDT.Rows(0)("SrNo"))
                DcMachHelp.Machine = Trim(HelpDT.Rows(0)("Machine"))
                DcMachHelp.MachineID = Val(HelpDT.Rows(0)("MachineID"))
                DcMachHelp.Brand = Trim(HelpDT.Rows(0)("Brand"))
                ' DataRow lookup by name falls back to a case-insensitive match, so "Machinetype"
                ' finds the MachineType column.
                DcMachHelp.Machinetype = Trim(HelpDT.Rows(0)("Machinetype"))
                DcMachHelp.TypeId = Val(HelpDT.Rows(0)("MachTypeId"))

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function
#End Region

#Region "MachType Help"
    ''' <summary>
    ''' Lists all distinct rows of tblmachtypeMst with the ID column hidden, and returns the chosen
    ''' type name and its ID.
    ''' </summary>
    Public Function MachTypeHelp(ByVal DefText As String, ByVal strcond As String) As MachType
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)
        StrColName(0) = "MachineType"
        StrColName(1) = "MachTypeID"

        StrColCap(0) = "MachineType"
        StrColCap(1) = "MachineTypeID"

        StrColWidth(0) = 100
        StrColWidth(1) = 0
        HelpQry = "Select Distinct MAchinetype,MachtypeID from tblmachtypeMst"
        Dim FrmHlp As New frmHelp

        If FrmHlp.PopulateControls(0, "Machine Type Help", 1, Trim(DefText), True) Then FrmHlp.ShowDialog()

        Try
            ' With no selection the structure is returned with Ret at its default.
            If HelpDT.Rows.Count <> 0 Then
                MachTypeHelp.Ret = True
                MachTypeHelp.Type = Trim(HelpDT.Rows(0)("MachineType"))
                MachTypeHelp.TypeId = Val(HelpDT.Rows(0)("MachTypeID"))
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try
    End Function

#End Region

#Region "MachDCOUT Help"
    ''' <summary>
    ''' Both ends of a machine DC-out are accounts in tblGenMst, so the query joins that table
    ''' twice: F for the sending unit and T for the receiving unit.
    ''' </summary>
    Public Function MDCOUTHELP(ByVal DefText As String, ByVal strcond As String) As MDCOUTTYPE
        ReDim StrColName(10)
        ReDim StrColCap(10)
        ReDim StrColWidth(10)
        StrColName(0) = "DcOutNo"
        StrColName(1) = "DcOutdt"
        StrColName(2) = "FromUnit"
        StrColName(3) = "FromID"
        StrColName(4) = "ToUnit"
        StrColName(5) = "ToID"
        StrColName(6) = "CarriedBy"
        StrColName(7) = "Remarks"
        StrColName(8) = "Transport"

        StrColCap(0) = "DcOutNo"
        StrColCap(1) = "Date"
        StrColCap(2) = "FromUnit"
        StrColCap(3) = "FromID"
        StrColCap(4) = "ToUnit"
        StrColCap(5) = "ToID"
        StrColCap(6) = "CarriedBy"
        StrColCap(7) = "Remarks"
        StrColCap(8) = "Transport"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 0
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 100
        StrColWidth(8) = 100

        ' Newest DC-outs come first and the date is dd/mm/yyyy text. strcond must be empty or
        ' begin with " And ".
        HelpQry = " Select DcOutNo,convert(Varchar(10),DcOutDt,103) as DcOutDT, " & _
                  " F.AcCName as FromUnit,F.accID as FromId, " & _
                  " T.AccName as ToUnit,T.AccID as ToID,H.Carriedby,H.Remarks, " & _
                  " H.TransPort from tblMachDcouthdr H,tblGenMst F,tblGenMst T " & _
                  " Where H.FromUnit = F.AccID And H.ToUnit = T.AccID " & strcond & _
                  " ORder by DcOutNo desc"
        Dim FrmHlp As New frmHelp
        If FrmHlp.PopulateControls(0, "Machine Dc Out Help", 1, Trim(DefText), True) Then FrmHlp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                MDCOUTHELP.DcOutNo = Val(HelpDT.Rows(0)("DcOutNo"))
                ' "dcOutDt" reaches the DcOutDT alias through the case-insensitive name lookup.
                MDCOUTHELP.DcOutDt = Trim(HelpDT.Rows(0)("dcOutDt"))
                MDCOUTHELP.FromUnit = Trim(HelpDT.Rows(0)("FromUnit"))
                MDCOUTHELP.FromID = Val(HelpDT.Rows(0)("FromID"))
                MDCOUTHELP.ToUnit = Trim(HelpDT.Rows(0)("ToUnit"))
                MDCOUTHELP.ToId = Val(HelpDT.Rows(0)("ToID"))
                MDCOUTHELP.CarriedBy = Trim(HelpDT.Rows(0)("carriedBy"))
                MDCOUTHELP.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
                MDCOUTHELP.Transport = Trim(HelpDT.Rows(0)("Transport"))
                ' Ret is set only after every field is copied, so a conversion failure leaves it
                ' unset.
                MDCOUTHELP.Ret = True

            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
#End Region

#Region "MachDCIN Help"
    ''' <summary>
    ''' A machine DC-in is tied to the DC-out it answers. The unit returned is the DC-out's
    ''' receiving unit (O.ToUnit), and the user is the one recorded on the DC-in header.
    ''' </summary>
    Public Function MDCInHELP(ByVal DefText As String, ByVal strcond As String) As MDCINType
        ReDim StrColName(12)
        ReDim StrColCap(12)
        ReDim StrColWidth(12)

        StrColName(0) = "DCINNO"
        StrColName(1) = "DCINDT"
        StrColName(2) = "DcOutNo"
        StrColName(3) = "DcOutdt"
        StrColName(4) = "Unit"
        StrColName(5) = "UnitID"
        StrColName(6) = "Remarks"
        StrColName(7) = "UserID"
        StrColName(8) = "UserName"

        StrColCap(0) = "DcinNo"
        StrColCap(1) = "DcinDt"
        StrColCap(2) = "DcoutNo"
        StrColCap(3) = "DcOutdt"
        StrColCap(4) = "Unit"
        StrColCap(5) = "UnitID"
        StrColCap(6) = "Remarks"
        StrColCap(7) = "UserID"
        StrColCap(8) = "User"

        StrColWidth(0) = 100
        StrColWidth(1) = 100
        StrColWidth(2) = 100
        StrColWidth(3) = 100
        StrColWidth(4) = 100
        StrColWidth(5) = 0
        StrColWidth(6) = 100
        StrColWidth(7) = 0
        StrColWidth(8) = 100

        ' Distinct removes duplicate join rows, and results list the newest DC-in first. Both
        ' dates are converted to dd/mm/yyyy text.
        HelpQry = " Select Distinct DCinNo,convert(varchar(10),DcinDt,103) as DCinDt, O.DcoutNo," & _
                    "Convert(Varchar(10),DcOutdt,103) as DcoutDt , " & _
                  " G.AccName as Unit,G.AccID as UnitID,I.Remarks,U.UserId, U.UserName  from tblMachDcinhdr I,tblMachDCOuthdr O,tblGenMst G,tblUserMst U " & _
         " where O.DcOutNo = I.dcOutNo And O.ToUnit=G.AccID And U.UserID=I.UserID " & strcond & _
         " Order by I.DcinNo desc"
        Dim FrmHlp As New frmHelp
        If FrmHlp.PopulateControls(0, "Machine Dc IN Help", 1, Trim(DefText), True) Then FrmHlp.ShowDialog()

        Try
            If HelpDT.Rows.Count <> 0 Then
                MDCInHELP.DcInNo = Val(HelpDT.Rows(0)("DCInNo"))
                MDCInHELP.DcInDt = Trim(HelpDT.Rows(0)("DcInDt"))
                MDCInHELP.DcoutNo = Val(HelpDT.Rows(0)("DcOutNo"))
                MDCInHELP.DcoutDt = Trim(HelpDT.Rows(0)("dcOutDt"))
                MDCInHELP.Unit = Trim(HelpDT.Rows(0)("Unit"))
                MDCInHELP.UnitId = Val(HelpDT.Rows(0)("UnitId"))
                MDCInHELP.Remarks = Trim(HelpDT.Rows(0)("Remarks"))
                MDCInHELP.User = Trim(HelpDT.Rows(0)("UserName"))
                MDCInHELP.UserId = Val(HelpDT.Rows(0)("UserID"))
                ' Ret is set last, after all nine fields have been copied.
                MDCInHELP.REt = True
            End If
        Catch ex As Exception
            MsgBox(ex.ToString)
        End Try

    End Function
#End Region


End Class
