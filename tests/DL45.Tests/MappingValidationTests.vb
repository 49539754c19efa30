Imports Oracle.DataAccess.Client

''' <summary>
''' Form4's Next checks each column pair (MapValidation.ValidateMapping) and shows MapErrForm: OK
''' returns to Form4, Ignore asks whether to go on anyway.
''' </summary>
Public Class MappingValidationTests
    ''' <summary>
    ''' The source and target MySQL database names; Source() drops both and recreates only the
    ''' target, and each test drops both again when it ends.
    ''' </summary>
    Private Const Src As String = "dlt_mapval_src"
    Private Const Tgt As String = "dlt_mapval_tgt"
    ''' <summary>
    ''' The Oracle data source used by OracleTargetTests; OracleTargetTests.DropOracle clears it
    ''' before the table is created and again after the load.
    ''' </summary>
    Private Const Service As String = "DLTMAPVAL"

    ''' <summary>
    ''' Resets the licence state and the repository, then builds the source: people (2 rows, with a
    ''' datetime column named joined) and pets (3 rows); the target database is left empty so a test
    ''' can put an existing table in it first.
    ''' </summary>
    Private Sub Source()
        Env.AfterLicence()
        Env.InstallRepo()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Tgt, "CREATE DATABASE " & Tgt)
        Env.MyExec(Src, "CREATE TABLE people (id int NOT NULL PRIMARY KEY, name varchar(20), joined datetime)",
                   "CREATE TABLE pets (id int NOT NULL PRIMARY KEY, kind varchar(10))",
                   "INSERT INTO people VALUES (1,'Ann','2020-01-01 10:00:00'),(2,'Bob','2021-02-03 04:05:06')",
                   "INSERT INTO pets VALUES (1,'cat'),(2,'dog'),(3,'emu')")
    End Sub

    ''' <summary>The dialog answers: MapErrForm's button (OK or Ignore), then Yes or No to the question after Ignore.</summary>
    Private Button As String, Answer As DialogResult
    ''' <summary>
    ''' Holds the text of each MapErrForm in the order the forms appeared, so one Next that checks
    ''' several tables still shows only one form.
    ''' </summary>
    Private ReadOnly Shown As New List(Of String)

    ''' <summary>
    ''' Dialog callback for UI.Run. A MapErrForm has its text recorded and its button clicked, and
    ''' the form's own button decides the result, so None is returned; any other dialog, such as the
    ''' Yes/No question after Ignore, gets Answer.
    ''' </summary>
    Private Function Dialogs(ByVal D As Form) As DialogResult
        If TypeOf D Is MapErrForm Then
            Shown.Add(CType(D, MapErrForm).t1.Text)
            ' Any Button value other than "OK" clicks Ignore.
            If Button = "OK" Then CType(D, MapErrForm).OKButt.PerformClick() Else CType(D, MapErrForm).IgnoreButt.PerformClick()
            Return DialogResult.None
        End If
        Return Answer
    End Function

    Private Function Form4Stays() As Boolean
        ' True when Next was refused: Form4 is still up and the next screen (Form13) has not
        ' appeared.
        Return Wizard.F.Form4.Visible And Not Wizard.F.Form13.Visible
    End Function

    ' A source table pointed at an existing MySQL table (Form4's target cell) whose column type
    ' doesn't take the source's: OK and Ignore + No stay on Form4, Ignore + Yes goes on. DROP
    ' replaces the table, so nothing is checked.
    <Fact>
    Public Sub MySQLTargetTypeMismatch()
        Source()
        ' Only joined differs (int against the source's datetime), so id and name pass and the
        ' message names joined alone.
        Env.MyExec(Tgt, "CREATE TABLE persons (id int, name varchar(20), joined int)")
        Dim Stays As New List(Of Boolean)
        Dim Log As String = ""
        Wizard.WithSettings(
            Sub()
                UI.Run(Sub()
                           Wizard.Kinds(Wizard.MySQLKind, Wizard.MySQLKind)
                           Wizard.MySQLSource(Src, "people", "pets")
                           Wizard.MySQLTarget(Tgt)
                           ' Row 0 is people, the first table chosen; pointing its target cell at
                           ' the existing persons makes the grid call it an existing table, which
                           ' is what turns on the column check.
                           Wizard.F.Form4.DG.Rows(0).Cells("TgtTab").Value = "persons"
                           Assert.Equal("Target Table Exist", Wizard.F.Form4.DG.Rows(0).Cells("TabDesc").Value)
                           ' Three presses of Next: OK, then Ignore + No, then Ignore + Yes; each
                           ' press checks again and shows MapErrForm, so Shown ends with 3 entries
                           ' and Stays with {True, True, False}.
                           Button = "OK"
                           Wizard.F.Form4.NXTButt.PerformClick()
                           Stays.Add(Form4Stays())
                           Button = "Ignore"
                           Answer = DialogResult.No
                           Wizard.F.Form4.NXTButt.PerformClick()
                           Stays.Add(Form4Stays())
                           Answer = DialogResult.Yes
                           Wizard.F.Form4.NXTButt.PerformClick()
                           Stays.Add(Form4Stays())
                           ' APPEND keeps persons as it is, so the datetime values go into the int
                           ' column and MySQL's truncation warning appears in the log.
                           Log = Wizard.Run()
                       End Sub, AddressOf Dialogs)
                Assert.Equal({True, True, False}, Stays)
                Assert.Equal(3, Shown.Count)
                Assert.Contains("TABLE NAME :people", Shown(0))
                Assert.Contains("Src Col Name :joined" & vbCrLf & "Dest Col Name:joined" & vbCrLf & "Source Datatype:DateTime" & vbCrLf & "Dest. Datatype:Integer", Shown(0))
                ' pets has no existing target, so none of its columns are checked.
                Assert.DoesNotContain("pets", Shown(0))
                Assert.Contains(UI.Messages, Function(M) M.Contains("Some Columns Datatypes are not matching."))
                Assert.Contains("Data truncated for column 'joined'", Log)
                ' pets is created and loaded in full even though people's mapping was ignored.
                Assert.Equal(3L, Env.MyScalar(Tgt, "select count(*) from pets"))

                ' Stays is not cleared, so this run's result is Stays(3).
                Shown.Clear()
                ' DROP replaces persons with a table built from the source, so no MapErrForm
                ' appears and no button is needed.
                DL45.My.MySettings.Default.LoadOpt = "DROP"
                UI.Run(Sub()
                           Wizard.Kinds(Wizard.MySQLKind, Wizard.MySQLKind)
                           Wizard.MySQLSource(Src, "people")
                           Wizard.MySQLTarget(Tgt)
                           Wizard.F.Form4.DG.Rows(0).Cells("TgtTab").Value = "persons"
                           Wizard.F.Form4.NXTButt.PerformClick()
                           Stays.Add(Form4Stays())
                           Log = Wizard.Run()
                       End Sub, AddressOf Dialogs)
                Assert.False(Stays(3))
                Assert.Empty(Shown)
                ' Because the table was rebuilt, joined keeps its datetime value; reading it back
                ' as char shows it unchanged.
                Assert.Equal("2021-02-03 04:05:06", Env.MyScalar(Tgt, "select cast(joined as char) from persons where id=2"))
            End Sub, "LoadOpt", "APPEND", "MySQL_Bulk", "Y", "DLRowBatchSize", 1000)
        Env.AfterLicence()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Tgt)
    End Sub

    ' people's target is changed in Form4's grid to the existing persons. The other table keeps its
    ' columns even when it has only one (tags), and after Skip Existing Tables the other table (pets)
    ' still loads into its own target.
    <Fact>
    Public Sub RenamedTargetLeavesTheOtherTableWhole()
        ' The databases are separate from Source()'s so that this test's three-table source does
        ' not touch the others.
        Const RSrc As String = "dlt_mapval_ren_src", RTgt As String = "dlt_mapval_ren_tgt"
        Env.AfterLicence()
        Env.InstallRepo()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & RSrc, "DROP DATABASE IF EXISTS " & RTgt)
        Env.MyExec(RSrc, "CREATE TABLE people (id int NOT NULL PRIMARY KEY, name varchar(20))", "CREATE TABLE pets (id int NOT NULL PRIMARY KEY, kind varchar(10))",
                   "CREATE TABLE tags (tag varchar(10))", "INSERT INTO people VALUES (1,'Ann'),(2,'Bob')",
                   "INSERT INTO pets VALUES (1,'cat'),(2,'dog'),(3,'emu')", "INSERT INTO tags VALUES ('red'),('blue')")
        ' Only persons exists beforehand; tags and pets are created by the runs.
        Env.MyExec(RTgt, "CREATE TABLE persons (id int, name varchar(20))")
        Try
            Wizard.WithSettings(
                Sub()
                    ' Two runs with APPEND: the first with tags (one column, no key), the second
                    ' with pets.
                    For Each Other As String In {"tags", "pets"}
                        UI.Run(Sub()
                                   Wizard.Kinds(Wizard.MySQLKind, Wizard.MySQLKind)
                                   Wizard.MySQLSource(RSrc, "people", Other)
                                   Wizard.MySQLTarget(RTgt)
                                   Wizard.F.Form4.DG.Rows(0).Cells("TgtTab").Value = "persons"
                                   ' Button2 (Skip Existing Tables) in the second run skips
                                   ' persons, which now exists; that is why persons holds 2 rows
                                   ' and not 4.
                                   If Other = "pets" Then Wizard.F.Form4.Button2.PerformClick()
                                   Wizard.F.Form4.NXTButt.PerformClick()
                                   ' No dialog callback is given, because persons matches people's
                                   ' columns and no MapErrForm is expected.
                                   Wizard.Run()
                               End Sub)
                    Next
                End Sub, "LoadOpt", "APPEND", "DLRowBatchSize", 1000)
            Assert.Equal("red,blue", Env.MyScalar(RTgt, "select group_concat(tag) from tags"))
            Assert.Equal("1:Ann,2:Bob", Env.MyScalar(RTgt, "select group_concat(concat(id,':',name) order by id) from persons"))
            Assert.Equal("1:cat,2:dog,3:emu", Env.MyScalar(RTgt, "select group_concat(concat(id,':',kind) order by id) from pets"))
        Finally
            Env.AfterLicence()
            Env.MyExec("", "DROP DATABASE IF EXISTS " & RSrc, "DROP DATABASE IF EXISTS " & RTgt)
        End Try
    End Sub

    ' An existing Oracle table with a NUMBER column for a source varchar: the Oracle rules report
    ' it, and Ignore + Yes goes on to load.
    <Fact>
    Public Sub OracleTargetTypeMismatch()
        Source()
        OracleTargetTests.DropOracle(Service)
        Using Cn As New OracleConnection("Data Source=" & Service & ";User Id=dlt")
            Cn.Open()
            ' name is NUMBER against the source's varchar, which is reported. id NUMBER and joined
            ' DATE are accepted, so joined is missing from the message.
            Call New OracleCommand("CREATE TABLE people (id NUMBER, name NUMBER, joined DATE)", Cn).ExecuteNonQuery()
        End Using
        Dim Stays As Boolean
        Dim Log As String = ""
        Wizard.WithSettings(
            Sub()
                ' Set before the run: the single Next is answered with Ignore, then Yes.
                Button = "Ignore"
                Answer = DialogResult.Yes
                UI.Run(Sub()
                           Wizard.Kinds(Wizard.MySQLKind, Wizard.OracleKind)
                           Wizard.MySQLSource(Src, "people", "pets")
                           ' False turns off direct load, so rows go in through the command
                           ' builder.
                           Wizard.OracleTarget(Service, "dlt", False)
                           Wizard.F.Form4.NXTButt.PerformClick()
                           Stays = Form4Stays()
                           Log = Wizard.Run()
                       End Sub, AddressOf Dialogs)
            End Sub, "LoadOpt", "APPEND", "DLRowBatchSize", 1000)
        Assert.False(Stays)
        Assert.Equal(1, Shown.Count)
        Assert.Contains("TABLE NAME :people" & vbCrLf & vbCrLf & "Invalid Datatype Mapping." & vbCrLf & "Src Col Name :name" & vbCrLf & "Dest Col Name:NAME" & vbCrLf & "Source Datatype:VarChar" & vbCrLf & "Dest. Datatype:Number", Shown(0))
        Assert.DoesNotContain("joined", Shown(0), StringComparison.OrdinalIgnoreCase)
        Assert.Contains("2 Rows Loaded", Log)
        ' pets had no Oracle table, so the run creates it.
        Assert.Contains("pets Table Created Successfully", Log)
        Env.AfterLicence()
        Env.MyExec("", "DROP DATABASE IF EXISTS " & Src, "DROP DATABASE IF EXISTS " & Tgt)
        OracleTargetTests.DropOracle(Service)
    End Sub
End Class
