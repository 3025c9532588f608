' Server stand-in operations of the start and the login: LoginRet (read by SplashScreen, frmLogin
' and modCommon), the user's menu rights, and the date of the published exe.
Imports System.Configuration

Partial Public Class Operations

    ''' <summary>
    ''' Table: companies for the login's list (Company first); Table1: users; Table2: today
    ''' (CurDt); Table3: users logged in; Table4 and Table6 mark the next table (the company rows
    ''' with their addresses, the units of KPurchaseUnit), which frmLogin reads by index.
    ''' </summary>
    Const LoginSql As String =
        "select Company, CompanyId from tblCompanyMst order by Company;" &
        "select UserId, UserCode, UserName, Password, Dept, PatDept, SampDept from tblUserMst order by UserCode;" &
        "select strftime('%d/%m/%Y','now','localtime') as CurDt;" &
        "select count(*) as LoggedIn from tblUserMst where Logged = 1;" &
        "select 'Company' as TblName;" &
        "select CompanyId, Company, Addr1, Addr2, Addr3, Area, City, State, Country, Pincode from tblCompanyMst order by CompanyId;" &
        "select 'Unit' as TblName;" &
        "select TypeID, UnitName, Type, ShCode from KPurchaseUnit order by Type, TypeID;"

    Public Shared Function LoginRet(ByVal c As SoapCall) As Object
        Return New Rows(Db.Run(LoginSql, Nothing))
    End Function

    Public Shared Function sGetUserRights(ByVal c As SoapCall) As Object
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@UserId") = Val(c.Text("UserID"))
        parameters("@Product") = c.Text("Product")
        Return New Rows(Db.Run("select * from tblUserRights where UserId = @UserId and Product = @Product order by SlNo", parameters))
    End Function

    ''' <summary>
    ''' The date of the exe published for update (setting UpdateExe); the login offers the update
    ''' when the program's own exe is of another date.
    ''' </summary>
    Public Shared Function GetUpdatedExeDate(ByVal c As SoapCall) As Object
        Dim file = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, ConfigurationManager.AppSettings("UpdateExe"))
        If Not IO.File.Exists(file) Then Throw New FileNotFoundException("No published exe at " & file)
        Return IO.File.GetLastWriteTime(file)
    End Function

    ''' <summary>
    ''' Admin › Change Password (frmChangePass): the user's new password, which the next login
    ''' reads from LoginRet; "" when done, "Error: ..." when the update fails.
    ''' </summary>
    Public Shared Function UserPasswordUpdate(ByVal c As SoapCall) As Object
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@UserId") = Val(c.Text("lngUserId"))
        parameters("@Password") = c.Text("StrPassword")
        Return Statement(Function() Db.Run("update tblUserMst set Password = @Password where UserId = @UserId", parameters))
    End Function

    ''' <summary>
    ''' Admin › Change Factory Password: the password of a factory (UnitPassword of its tblGenMst row).
    ''' </summary>
    Public Shared Function FactoryPasswordUpdate(ByVal c As SoapCall) As Object
        Dim parameters As New Dictionary(Of String, Object)
        parameters("@AccId") = Val(c.Text("lngFactoryId"))
        parameters("@Password") = c.Text("StrPassword")
        Return Statement(Function() Db.Run("update tblGenMst set UnitPassword = @Password where AccId = @AccId", parameters))
    End Function

End Class
