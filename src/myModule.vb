' Holds program-wide shared state in public module fields: database connection objects, settings,
' company profile values and parameters passed between forms. ReadDatabaseOptionFile reads the
' first line of a text file in the startup folder to pick the database type. It sets the related
' version, ID and file-name fields together, so code that reads them sees the defaults until it
' has run. SetFilepath fixes myFilepath. Several enums give other names for the same 0, 1 and 2
' database type codes.
Imports System.Data.Sql
Imports System.Data.SqlClient
Imports System.Security.Cryptography

Imports MySql.Data.MySqlClient
Imports System.IO

Partial Module myModule

    Public myConn As Object             ' connection object
    Public myCmd As Object              ' command object
    Public mySqldr As Object            ' datareader object
    Public myAdapter As Object          ' adapter object
    Public myDbType As Object           ' database type object
    Public myTr As Object
    Public myStrConn As String          ' Store connectionstring
    ''' <summary>
    ''' ReadDatabaseOptionFile sets this to 0, 1 or 2 from the first line of DatabaseOption.txt, and
    ''' the enums below name those same codes.
    ''' </summary>
    Public myDatabasetype As Integer    '0=SQL,1=MySQL
    Public myDataset As DataSet
    Public myDsCash As DataSet
    Public myDsBarcode As DataSet
    Public myScreenX As Integer = 129
    Public myScreenY As Integer = 101
    Public myFormcolor As String = "1"
    Public mySeekauto As String = "Y"
    Public myLogclear As Integer = 15
    Public myLanguage As String = "TH"
    Public myDayadj As Integer = 0
    Public myFinetype As String = "1"
    ''' <summary>
    ''' Evaluates to 10000.
    ''' </summary>
    Public mySmartcardTime As Integer = 1000 * 10
    Public myFilepath As String = ""
    Public mySQLServerVersion As String = "SQL"

    Public myVersion As String = "SS"
    ''' <summary>
    ''' Concatenated once at module start-up from the default myVersion, giving "NSFSS". It does not
    ''' follow later changes to myVersion, so ReadDatabaseOptionFile rebuilds it each time it
    ''' changes myVersion.
    ''' </summary>
    Public mySID As String = "NSF" & myVersion
    Public mySN As String = ""
    Public myActivate As String = "N"
    Public myXFile As String = "Netfxconfig.dll"
    Public myActivatecount As Integer = 30
    Public Sub ReadDatabaseOptionFile()
        Dim strPath As String

        strPath = Application.StartupPath & "\DatabaseOption.txt"
        ' Reset before the existence check, so a missing file leaves the type at 0 while
        ' myVersion, mySID and myXFile keep their current values.
        myDatabasetype = 0
        If Not System.IO.File.Exists(strPath) Then
            Exit Sub
        End If
        Dim mySr As System.IO.StreamReader
        Dim mySt As String


        Cursor.Current = Cursors.WaitCursor
        mySr = System.IO.File.OpenText(strPath)

        Try
            ' Only the first line is used. ReadLine returns Nothing for an empty file, which
            ' matches none of the codes below.
            mySt = mySr.ReadLine()
            ' In a single-line If every colon-separated statement runs only when the condition
            ' holds, so the four fields change together. A line other than "0", "1" or "2" changes
            ' none of them.
            If mySt = "0" Then myDatabasetype = 0 : myVersion = "SS" : mySID = "NSF" & myVersion : myXFile = "Netfxconfig.dll"
            If mySt = "1" Then myDatabasetype = 1 : myVersion = "NS" : mySID = "NSF" & myVersion : myXFile = "Netfxconfigs.dll"
            If mySt = "2" Then myDatabasetype = 2 : myVersion = "NM" : mySID = "NSF" & myVersion : myXFile = "Netfxconfigs.dll"
            mySr.Close()
        Finally
            ' Runs even when ReadLine throws, so the file handle is released. Disposing after the
            ' earlier Close is harmless.
            If Not (mySr Is Nothing) Then DirectCast(mySr, IDisposable).Dispose()

        End Try

    End Sub

    Public myVersionNo = "F59"
    Public myUnregis As String = "N"

    Public Sub SetFilepath()


        myFilepath = ""

        ' The trailing backslash lets callers append a file name directly.
        myFilepath = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) + "\WindowsGraphicDevices\"

    End Sub

#Region "companyprofile"
    Public myCompanyName As String ' companyname (main name)
    Public myCompanySName As String    ' companyshortname (sub name)
    Public myCompanyBranchcode As String    ' branchcode
    Public myCompanyAddr1 As String     ' companyaddress1
    Public myCompanyAddr2 As String     ' companyaddress2
    Public myCompanyTel As String       ' companytelephonenumbers
    Public myCompanyFax As String       ' companyfaxnumber
    Public myCompanyMail As String       ' companyemail
    Public myCompanyWeb As String       ' companywebsite
    Public myCompanyTax As String       ' companytaxid (13 digits)
    Public myCompanyReg As String       ' companyRegister (13 digits)
    Public myTaxrate As Decimal
    Public mySetTax As String
    Public myRunDoc As String
    Public myRunDigit As String
    Public myUserCode As String
    Public myUserName As String
    Public myClearText As String
    Public myDatebegin As Date
    Public myMaincurrency As String
    Public mySubcurrency As String
    Public myFormParameterStrA As String
    Public myFormParameterStrB As String
    Public myFormParameterStrC As String
    Public myFormParameterStrD As String

    Public myFormParameterDecA As Decimal
    Public myFormParameterDecB As Decimal
    Public myReportPath As String
#End Region

#Region "databasetype"
    ' The names the forms compare with myDatabasetype: 0 = Access (OleDb), 1 = SQL Server, 2 = MySQL.
    Public Enum DatabaseType
        ''' <summary>
        ''' Several names share each value, so code written with any of them compares equal to
        ''' myDatabasetype.
        ''' </summary>
        Access = 0
        AccessType = 0
        MsSqlAccess = 0
        Ado = 0
        MicrosoftAccess = 0
        Access2007ToLower = 0
        SqlServer = 1
        Sql = 1
        MySql = 2
        MySqlserver = 2
    End Enum
    ' Also DBTYPE (names ignore case); being in the module it is found before System.Data.DbType.
    Public Enum DbType
        OLEDB = 0
        MSAccess = 0
        MSSQL = 1
        MYSQL = 2
    End Enum
    ''' <summary>
    ''' Each of these enums repeats the same 0, 1 and 2 codes under other names. A value from any of
    ''' them can be compared with myDatabasetype or converted to another of them through its
    ''' integer.
    ''' </summary>
    Public Enum Enum_DatabaseType
        mAccess = 0
        mSqlServer = 1
        mMySQL = 2
    End Enum
    Public Enum DatabaseEnum
        Access_DB = 0
        MsSQL_DB = 1
        MySQL_DB = 2
    End Enum
    Public Enum eDatabaseType
        Access = 0
        SQLServer = 1
        MySQL = 2
    End Enum
    Public Enum enumDatabasetype
        Access2003 = 0
        SqlServer = 1
        MySql = 2
    End Enum
    Public Enum DatabaseTypeX
        Access = 0
        MsSql2k = 1
        MySql = 2
    End Enum
    ''' <summary>
    ''' Same three codes, with 0 named SQLOLE here.
    ''' </summary>
    Public Enum ConnState
        SQLOLE = 0
        SQL = 1
        MySQL = 2
    End Enum
#End Region

End Module
