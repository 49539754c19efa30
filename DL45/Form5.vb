''' <summary>
''' Column mapping of one table, opened modally from Form4's grid. Each row is one SDCols entry of
''' the table in TabIDLabel (its index kept in the row's Tag); the target side can be changed, and
''' OK writes it back. Below it are the table's WHERE condition and, when the target table exists,
''' its load option with the UPSERT / INSERT choices and comparison column pairs. OK writes them
''' into STabs and DTabs; Cancel leaves SDCols, STabs and DTabs as they were.
''' </summary>
Friend Class Form5
    ' The table's index in STabs and DTabs.
    Private T As Integer

    Private Sub Form5_Load(ByVal eventSender As Object, ByVal eventArgs As System.EventArgs) Handles MyBase.Load
        Dim i As Integer
        For i = 0 To UBound(SDCols)
            If SDCols(i).TabId = CDbl(TabIDLabel.Text) Then
                With SDCols(i)
                    DG.Rows(DG.Rows.Add(.SCName, .SDtype, .SWidth, .SScale, .DCName, .DDType, .DWidth, .DScale, .SSelected = 1)).Tag = i
                    If .SCName <> SkipColumn Then AddKey(SrcKey, .SCName)
                    If .DCName <> SkipColumn Then AddKey(TgtKey, .DCName)
                End With
            End If
        Next
        T = Array.FindIndex(STabs, Function(S) S.TabId = CDbl(TabIDLabel.Text))
        WhereTBox.Text = STabs(T).WhereCond
        LoadOptFrame.Visible = DTabs(T).TableExists
        With STabs(T)
            LoadOptCombo.Text = .LoadOpt
            JustUpdateChk.Checked = (.JustUpdate = "Y")
            DelRowsChk.Checked = (.DelRows = "Y")
            Dim Keys(,) As String = {{.SCName1, .DCName1}, {.SCName2, .DCName2}, {.SCName3, .DCName3}, {.SCName4, .DCName4}}
            For i = 0 To 3
                AddKey(SrcKey, Keys(i, 0) & "")
                AddKey(TgtKey, Keys(i, 1) & "")
                KeyDG.Rows.Add(Keys(i, 0) & "", Keys(i, 1) & "")
            Next
        End With
    End Sub

    ''' <summary>A comparison column list offers each name once, and a blank for an unused pair.</summary>
    Private Sub AddKey(ByVal Col As DataGridViewComboBoxColumn, ByVal Name As String)
        If Col.Items.Count = 0 Then Col.Items.Add("")
        If Not Col.Items.Contains(Name) Then Col.Items.Add(Name)
    End Sub

    ''' <summary>The comparison columns serve UPSERT and INSERT, and only UPSERT can skip new rows.</summary>
    Private Sub LoadOptCombo_SelectedIndexChanged(ByVal Sender As Object, ByVal e As System.EventArgs) Handles LoadOptCombo.SelectedIndexChanged
        KeyDG.Enabled = (LoadOptCombo.Text = "UPSERT" Or LoadOptCombo.Text = "INSERT")
        DelRowsChk.Enabled = KeyDG.Enabled
        JustUpdateChk.Enabled = (LoadOptCombo.Text = "UPSERT")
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
        KeyDG.EndEdit()
        STabs(T).WhereCond = Trim(WhereTBox.Text)
        DTabs(T).WhereCond = STabs(T).WhereCond
        If DTabs(T).TableExists Then
            With STabs(T)
                .LoadOpt = LoadOptCombo.Text
                .JustUpdate = IIf(JustUpdateChk.Checked, "Y", "N")
                .DelRows = IIf(DelRowsChk.Checked, "Y", "N")
                .SCName1 = Key(0, 0) : .DCName1 = Key(0, 1)
                .SCName2 = Key(1, 0) : .DCName2 = Key(1, 1)
                .SCName3 = Key(2, 0) : .DCName3 = Key(2, 1)
                .SCName4 = Key(3, 0) : .DCName4 = Key(3, 1)
                DTabs(T).LoadOpt = .LoadOpt
                DTabs(T).JustUpdate = .JustUpdate
                DTabs(T).DelRows = .DelRows
            End With
        End If
        Me.DialogResult = DialogResult.OK
    End Sub

    Private Function Key(ByVal Row As Integer, ByVal Col As Integer) As String
        Key = Trim(KeyDG.Rows(Row).Cells(Col).Value & "")
    End Function

End Class
