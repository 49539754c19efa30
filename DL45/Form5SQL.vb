''' <summary>
''' Column selection of one table for a SQL-script target, opened modally from Form4SQL's grid. The
''' script names and types its columns from the source side, so only whether each SDCols entry of
''' the table in TabIDLabel goes into the script can be changed, with the table's WHERE condition
''' and its load option as RunSQLSession reads it (CREATE, CREATEDROP, DELETE; APPEND writes
''' inserts only). OK writes SSelected, WhereCond and LoadOpt back, Cancel leaves SDCols and STabs
''' as they were.
''' </summary>
Friend Class Form5SQL
    ' The table's index in STabs.
    Private T As Integer

    Private Sub Form5SQL_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To UBound(SDCols)
            If SDCols(i).TabId = CDbl(TabIDLabel.Text) Then
                With SDCols(i)
                    DG.Rows(DG.Rows.Add(.SCName, .SDtype, .SWidth, .SScale, .SSelected = 1)).Tag = i
                End With
            End If
        Next
        T = Array.FindIndex(STabs, Function(S) S.TabId = CDbl(TabIDLabel.Text))
        WhereTBox.Text = STabs(T).WhereCond
        LoadOptCombo.Text = STabs(T).LoadOpt
    End Sub

    Private Sub OKButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles OKButt.Click
        DG.EndEdit()
        For Each Row As DataGridViewRow In DG.Rows
            SDCols(Row.Tag).SSelected = IIf(Row.Cells("Sel").Value, 1, 0)
        Next
        STabs(T).WhereCond = Trim(WhereTBox.Text)
        STabs(T).LoadOpt = LoadOptCombo.Text
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
