''' <summary>
''' Column selection of one table for a SQL-script target, opened modally from Form4SQL's grid. The
''' script names and types its columns from the source side, so only whether each SDCols entry of
''' the table in TabIDLabel goes into the script can be changed; OK writes SSelected back, Cancel
''' leaves SDCols as it was.
''' </summary>
Friend Class Form5SQL

    Private Sub Form5SQL_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To UBound(SDCols)
            If SDCols(i).TabId = CDbl(TabIDLabel.Text) Then
                With SDCols(i)
                    DG.Rows(DG.Rows.Add(.SCName, .SDtype, .SWidth, .SScale, .SSelected = 1)).Tag = i
                End With
            End If
        Next
    End Sub

    Private Sub OKButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles OKButt.Click
        DG.EndEdit()
        For Each Row As DataGridViewRow In DG.Rows
            SDCols(Row.Tag).SSelected = IIf(Row.Cells("Sel").Value, 1, 0)
        Next
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
