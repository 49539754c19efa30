Imports System.IO
Imports System.Security.Cryptography
Imports System.Data.SqlServerCe
Imports Microsoft.VisualBasic.ApplicationServices

Module Module5
#Region "INI File Support"
    ''' <summary>
    ''' Returns the text after "variable=" in the named section with its case kept, or "" when
    ''' nothing matches. Key and Variable are ByRef, so the caller's copies are left lowercased, and
    ''' Key is also wrapped in brackets.
    ''' </summary>
    Public Function ReadIniValue(ByRef INIpath As String, ByRef [KEY] As String, ByRef Variable As String) As String

        'DESCRIPTION
        'Returns the value for a specified Key and Variable.

        'PARAMETERS
        'INIpath             (Required)   -- Path to the INI file
        'Key                 (Required)   -- Key whose value we are interested in
        'Variable            (Required)   -- Name of the variable whose value we are interested in, associated with the Key

        Dim GrabLines As Boolean
        Dim Temp As String
        Dim FF As Short
        Dim L1 As String
        Dim L2 As String

        FF = FreeFile()
        ReadIniValue = ""

        [KEY] = "[" & LCase([KEY]) & "]"
        Variable = LCase(Variable)

        ' Opening in Binary creates the file if it is missing, so the Input open below does not
        ' fail.
        FileOpen(FF, INIpath, OpenMode.Binary)
        FileClose(FF)

        ' Sets the attributes to archive only, which clears read-only.
        SetAttr(INIpath, vbArchive)
        FileOpen(FF, INIpath, OpenMode.Input)
        Do While Not EOF(FF)
            Temp = LineInput(FF)
            L1 = LCase(Temp)

            'If the End of a Section just read then we are no longer interested in anything following
            If InStr(L1, "[") Then GrabLines = False

            'If the Key just read has the Key we want then get the variables
            If L1 = [KEY] Then GrabLines = True

            If InStr(L1, "[") = 0 And GrabLines Then
                'Grab the value if we find the Variable
                L2 = Variable & "="
                ' The variable must start the line, with no space before "=".
                If InStr(L1, L2) = 1 Then
                    ReadIniValue = Mid(Temp, 1 + Len(L2))   'Grab the value and exit
                    FileClose(FF)
                    Exit Function
                End If
            End If
        Loop
        FileClose(FF)
    End Function
    Public Sub WriteIniValue(ByRef INIpath As String, ByRef PutKey As String, ByRef PutVariable As String, ByRef PutValue As String)

        'DESCRIPTION
        'Writes "Variable=Value" to the specified Key. If necessary creates both Key and Variable.
        'The default operation is to create the Key at the end of the file if it does not exist.
        'If the Key exists then the new varible is added immediately after the Key.
        '                           
        '           PARAMTERS
        'INIpath         (Required)   -- Path of the INI file in which variable is to be written. 
        'Key             (Required)   -- Key in which Variable=Value will be written
        'Variable        (Required)   -- Variable to be written
        'Value           (Required)   -- Value to be written
        ' 
        Dim Temp As String
        Dim Testit As String
        Dim KeyStr As String
        Dim VarStr As String
        ' Positions are Short, so a file longer than 32,767 characters overflows.
        Dim KeyLoc As Short
        Dim NLoc As Short
        Dim VL As Short
        Dim VLoc As Short
        Dim FF As Short

        FF = FreeFile()

        ' The key must sit on its own line. The vbCrLf added before the file text lets a key on
        ' the first line match. For "Default", VL is 2 + 9 + 1 = 12.
        KeyStr = vbCrLf & "[" & LCase(PutKey) & "]" & vbCr
        VL = Len(KeyStr)         'Length of Key, with vbCrLf prepended and vbCr appended
        VarStr = vbLf & LCase(PutVariable) & "="

        FileOpen(FF, INIpath, OpenMode.Binary)
        FileClose(FF)

        SetAttr(INIpath, vbArchive)
        FileOpen(FF, INIpath, OpenMode.Input)
        Temp = InputString(FF, CInt(LOF(FF)))
        ' The trailing "[]" guarantees a next "[" for the last section. It is stripped again
        ' before writing.
        Temp = vbCrLf & Temp & "[]"

        FileClose(FF)

        Testit = LCase(Temp)

        KeyLoc = InStr(Testit, KeyStr)     'Find the first Key location

        If KeyLoc = 0 Then  'If Key does not exist, then add it and the variable at the end of the file
            Temp = Left(Temp, Len(Temp) - 2)
            ' New sections keep the caller's case, while lookups ignore case.
            Temp = Temp & vbCrLf & vbCrLf & "[" & PutKey & "]" & vbCrLf & PutVariable & "=" & PutValue
            GoTo GoWrite  'Write to file
        End If

        ' KeyLoc points at the vbCr before "[", so Left(Temp, KeyLoc + VL) ends just after the key
        ' line's vbLf.
        NLoc = InStr(KeyLoc + VL, Testit, "[") 'Find start of the next Key
        VLoc = InStr(KeyLoc, Testit, VarStr) 'Find the first variable location

        ' A VLoc of 0 means not found, and a VLoc beyond NLoc belongs to a later section.
        If VLoc > NLoc Or VLoc < KeyLoc Then
            'The variable does not exist in the Key, so add it immediately after the Key field
            Temp = Left(Temp, Len(Temp) - 2)
            Temp = Left(Temp, KeyLoc + VL) & PutVariable & "=" & PutValue & vbCrLf & Mid(Temp, KeyLoc + VL + 1)
            GoTo GoWrite  'Write to file
        End If

        'It exists in the Key. Delete the existing value and then insert the new one
        Temp = Left(Temp, Len(Temp) - 2)
        NLoc = InStr(VLoc, Temp, vbCr)  'Find the start of the next variable
        If NLoc = 0 Then NLoc = Len(Temp) + 1
        ' Left keeps text up to the vbLf, and the old value is dropped up to the next vbCr.
        Temp = Left(Temp, VLoc) & PutVariable & "=" & PutValue & Mid(Temp, NLoc)

GoWrite:  'Clean up the file, write it, and exit
        ' Drops the added vbCr. The leftover vbLf goes with the trim below.
        Temp = Mid(Temp, 2)
        ' Collapses runs of blank lines to one.
        Do While InStr(Temp, vbCrLf & vbCrLf & vbCrLf)
            Temp = Replace(Temp, vbCrLf & vbCrLf & vbCrLf, vbCrLf & vbCrLf)
        Loop

        ' These two loops strip leading and trailing characters up to vbCr, such as vbLf and tab.
        ' Spaces stay.
        Do Until Right(Temp, 1) > vbCr
            Temp = Left(Temp, Len(Temp) - 1)
        Loop

        Do Until Left(Temp, 1) > vbCr
            Temp = Mid(Temp, 2)
        Loop

        'Write the file
        FileOpen(FF, INIpath, OpenMode.Output)
        ' PrintLine ends the file with CrLf, so a value on the last line still has a vbCr after it
        ' for the next replace.
        PrintLine(FF, Temp)
        FileClose(FF)

    End Sub
#End Region
#Region "Def Load or Cons Options"
    Function GetDefLoadOpt() As String
        On Error Resume Next
        Dim INIPath As String
        Dim Op As String
        GetDefLoadOpt = ""
        INIPath = My.Application.Info.DirectoryPath & "\dlsetting.ini"
        Op = ReadIniValue(INIPath, "Default", "LoadOpt")
        Op = Trim(Op)
        ' The match is case-sensitive. A missing file, a read error or any other value gives
        ' APPEND.
        If Op <> "DROP" And Op <> "DELETE" And Op <> "APPEND" And Op <> "UPSERT" And Op <> "INSERT" Then
            GoTo DefApp
        End If
        GetDefLoadOpt = Op
        Exit Function
DefApp:
        GetDefLoadOpt = "APPEND"
    End Function
    Function GetDefConsOpt() As String
        On Error Resume Next
        Dim Op As String
        Op = My.Settings.ConsOpt
        Op = UCase(Trim(Op))
        If Op = "Y" Then
            GetDefConsOpt = "Y"
        Else
            GetDefConsOpt = "N"
        End If
        ' FoxPro free tables in a directory force N whatever the setting.
        If DDB_Renamed = "FOXPRO" And VFPDirDBC = "DIR" Then
            'Only table flag is allowed while connecting to free tables
            GetDefConsOpt = "N"
        End If
    End Function
    Function GetDefIndOpt() As String
        On Error Resume Next
        Dim Op As String
        Op = My.Settings.IndOpt
        Op = UCase(Trim(Op))
        If Op = "Y" Then
            GetDefIndOpt = "Y"
        Else
            GetDefIndOpt = "N"
        End If
    End Function
    Function GetDefImpDefVal() As String
        On Error Resume Next
        Dim Op As String
        Op = My.Settings.ImpDefVal
        Op = UCase(Trim(Op))
        If Op = "Y" Then
            GetDefImpDefVal = "Y"
        Else
            GetDefImpDefVal = "N"
        End If
    End Function
    ''' <summary>
    ''' With DLR True the scheduled session's values are used, otherwise the user settings. The
    ''' getters below follow this rule with no fallback.
    ''' </summary>
    Function GetMSSQL_Bulk() As String
        If DLR = True Then
            GetMSSQL_Bulk = RunScheduleSession.MSSQL_BulkMode
        Else
            GetMSSQL_Bulk = My.Settings.MSSQL_Bulk
        End If
    End Function
    Function GetMSSQL_CodePage() As String
        If DLR = True Then
            GetMSSQL_CodePage = RunScheduleSession.MSSQL_CodePage
        Else
            GetMSSQL_CodePage = My.Settings.MSSQL_CodePage
        End If
    End Function
    Function GetMSSQL_WorkDir() As String
        If DLR = True Then
            GetMSSQL_WorkDir = RunScheduleSession.MSSQL_WorkDir
        Else
            GetMSSQL_WorkDir = My.Settings.MSSQL_WorkDir
        End If
    End Function
    Function GetMySQL_Bulk() As String
        If DLR = True Then
            GetMySQL_Bulk = RunScheduleSession.MySQL_BulkMode
        Else
            GetMySQL_Bulk = My.Settings.MySQL_Bulk
        End If
    End Function
    Function GetDLRowBatchSize() As Integer
        If DLR = True Then
            GetDLRowBatchSize = RunScheduleSession.DLR_DLRowBatchSize
        Else
            GetDLRowBatchSize = My.Settings.DLRowBatchSize
        End If
    End Function
    Function GetCmdTimeout() As Integer
        If DLR = True Then
            GetCmdTimeout = RunScheduleSession.DLR_DefTimeOut
        Else
            GetCmdTimeout = My.Settings.DefTimeout
        End If
    End Function
#End Region
End Module
