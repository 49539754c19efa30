Imports P = DL45.My.MyProject

''' <summary>
''' The OLE DB and MS SQL screens, followed through the code: Mono has no OLE DB and there is no
''' SQL Server here, so each screen is opened as Form1 routes it and driven only as far as its own
''' checks, short of anything that would make an OleDbConnection.
''' </summary>
Public Class OleDbScreensTests
    ''' <summary>
    ''' Opens a screen from Form1 (a target screen behind the MySQL source), records whether it
    ''' shows with the image its own .resx gives its minimize button, then gives it the inputs;
    ''' returns the messages it showed.
    ''' </summary>
    Private Shared Function Check(ByVal Source As Integer, ByVal Target As Integer, ByVal Screen As Func(Of Form), ByVal Inputs As Action) As String()
        Dim Shown As Boolean, HasImage As Boolean
        UI.Run(Sub()
                   If Source = Wizard.MySQLKind Then
                       TextAndScriptTests.ChooseMySQLSource(Target)
                   Else
                       Wizard.Kinds(Source, Target)
                   End If
                   Shown = Screen().Visible
                   HasImage = Screen().Controls.Find("Button2", True).Single().BackgroundImage IsNot Nothing
                   Inputs()
               End Sub)
        Assert.True(Shown, "shown")
        Assert.True(HasImage, "image")
        Return UI.Messages.Select(Function(M) M.Substring(M.IndexOf(": ") + 2)).ToArray()
    End Function

    ' Each screen opens from Form1 with its resources and answers an empty file name, folder,
    ' server or table choice with its own message; a text-file source goes on to the target screen.
    <Fact>
    Public Sub ScreensOpenFromForm1AndCheckTheirInputs()
        Env.AfterLicence()
        TextAndScriptTests.MakeSource()
        Dim Dir As String = TextAndScriptTests.NewFolder("dlt_oledb_text")
        IO.File.WriteAllText(IO.Path.Combine(Dir, "people.csv"), "id,name" & vbCrLf & "1,""Ann""" & vbCrLf & "2,""Bob""" & vbCrLf)

        ' The MS SQL screens connect through ODBC, the saved choice of this user (no SQL Server
        ' driver here); through OLE DB they would make an OleDbConnection.
        DL45.My.MySettings.Default.MSQSrcConnMethod = "ODBC"
        DL45.My.MySettings.Default.MSQTgtConnMethod = "ODBC"

        ' Sources: Access, FoxPro, MS SQL, text files, text polling, Excel. Access by DSN or by
        ' ODBC driver connects through ODBC, which finds no Access DSN or driver here.
        Dim AccessMsgs() As String = Check(1, 6, Function() P.Forms.Form2, Sub()
                                                                               P.Forms.Form2.LOADBUTT.PerformClick()
                                                                               P.Forms.Form2.NXT.PerformClick()
                                                                               P.Forms.Form2.Option3.Checked = True
                                                                               P.Forms.Form2.LOADBUTT.PerformClick()
                                                                               P.Forms.Form2.Mdbfilename.Text = IO.Path.Combine(Dir, "none.mdb")
                                                                               P.Forms.Form2.Option2.Checked = True
                                                                               P.Forms.Form2.LOADBUTT.PerformClick()
                                                                           End Sub)
        Assert.Equal(4, AccessMsgs.Length)
        Assert.Equal({"Please enter the MDB File or click button to browse", "Please select atleast one table"}, AccessMsgs.Take(2))
        Assert.StartsWith("Error in connecting to Access Database" & vbCrLf & "ERROR [IM002]", AccessMsgs(2))
        Assert.StartsWith("Error in connecting to Access Database" & vbCrLf & "ERROR [", AccessMsgs(3))
        Assert.Equal({"Please Select Atleast one table"},
                     Check(2, 6, Function() P.Forms.Form10, Sub() P.Forms.Form10.NXTBUTT.PerformClick()))
        Dim MSSQLSrcMsgs() As String = Check(4, 6, Function() P.Forms.MSSQLSrc, Sub()
                                                                                    P.Forms.MSSQLSrc.SrvTBox.Text = ""
                                                                                    P.Forms.MSSQLSrc.ConnButt.PerformClick()
                                                                                    P.Forms.MSSQLSrc.NXT.PerformClick()
                                                                                End Sub)
        Assert.Equal(2, MSSQLSrcMsgs.Length)
        Assert.StartsWith("Unable to Connect", MSSQLSrcMsgs(0))
        Assert.Equal("Please Connect to MS SQL Server first", MSSQLSrcMsgs(1))
        Dim TextSource As String = "", TextConnType As String = "", TargetShown As Boolean
        Assert.Equal({"Invalid File", "No Files Found in the selected directory matching extention:*.txt"},
                     Check(6, 6, Function() P.Forms.Form11, Sub()
                                                                  P.Forms.Form11.NXTBUTT.PerformClick()
                                                                  P.Forms.Form11.FolderName.Text = Dir
                                                                  P.Forms.Form11.FileExtCombo.SelectedIndex = 0
                                                                  P.Forms.Form11.FileExtCombo.SelectedIndex = 1
                                                                  P.Forms.Form11.FilesList.SelectedIndex = 0
                                                                  P.Forms.Form11.FilesList.SetItemChecked(0, True)
                                                                  P.Forms.Form11.NXTBUTT.PerformClick()
                                                                  TextSource = STabs(0).TableName
                                                                  TextConnType = SConnType
                                                                  TargetShown = P.Forms.Form12c.Visible
                                                              End Sub))
        Assert.Equal("people.csv", TextSource)
        Assert.Equal("OLEDB", TextConnType)
        Assert.True(TargetShown, "target")
        Assert.Contains("[people.csv]", IO.File.ReadAllText(IO.Path.Combine(Dir, "Schema.ini")))
        Assert.Equal({"Invalid File"},
                     Check(7, 6, Function() P.Forms.Form11Poll, Sub() P.Forms.Form11Poll.NXTBUTT.PerformClick()))
        Assert.Equal({"Please enter or select an Excel File", "Please select atleast one table"},
                     Check(8, 6, Function() P.Forms.ExcelSrc, Sub()
                                                                    P.Forms.ExcelSrc.JallemexButton1.PerformClick()
                                                                    P.Forms.ExcelSrc.NXT.PerformClick()
                                                                End Sub))

        ' Targets, behind the MySQL source: Access, FoxPro, MS SQL.
        Assert.Equal({"Please enter the MDB File or click button to browse. If you want to connect via ODBC DSN, Please choose DSN Option"},
                     Check(Wizard.MySQLKind, 1, Function() P.Forms.Form8, Sub() P.Forms.Form8.NXT.PerformClick()))
        Assert.Equal({"Either choose Directory where the files should be created or Enter VFP database filename"},
                     Check(Wizard.MySQLKind, 2, Function() P.Forms.Form3, Sub()
                                                                 P.Forms.Form3.FoxDir.Text = ""
                                                                 P.Forms.Form3.NXTButt.PerformClick()
                                                             End Sub))
        Dim MSSQLDestMsgs() As String = Check(Wizard.MySQLKind, 4, Function() P.Forms.MSSQLDest, Sub()
                                                                                      P.Forms.MSSQLDest.SrvTBox.Text = ""
                                                                                      P.Forms.MSSQLDest.ConnButt.PerformClick()
                                                                                      P.Forms.MSSQLDest.NXT.PerformClick()
                                                                                  End Sub)
        Assert.Equal(2, MSSQLDestMsgs.Length)
        Assert.StartsWith("Unable to Connect", MSSQLDestMsgs(0))
        Assert.Equal("Connect to MS SQL Server Destination first", MSSQLDestMsgs(1))
        Env.MyExec("", "DROP DATABASE " & TextAndScriptTests.SrcDB)
    End Sub

    ''' <summary>The preview grid's data rows (Form11's grid also has the row for a new entry).</summary>
    Private Shared Function DataRows(ByVal DG As DataGridView) As Integer
        Return DG.Rows.Cast(Of DataGridViewRow).Count(Function(R) Not R.IsNewRow)
    End Function

    ''' <summary>A user's click on a check box (which has no PerformClick): it toggles and raises Click.</summary>
    Private Shared Sub ClickBox(ByVal Box As CheckBox)
        GetType(Control).GetMethod("OnClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Box, {EventArgs.Empty})
    End Sub

    ' Text files: a 2-line file previews one row with its header line and two without; each file's
    ' Schema.ini section gets its own qualifier (a.txt single quote, b.txt double quote, shown last).
    <Fact>
    Public Sub TextFilesPreviewOneRowPerLineAndKeepEachFilesQualifier()
        Env.AfterLicence()
        Dim Dir As String = TextAndScriptTests.NewFolder("dlt_oledb_qualifier")
        IO.File.WriteAllText(IO.Path.Combine(Dir, "a.txt"), "id,name" & vbCrLf & "1,'Ann'" & vbCrLf)
        IO.File.WriteAllText(IO.Path.Combine(Dir, "b.txt"), "id,name" & vbCrLf & "1,""Bob""" & vbCrLf)
        Dim Rows As New List(Of Integer)
        Assert.Empty(Check(6, 6, Function() P.Forms.Form11, Sub()
                                                                 With P.Forms.Form11
                                                                     .FolderName.Text = Dir
                                                                     .FileExtCombo.SelectedIndex = 0
                                                                     .FilesList.SelectedIndex = .FilesList.Items.IndexOf("a.txt")
                                                                     Rows.Add(DataRows(.DG))
                                                                     ClickBox(.ChkNames)
                                                                     Rows.Add(DataRows(.DG))
                                                                     .TQ.SelectedIndex = 1
                                                                     .FilesList.SelectedIndex = .FilesList.Items.IndexOf("b.txt")
                                                                     .FilesList.SetItemChecked(0, True)
                                                                     .FilesList.SetItemChecked(1, True)
                                                                     .NXTBUTT.PerformClick()
                                                                 End With
                                                             End Sub))
        Assert.Equal({1, 2}, Rows)
        Dim Ini As String = IO.File.ReadAllText(IO.Path.Combine(Dir, "Schema.ini"))
        Assert.Contains("TextDelimiter=""'""", Ini.Substring(Ini.IndexOf("[a.txt]")).Split("["c)(1))
        Assert.DoesNotContain("TextDelimiter", Ini.Substring(Ini.IndexOf("[b.txt]")).Split("["c)(1))
    End Sub

    ' Text polling: a 2-line file previews two rows without the header option and one with it; a
    ' missing file shows the error message only.
    <Fact>
    Public Sub TextPollingPreviewsOneRowPerLineAndReportsAMissingFile()
        Env.AfterLicence()
        Dim Dir As String = TextAndScriptTests.NewFolder("dlt_oledb_poll")
        IO.File.WriteAllText(IO.Path.Combine(Dir, "people.csv"), "id,name" & vbCrLf & "1,Ann" & vbCrLf)
        Dim Rows As New List(Of Integer)
        Dim Msgs() As String = Check(7, 6, Function() P.Forms.Form11Poll, Sub()
                                                                              With P.Forms.Form11Poll
                                                                                  .TxtFile.Text = IO.Path.Combine(Dir, "people.csv")
                                                                                  .TextPreview.Text = "x"
                                                                                  .TQ.SelectedIndex = 1
                                                                                  Rows.Add(DataRows(.DG))
                                                                                  ClickBox(.ChkNames)
                                                                                  Rows.Add(DataRows(.DG))
                                                                                  .TxtFile.Text = IO.Path.Combine(Dir, "missing.csv")
                                                                                  .TQ.SelectedIndex = 0
                                                                              End With
                                                                          End Sub)
        Assert.Equal({2, 1}, Rows)
        Assert.StartsWith("Could not find file", Msgs.Single())
    End Sub
End Class
