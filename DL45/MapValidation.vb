' Checks one proposed column mapping from a source database to a destination database and returns
' an error message, which is empty when no rule fails. ValidateMapping picks a routine from the
' source database setting SDB and passes all eight column arguments on unchanged. A text source
' goes to ValidateTextMapping, which checks rules for the destination setting DDB_Renamed. MappErr
' records the table, column and message for one error, and MapV holds these records.
Partial Module MapValidation

    ' One mapping error: the table and column it was found on and the message reported for it.
    Public Structure MappErr
        Dim TabName As String
        Dim ColName As String
        Dim ErrMsg As String
    End Structure

    ''' <summary>
    ''' Declared with upper bound 0, so MapV starts with exactly one element.
    ''' </summary>
    Public MapV(0) As MapValidation.MappErr

    Public Function ValidateMapping(ByVal SCN As String, ByVal DCN As String, ByVal SDT As String, ByVal DDT As String, _
   ByVal SCW As Long, ByVal DCW As Long, ByVal SDEC As Integer, ByVal DDEC As Integer) As String
        Dim ErrMsg As String = "", DDTC As String = UCase(Trim(DDT))

        ' If SDB matches none of the six values, ErrMsg stays empty and the mapping is reported as
        ' having no error.
        If SDB = "ACCESS" Then
            ErrMsg = AccessSrcMapping(SCN, DCN, SDT, DDT, SCW, DCW, SDEC, DDEC)
        ElseIf SDB = "ORACLE" Then
            ErrMsg = OrclSrcMapping(SCN, DCN, SDT, DDT, SCW, DCW, SDEC, DDEC)
        ElseIf SDB = "FOXPRO" Then
            ErrMsg = FoxproSrcMapping(SCN, DCN, SDT, DDT, SCW, DCW, SDEC, DDEC)
        ElseIf SDB = "MySQL" Then
            ErrMsg = MySqlSrcMapping(SCN, DCN, SDT, DDT, SCW, DCW, SDEC, DDEC)
        ElseIf SDB = "MSSQL" Then
            ErrMsg = MSSQLSrcMapping(SCN, DCN, SDT, DDT, SCW, DCW, SDEC, DDEC)
        ElseIf SDB = "TEXT" Then
            ErrMsg = ValidateTextMapping(SCN, DCN, SDT, DDT, SCW, DCW, SDEC, DDEC)
        End If
        Return ErrMsg
    End Function

    Public Function ValidateTextMapping(ByVal SCN As String, ByVal DCN As String, ByVal SDT As String, ByVal DDT As String, _
        ByVal SDW As Long, ByVal DCW As Long, ByVal SDEC As Integer, ByVal DDEC As Integer) As String
        Dim ErrMsg As String = "", DDTC As String = UCase(Trim(DDT))
        ' Only a FoxPro destination has rules here, so ORACLE and any other destination return an
        ' empty message.
        Select Case DDB_Renamed
            Case "FOXPRO"
                ' The checks stop at the first failure. For example, "CUSTOMER_NAME" has 13
                ' characters, so it fails in a free-table ("DIR") layout before the width and
                ' space checks run.
                If Len(DCN) > 10 And VFPDirDBC = "DIR" Then
                    ErrMsg = DCN & " Col. Name Length must be <= 10 Chars in Free table DBF File"
                ElseIf DDTC = "CHARACTER" And DCW >= 255 Then
                    ErrMsg = "Character Column width must be <= 254 Col:" & DCN
                ElseIf InStr(1, DCN, " ") Then
                    ErrMsg = "No Spaces Allowed in Column Names. Col:" & DCN
                End If
            Case "ORACLE"

        End Select
        Return ErrMsg
    End Function


End Module
