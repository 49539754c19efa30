' Startup navigation form shown inside MDIForm1. On load it shows the major.minor version, fills
' cboDSNList with the installed ODBC driver names, and fills the shared DSNList array with data
' source names and their drivers, using the ODBC32 enumeration calls. The Next button acts on
' whichever NavChoice option is checked, and three link labels check an option and then reuse that
' handler. Before moving to Form1 or Form15, any conversion session flagged by ConvertViewsFlag is
' closed and the flag cleared. Cancel ends the whole application.
Imports System.Data.SqlServerCe
Friend Class NavForm
#Region " Navigation Form Code [ver. 1.7] "
    ''' <summary>
    ''' ODBC return code for success. Each enumeration loop below continues only while the last call
    ''' returned it.
    ''' </summary>
    Private Const SQL_SUCCESS As Integer = 0
    Private Const SQL_FETCH_NEXT As Integer = 1
    Private Declare Function SQLDataSources Lib "ODBC32.DLL" (ByVal henv As IntPtr, ByVal fDirection As Short, ByVal szDSN As String, ByVal cbDSNMax As Short, ByRef pcbDSN As Short, ByVal szDescription As String, ByVal cbDescriptionMax As Short, ByRef pcbDescription As Short) As Short
    Private Declare Function SQLAllocEnv Lib "ODBC32.DLL" (ByRef env As IntPtr) As Short
    Private Declare Function SQLDrivers Lib "ODBC32.DLL" (ByVal henv As IntPtr, ByVal fDirection As Short, ByVal szDSN As String, ByVal cbDSNMax As Short, ByRef pcbDSN As Short, ByVal szDescription As String, ByVal cbDescriptionMax As Short, ByRef pcbDescription As Short) As Short

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' MDIForm1 must be usable when this form is constructed, because it becomes the parent and
        ' is shown at once.
        Me.MdiParent = MDIForm1
        MDIForm1.Show()
    End Sub

    Private Sub NavForm_Activated(eventSender As Object, eventArgs As EventArgs) Handles Me.Activated
        ' Runs on every activation, so the form is centred again each time it is re-shown.
        Call CenterForm(Me)
    End Sub

    'Form Load
    Private Sub NavForm_Load(eventSender As Object, eventArgs As EventArgs) Handles MyBase.Load
        Label2.Text = "Ver. " & My.Application.Info.Version.Major & "." & My.Application.Info.Version.Minor
        ' Each populate routine allocates its own ODBC environment handle, so neither depends on
        ' the other.
        Call Populate_ODBCDrivers()
        Call Populate_ODBCDSNs()
    End Sub

    ' Help Button

    Private Sub HLPBUTT_Click(Sender As Object, e As EventArgs) Handles HLPButt.Click
        Call ShowDLHelp()
    End Sub

    ' User choice navigation code
    Private Sub NXTButt_Click(Sender As Object, e As EventArgs) Handles NxtButt.Click
        ' Only this branch clears Editing; the Form15 branch leaves it as it was.
        If NavChoice(0).Checked = True Then
            Editing = False
            If ConvertViewsFlag Then
                Call DL45.CloseSession()
                ConvertViewsFlag = False
            End If
            Me.Hide()
            Form1.Show()
        ElseIf NavChoice(1).Checked = True Then
            If ConvertViewsFlag Then
                Call DL45.CloseSession()
                ConvertViewsFlag = False
            End If
            Me.Hide()
            Form15.Show()
        ElseIf NavChoice(2).Checked = True Then
            'Trial Tour
            ConvertViewsFlag = False
            ' Opens the tour page through the shell with the MDI parent's handle as owner. The
            ' form stays visible and no session is closed.
            Call DL45.ShellExecute(DL45.MDIForm1.Handle.ToInt32, "open", "http://www.vendor-site.example/tour.htm", "", "", SW_SHOWNORMAL)
        End If
    End Sub

    ' Cancel button clicked
    Private Sub CnclButt_Click(Sender As Object, e As EventArgs) Handles CNCLButt.Click
        End
    End Sub

    Private Sub LinkLabel1_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked
        NavChoice(0).Checked = True
        ' Calling the Next handler directly keeps link and button navigation on the same path.
        NXTButt_Click(sender, e)
    End Sub

    Private Sub LinkLabel2_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel2.LinkClicked
        NavChoice(1).Checked = True
        NXTButt_Click(sender, e)

    End Sub

    Private Sub LinkLabel3_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel3.LinkClicked
        NavChoice(2).Checked = True
        NXTButt_Click(sender, e)

    End Sub

    Private Sub LinkLabel4_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel4.LinkClicked
        ' The edition check comes before the disclaimer, so trial users never see the prompt.
        If DLEdition = "T" Then
            MsgBox("This feature is not available in Trial Edition")
            Exit Sub
        End If

        Dim Msg As String = ""
        Msg = "Conversion of View Code from one database format to another database format is a complex process. "
        Msg = Msg & vbCrLf & "Data Loader will try best to convert the view code but it cannot be 100% automated and will require some manual intervention."
        Msg = Msg & vbCrLf & "Data Loader doesn't guarantee that it will convert views code completely."
        Msg = Msg & vbCrLf & vbCrLf & "Please proceed if you agree to these terms."
        ' Any answer other than OK returns here and leaves this form showing.
        If MsgBox(Msg, MsgBoxStyle.OkCancel, "Convert Views") <> MsgBoxResult.Ok Then Exit Sub

        Me.Hide()

        ConvertViewsFrm.Show()


    End Sub

    'Will Populate the ODBCList Dropdown with all installed Drivers at Runtime
    Private Sub Populate_ODBCDrivers()
        'Variable Declaration
        Dim iRow As Short
        Dim lRet As Short
        Dim sDSN As New Compatibility.VB6.FixedLengthString(1024)
        Dim sDesc As New Compatibility.VB6.FixedLengthString(1024)
        Dim iLenDSN, iLenDescription As Short
        Dim henv As IntPtr

        ' Starts with one empty slot. If no drivers are found, the combo receives a single empty
        ' item.
        ODBCList = New String(0) {}
        Dim ColValue As String

        'Get the value
        If Not SQLAllocEnv(henv) = -1 Then
            iRow = 0
            ' lRet starts at zero, so the first fetch always runs. The loop stops after the first
            ' non-success return.
            Do While lRet = SQL_SUCCESS
                sDSN.Value = Space(1024)
                lRet = SQLDrivers(henv, SQL_FETCH_NEXT, sDSN.Value, 1024, iLenDSN, sDesc.Value, 1024, iLenDescription)
                ColValue = Microsoft.VisualBasic.Left(sDSN.Value, iLenDSN)
                ' A name that is all spaces, such as a buffer left as reset above, is skipped, so
                ' only real names are stored.
                If ColValue <> Space(iLenDSN) Then
                    ' The first name fills the preallocated slot 0, and each later name grows the
                    ' array by one. For example, three drivers give an upper bound of 2.
                    If iRow > 0 Then
                        ReDim Preserve ODBCList(UBound(ODBCList) + 1)
                    End If
                    ODBCList(iRow) = ColValue
                    iRow = iRow + 1
                End If
            Loop
        End If
        For iRow = 0 To UBound(ODBCList)
            cboDSNList.Items.Add(ODBCList(iRow))
        Next

    End Sub 'Populate_ODBCDrivers

    'Will Populate the ODBC List
    Private Sub Populate_ODBCDSNs()
        Dim iRow As Integer
        Dim lRet As Short
        Dim sDSN As New Compatibility.VB6.FixedLengthString(1024)
        Dim sDRV As New Compatibility.VB6.FixedLengthString(1024)
        Dim iLenDSN, iLenDescription As Short
        Dim henv As IntPtr
        ' Like ODBCList, DSNList starts with one slot, so it is never empty even when no DSNs
        ' exist.
        DSNList = New DSNType(0) {}
        'Get the value
        iRow = 0
        Dim ColValue, ColValue1 As String
        If Not SQLAllocEnv(henv) = -1 Then
            ' Same fetch pattern as the driver list.
            While lRet = SQL_SUCCESS
                sDSN.Value = Space(1024)
                ' Both buffers are cleared before each fetch so that text left from the previous
                ' source cannot leak into the next one.
                sDRV.Value = Space(1024)
                lRet = SQLDataSources(henv, SQL_FETCH_NEXT, sDSN.Value, 1024, iLenDSN, sDRV.Value, 1024, iLenDescription)
                ColValue = Microsoft.VisualBasic.Left(sDSN.Value, iLenDSN)
                ' The description buffer from SQLDataSources holds the driver text, which is
                ' stored as DRVName alongside the DSN name.
                ColValue1 = Microsoft.VisualBasic.Left(sDRV.Value, iLenDescription)
                If ColValue <> Space(iLenDSN) Then
                    If iRow > 0 Then
                        ' DSN names and driver texts are kept in one array of pairs, so the two
                        ' stay aligned by index.
                        ReDim Preserve DSNList(UBound(DSNList) + 1)
                    End If
                    DSNList(iRow).DSNName = ColValue
                    DSNList(iRow).DRVName = ColValue1
                    iRow = iRow + 1
                End If
            End While
        End If
    End Sub 'Populate_ODBCDSNs

#End Region

End Class
