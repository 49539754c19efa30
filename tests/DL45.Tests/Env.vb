Imports MySql.Data.MySqlClient

''' <summary>
''' What the tests run on: MariaDB on this machine (host, user and password from DL_MYSQL_HOST,
''' DL_MYSQL_USER, DL_MYSQL_PWD, defaults as .ci/run sets them up), the repository installed by
''' install-repo.sh, and the globals that MyMain leaves after a valid licence.
''' </summary>
Public Module Env
    Public ReadOnly MyHost As String = If(Environment.GetEnvironmentVariable("DL_MYSQL_HOST"), "localhost")
    Public ReadOnly MyUser As String = If(Environment.GetEnvironmentVariable("DL_MYSQL_USER"), "dl")
    Public ReadOnly MyPwd As String = If(Environment.GetEnvironmentVariable("DL_MYSQL_PWD"), "dl")

    ''' <summary>The globals MyMain sets once the licence is valid (Enterprise edition), as a test's start.</summary>
    Public Sub AfterLicence(Optional ByVal Edition As String = "E")
        DLEdition = Edition
        IsIndEdition = False
        MaxRowsLimit = 0
        LimitMsg = ""
        DQ = Chr(34)
        SkipColumn = "<Skip>"
        RepConnection = "Data Source=" & DLFolder & "\dlrepo.sdf"
        FSesId = 0
        G_ErrAllowed = 100
        DLR = False
        DLShowOutput = False
        Editing = False
        SQLDump = False
        ConvertViewsFlag = False
        SQLDumpViews = False
    End Sub

    ''' <summary>The folder that holds DataLoader.sln.</summary>
    Public Function RepoRoot() As String
        Dim Dir As New IO.DirectoryInfo(AppDomain.CurrentDomain.BaseDirectory)
        While Not IO.File.Exists(IO.Path.Combine(Dir.FullName, "DataLoader.sln"))
            Dir = Dir.Parent
        End While
        Return Dir.FullName
    End Function

    ''' <summary>Runs the install step, which keeps an existing repository.</summary>
    Public Sub InstallRepo()
        Dim P As Process = Process.Start(New ProcessStartInfo("bash", """" & IO.Path.Combine(RepoRoot, "DL45", "install-repo.sh") & """") With {.UseShellExecute = False})
        P.WaitForExit()
        Assert.Equal(0, P.ExitCode)
    End Sub

    Public Function MyConnStr(Optional ByVal Database As String = "") As String
        Return "SERVER=" & MyHost & ";DATABASE=" & Database & ";USER=" & MyUser & ";PASSWORD=" & MyPwd & ";port=3306"
    End Function

    ''' <summary>Runs each statement on MariaDB; the first may create the database the others use.</summary>
    Public Sub MyExec(ByVal Database As String, ByVal ParamArray Sql() As String)
        Using Cn As New MySqlConnection(MyConnStr())
            Cn.Open()
            If Database <> "" Then
                Call New MySqlCommand("CREATE DATABASE IF NOT EXISTS `" & Database & "`", Cn).ExecuteNonQuery()
                Cn.ChangeDatabase(Database)
            End If
            For Each S As String In Sql
                Call New MySqlCommand(S, Cn).ExecuteNonQuery()
            Next
        End Using
    End Sub

    Public Function MyScalar(ByVal Database As String, ByVal Sql As String) As Object
        Using Cn As New MySqlConnection(MyConnStr(Database))
            Cn.Open()
            Return New MySqlCommand(Sql, Cn).ExecuteScalar()
        End Using
    End Function
End Module
