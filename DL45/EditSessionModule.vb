Module EditSessionModule
    Private TabCode As Int16
    Public Sub EditSession(ByVal SesID As Int32)
        ' RunScheduleSession's flag, which its Load steps clear. Reset each call, since it would
        ' otherwise carry an earlier failure over.
        MainFlag = True
        DQ = Chr(34)
        LoadSessInfo(SesID)
        ' Later steps run only while MainFlag stays True.
        If MainFlag Then LoadTabInfo(SesID)
        If MainFlag Then LoadColInfo(SesID)
        If MainFlag Then
            Editing = True
            If Not SQLDump Then
                Form4.Show()
            Else
                Form4SQL.Show()
            End If
        End If
    End Sub
End Module
