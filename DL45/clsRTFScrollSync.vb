''' <summary>
''' Keeps the scroll position of the RichTextBoxes given to AddControl in step: when one of them
''' scrolls, the others are scrolled to the same first visible line.
''' </summary>
Public Class clsRTFScrollSync
    Public ScrollBarToSync As ScrollBars = ScrollBars.Vertical
    Private Boxes As New List(Of RichTextBox)
    Private Syncing As Boolean

    Public Sub AddControl(ByVal Box As RichTextBox)
        Boxes.Add(Box)
        AddHandler Box.VScroll, AddressOf Box_VScroll
    End Sub

    Private Sub Box_VScroll(ByVal sender As Object, ByVal e As EventArgs)
        If Syncing Or ScrollBarToSync = ScrollBars.None Or ScrollBarToSync = ScrollBars.Horizontal Then Exit Sub
        Syncing = True
        Dim Src As RichTextBox = CType(sender, RichTextBox)
        Dim Line As Integer = Src.GetLineFromCharIndex(Src.GetCharIndexFromPosition(New Point(1, 1)))
        For Each Box As RichTextBox In Boxes
            If Box IsNot Src And Line < Box.Lines.Length Then
                Box.SelectionStart = Box.GetFirstCharIndexFromLine(Line)
                Box.SelectionLength = 0
                Box.ScrollToCaret()
            End If
        Next
        Syncing = False
    End Sub
End Class
