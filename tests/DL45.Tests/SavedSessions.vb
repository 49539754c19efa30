''' <summary>
''' Sessions saved as a user saves them: the wizard from MDIForm1's Create New Session through
''' Form13's Next, for the tables customers and orders of a MariaDB source database into a target
''' database or a SQL script. The sessions saved are kept in Saved, for DeleteSaved.
''' </summary>
Public Module SavedSessions
    Public ReadOnly Saved As New List(Of Integer)

    ''' <summary>The program's default form instances (those of the calling thread).</summary>
    Private ReadOnly Property Forms As DL45.My.MyProject.MyForms
        Get
            Return DL45.My.MyProject.Forms
        End Get
    End Property

    ''' <summary>Installs the repository if there is none; makes Src with its two tables, and an empty Dst.</summary>
    Public Sub MakeDatabases(ByVal Src As String, ByVal Dst As String)
        ' The install step keeps an existing repository, so it is run only when there is none.
        If Not IO.File.Exists(DLFolder.Replace("\", "/") & "/dlrepo.sdf") Then Env.InstallRepo()
        MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Dst)
        MyExec(Src, "CREATE TABLE customers (id INT PRIMARY KEY, name VARCHAR(50), balance DECIMAL(10,2), joined DATETIME)",
               "INSERT INTO customers VALUES (1,'Ann',10.50,'2020-01-02 03:04:05'),(2,'O''Brien',-3.25,NULL),(3,NULL,0,'2021-12-31 23:59:59')",
               "CREATE TABLE orders (ono INT PRIMARY KEY, cid INT, item VARCHAR(20))",
               "INSERT INTO orders VALUES (10,1,'pen'),(11,2,'ink')")
        MyExec(Dst)
    End Sub

    ''' <summary>
    ''' Drives the wizard as a user would, from MDIForm1's Create New Session through Form4's (or,
    ''' with a Script file name, SQLTargetFrm's and Form4SQL's) Next, for both tables of Src into
    ''' Dst or the script. Where is the customers table's WHERE condition, as Form5 sets it.
    ''' </summary>
    Public Sub WizardToForm13(ByVal Src As String, ByVal Dst As String, Optional ByVal Where As String = "", Optional ByVal Script As String = "")
        Wizard.Kinds(Wizard.MySQLKind, If(Script = "", Wizard.MySQLKind, 7))
        Wizard.MySQLSource(Src, "customers", "orders")
        If Script = "" Then
            Wizard.MySQLTarget(Dst)
        Else
            Forms.SQLTargetFrm.SQLFName.Text = Script
            Forms.SQLTargetFrm.Option2.Checked = True
            Forms.SQLTargetFrm.NXTButt.PerformClick()
        End If

        STabs(Array.FindIndex(STabs, Function(T) T.TableName = "customers")).WhereCond = Where
        If Script = "" Then Forms.Form4.NXTButt.PerformClick() Else Forms.Form4SQL.NXTButt.PerformClick()
    End Sub

    ''' <summary>Form13 as the user leaves it: a session name, then Next; returns FSesId.</summary>
    Public Function SaveInForm13(ByVal Name As String) As Integer
        Forms.Form13.SesName.Text = Name
        Forms.Form13.NXTButt.PerformClick()
        Saved.Add(FSesId)
        Return FSesId
    End Function

    ''' <summary>The wizard and Form13 for a session named Name; Form14 then open.</summary>
    Public Function SaveSession(ByVal Src As String, ByVal Dst As String, ByVal Name As String, Optional ByVal Script As String = "") As Integer
        WizardToForm13(Src, Dst, "", Script)
        Return SaveInForm13(Name)
    End Function

    ''' <summary>The saved session run as the command line runs it (DLR set, no output window).</summary>
    Public Sub RunAsCommandLine(ByVal SesId As Integer)
        UI.Run(Sub()
                   Env.AfterLicence()
                   DLR = True
                   RunScheduleSession.RunScheduleSessions(SesId)
                   Env.AfterLicence()
               End Sub)
    End Sub

    ''' <summary>The first column of the first row of Sql on the repository.</summary>
    Public Function RepScalar(ByVal Sql As String) As Object
        Dim Rep As New DLClass
        Rep.OpenConnection(RepConnection, "SQLCE")
        Dim Rdr As IDataReader = Rep.GetReader(Sql)
        RepScalar = If(Rdr.Read(), Rdr(0), Nothing)
        Rdr.Close()
        Rep.CloseConnection()
    End Function

    ''' <summary>Removes the sessions in Saved from the repository.</summary>
    Public Sub DeleteSaved()
        For Each Id As Integer In Saved
            For Each T As String In {"srcdcols", "dltabs", "SQLDumpSessions", "sessions"}
                RepScalar("delete from " & T & " where SessionID=" & Id)
            Next
        Next
        Saved.Clear()
    End Sub
End Module
