<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Public Class StartTests
    ' The program's own start: without DL.lic MyMain shows its licence message, and no window of
    ' the program opens.
    <Fact>
    Public Sub StartWithoutLicenceFileOpensNoWindow()
        Dim Opened As New List(Of String)
        UI.Run(Sub()
                   Dim App As New DL45.My.MyApplication
                   App.Run(New String() {})
                   Opened.AddRange(Application.OpenForms.Cast(Of Form).Select(Function(F) F.Name))
               End Sub)
        Assert.Contains(UI.Messages, Function(M) M.Contains("License file not found"))
        Assert.Empty(Opened)
    End Sub
End Class
