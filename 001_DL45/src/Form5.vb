''' <summary>
''' Column mapping of one table, opened modally from Form4's grid. Each row is one SDCols entry of
''' the table in TabIDLabel (its index kept in the row's Tag); the target side can be changed, and
''' OK writes it back. Cancel leaves SDCols as it was.
''' </summary>
Friend Class Form5

    Private Sub Form5_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To UBound(SDCols)
            If SDCols(i).TabId = CDbl(TabIDLabel.Text) Then
                With SDCols(i)
                    DG.Rows(DG.Rows.Add(.SCName, .SDtype, .SWidth, .SScale, .DCName, .DDType, .DWidth, .DScale, .SSelected = 1)).Tag = i
                End With
            End If
        Next
    End Sub

    ''' <summary>
    ''' A row is loaded only while Load is ticked and neither side is SkipColumn, the rule Form4's
    ''' Next applies too.
    ''' </summary>
    Private Sub OKButt_Click(ByVal Sender As Object, ByVal e As System.EventArgs) Handles OKButt.Click
        DG.EndEdit()
        For Each Row As DataGridViewRow In DG.Rows
            With SDCols(Row.Tag)
                .DCName = Trim(Row.Cells("TgtCol").Value & "")
                .DDType = Trim(Row.Cells("TgtType").Value & "")
                .DWidth = Val(Row.Cells("TgtWidth").Value & "")
                .DScale = Val(Row.Cells("TgtScale").Value & "")
                .SSelected = IIf(Row.Cells("Sel").Value And .SCName <> SkipColumn And .DCName <> SkipColumn, 1, 0)
            End With
        Next
        Me.DialogResult = DialogResult.OK
    End Sub

End Class
