''' <summary>
''' Turns the text of a MySQL view definition into SQL Server syntax through a fixed chain of string
''' passes. MysqlToMSSQLView makes direct keyword and date-function swaps, then feeds the text
''' through private passes in a set order. Most passes find a function name, take its bracketed
''' argument span from Ora_to_MySQL_View.GetDeCode, and rebuild that span. They splice the result
''' between the untouched text before and after it. Every search upper-cases the text so case does
''' not matter, and resumes one character past the last hit in the rewritten text. The order is
''' load-bearing: CONVERT becomes CAST before later passes emit their own CONVERT calls, intervals
''' become DateAdd before DATE_FORMAT is split, and the hashed-name restore runs last.
''' </summary>
Module mysql_to_mssql_view
    Public Function MysqlToMSSQLView(ByVal MySQLViewTxtArg As String) As String
        ' Null or empty input comes back as it is, so the passes below always get text with at
        ' least one character.
        If String.IsNullOrEmpty(MySQLViewTxtArg) Then Return MySQLViewTxtArg
        Dim MySQLViewTxt As String = MySQLViewTxtArg
        Dim NewFKTxt As String = ""
        Dim Elem As String = ""
        Dim Name As String = ""
        Dim PName As String = ""
        Dim _NewPos As Integer = 0

        Ora_to_MySQL_View.ChangeFuncNameToHash(MySQLViewTxt, "convert")

        ' The ToUpper check and CompareMethod.Text both ignore case, and the count of 1 replaces
        ' only the first occurrence, so "create or replace view v" becomes "CREATE VIEW v".
        If InStr(MySQLViewTxt.ToUpper, "CREATE OR REPLACE VIEW") > 0 Then
            MySQLViewTxt = Replace(MySQLViewTxt, "CREATE OR REPLACE VIEW", "CREATE VIEW", 1, 1, CompareMethod.Text)
        End If

        ' All IFNULL( calls in any case become ISNULL(, which takes the same two arguments.
        MySQLViewTxt = Replace(MySQLViewTxt, "IFNULL(", "ISNULL(", 1, -1, CompareMethod.Text)
        ' MySQL backtick-quoted identifiers become double-quoted ones, so `order` turns into
        ' "order".
        MySQLViewTxt = Replace(MySQLViewTxt, "`", """")
        MySQLViewTxt = Replace(MySQLViewTxt, "`", """")

        ' Each of these date swaps is guarded and case-insensitive, and each replaces every
        ' occurrence. CURDATE(), CURRENT_DATE() and CURRENT_TIME() all become GETDATE(), so they
        ' yield a full date and time.
        If InStr(MySQLViewTxt.ToUpper, "NOW()") > 0 Then
            MySQLViewTxt = Replace(MySQLViewTxt, "NOW()", "GETDATE()", 1, -1, CompareMethod.Text)
        End If

        If InStr(MySQLViewTxt.ToUpper, "CURDATE()") > 0 Then
            MySQLViewTxt = Replace(MySQLViewTxt, "CURDATE()", "GETDATE()", 1, -1, CompareMethod.Text)
        End If

        If InStr(MySQLViewTxt.ToUpper, "CURRENT_DATE()") > 0 Then
            MySQLViewTxt = Replace(MySQLViewTxt, "CURRENT_DATE()", "GETDATE()", 1, -1, CompareMethod.Text)
        End If

        If InStr(MySQLViewTxt.ToUpper, "CURRENT_TIME()") > 0 Then
            MySQLViewTxt = Replace(MySQLViewTxt, "CURRENT_TIME()", "GETDATE()", 1, -1, CompareMethod.Text)
        End If

        If InStr(MySQLViewTxt.ToUpper, "UTC_TIMESTAMP()") > 0 Then
            MySQLViewTxt = Replace(MySQLViewTxt, "UTC_TIMESTAMP()", "getutcdate()", 1, -1, CompareMethod.Text)
        End If

        ' From here on every pass works on NewFKTxt; MySQLViewTxt is not read again.
        NewFKTxt = MySQLViewTxt

        ' This runs before DateFormat2DateName, which emits CONVERT(VarChar(2),x,101). If it ran
        ' later, that call would also be reshaped into a CAST.
        NewFKTxt = Convert2Cast(NewFKTxt)

        ' DATENAME returns text, so these parts come back as strings. DAY and SECOND must start a
        ' word, so WEEKDAY, LAST_DAY and MICROSECOND keep their names.
        NewFKTxt = Text.RegularExpressions.Regex.Replace(NewFKTxt, "\bDAY\(", "DATENAME(d,", Text.RegularExpressions.RegexOptions.IgnoreCase)
        ' The plain Replace is safe here because the DAY( regex above needs "DAY(" directly after
        ' a word boundary, so "DAYOFYEAR(d)" reaches this line intact and becomes
        ' "DATENAME(dy,d)".
        NewFKTxt = Replace(NewFKTxt, "DAYOFYEAR(", "DATENAME(dy,", 1, -1, CompareMethod.Text)
        NewFKTxt = Replace(NewFKTxt, "DAYNAME(", "DATENAME(dw,", 1, -1, CompareMethod.Text)
        NewFKTxt = Replace(NewFKTxt, "HOUR(", "DATENAME(hh,", 1, -1, CompareMethod.Text)
        NewFKTxt = Replace(NewFKTxt, "MINUTE(", "DATENAME(mi,", 1, -1, CompareMethod.Text)
        NewFKTxt = Text.RegularExpressions.Regex.Replace(NewFKTxt, "\bSECOND\(", "DATENAME(ss,", Text.RegularExpressions.RegexOptions.IgnoreCase)

        ' Intervals are rewritten before DATE_FORMAT is handled. A date argument such as "d +
        ' INTERVAL 1 DAY" is then already a DateAdd call when DATE_FORMAT splits on its first
        ' comma outside brackets.
        NewFKTxt = Interval2DateAdd(NewFKTxt)
        NewFKTxt = DateFormat2DateName(NewFKTxt)
        NewFKTxt = STR_To_Date2CAST(NewFKTxt)

        ' The arguments stay in place; both functions take the unit first, then the start and end
        ' values.
        NewFKTxt = Replace(NewFKTxt, "TIMESTAMPDIFF", "DATEDIFF", 1, -1, CompareMethod.Text)

        NewFKTxt = ConcatToExpr(NewFKTxt)

        NewFKTxt = RemoveMySQLLimit(NewFKTxt)

        NewFKTxt = RemoveJoinCommasForMSSQL(NewFKTxt)

        ' Restores "c#onvert" in any case, keeping the letters' case. It
        ' must stay the last pass, because "c#onvert(" is not matched by the CONVERT( search in
        ' Convert2Cast.
        NewFKTxt = Ora_to_MySQL_View.RestoreHashedName(NewFKTxt, "c#onvert")
        Return NewFKTxt
    End Function

    ''' <summary>
    ''' Matches " CONCAT(" with a leading space, which is kept; a CONCAT( right after "(" or ","
    ''' (as MySQL writes a view) gets one first. A CONCAT at the very start of the text, or in
    ''' GROUP_CONCAT, is left alone.
    ''' </summary>
    Public Function ConcatToExpr(ByVal Txt As String) As String
        Dim _OldPos As Integer = 0
        Dim _NewPos As Integer = 0

        Dim _SelPart As String = ""

        _OldPos = 0
        _NewPos = 0

        Dim LEftTxt As String = ""
        Dim RightText As String = ""

        '--------------------------------- Loop for Concat ----------------------------------
        Dim Elem As String = ""
        Dim _CallOldPos As Integer = 0

        ' A lookbehind adds the space that the " CONCAT(" search below needs. "(CONCAT(a,b)"
        ' becomes "( CONCAT(a,b)", while "GROUP_CONCAT(" has neither comma nor bracket before
        ' CONCAT and is untouched.
        Txt = Text.RegularExpressions.Regex.Replace(Txt, "(?<=[,(])CONCAT\(", " CONCAT(", Text.RegularExpressions.RegexOptions.IgnoreCase)
        _OldPos = InStr(Txt.ToUpper, " CONCAT(")
        Do While _OldPos > 0

            '--------------------------------- Concat Making --> str1 + str 2 -----------------------
            If _OldPos > 0 Then
                ' _CallOldPos points at the leading space. Mid(Txt, 1, _CallOldPos) below
                ' therefore keeps that space, and the CONCAT word is dropped.
                _CallOldPos = _OldPos
                ' The code uses _NewPos as the last character of the call, keeping the text from
                ' _NewPos + 1 onward.
                Elem = Ora_to_MySQL_View.GetDeCode(Txt, " CONCAT", _NewPos)

            End If
            '-------------------------------------------------------------------------------------

            If Left(Elem, 1) = "(" Then Elem = Mid(Elem, 2, Len(Elem))
            If Right(Elem, 1) = ")" Then Elem = Mid(Elem, 1, Len(Elem) - 1)

            Dim Ind As Integer = 0
            ' Each comma that WithinQuotes reports as outside quotes becomes "+", and every other
            ' character is copied. "a,'x,y'" gives "a+'x,y'".
            For Ind = 1 To Len(Elem)
                If (Mid(Elem, Ind, 1) = ",") And (Ora_to_MySQL_View.WithinQuotes(Elem, Ind) = "No") Then
                    _SelPart = _SelPart & "+"
                Else
                    _SelPart = _SelPart & Mid(Elem, Ind, 1)
                End If
            Next

            Elem = _SelPart
            _SelPart = ""

            LEftTxt = ""
            RightText = ""

            ' Worked example: in "SELECT CONCAT(a,b) x" the space sits at position 7. The left
            ' part is "SELECT " and the elements give "a+b", so the text becomes "SELECT a+b x"
            ' with no brackets around the sum.
            LEftTxt = Mid(Txt, 1, _CallOldPos)
            RightText = Mid(Txt, _NewPos + 1, Len(Txt))

            Txt = LEftTxt & Elem & RightText

            ' The search restarts just past the old hit in the new text. A CONCAT that was nested
            ' inside the replaced span, now after the rebuilt text, is still found and rewritten
            ' on a later turn.
            _OldPos = _OldPos + 1
            _OldPos = InStr(_OldPos, Txt.ToUpper, " CONCAT(")
        Loop

        ConcatToExpr = Txt
    End Function

    Private Function Convert2Cast(ByVal Txt As String) As String
        Dim _OldPos As Integer = 0
        Dim _NewPos As Integer = 0

        Dim ElemName As String = ""
        Dim LastPosition As Integer = 0

        _OldPos = 0
        _NewPos = 0

        ' Only CONVERT calls present at this point are reshaped. The first argument is read as the
        ' type and the rest as the value, so "CONVERT(int,x)" becomes "CAST(x AS int)".
        _OldPos = InStr(Txt.ToUpper, "CONVERT(")
        Do While _OldPos > 0

            If _OldPos > 0 Then
                LastPosition = _OldPos
                ElemName = Ora_to_MySQL_View.GetDeCode(Txt, "CONVERT", _NewPos)
            End If

            Dim FType As String = GetMSSQLTypeInConvertFunction(ElemName)
            ' The check ignores case, so MONEY or Money also becomes "Decimal" in the CAST.
            If FType.ToLower = "money" Then FType = "Decimal"

            ElemName = GetMSSQLColInConvertFunction(ElemName)

            ElemName = "CAST(" & ElemName & " AS " & FType & ")"

            Dim LEftTxt As String = ""
            Dim RightText As String = ""

            ' LastPosition - 1 stops before the C of CONVERT, so the whole call, name included, is
            ' replaced by the CAST.
            LEftTxt = Mid(Txt, 1, LastPosition - 1)
            RightText = Mid(Txt, _NewPos + 1, Len(Txt))

            Txt = LEftTxt & ElemName & RightText

            _OldPos = _OldPos + 1
            _OldPos = InStr(_OldPos, Txt.ToUpper, "CONVERT(")
        Loop

        Return Txt
    End Function

    ''' <summary>
    ''' Strips one outer bracket at each end, then returns everything after the first comma.
    ''' "(int,a+b)" gives "a+b", and text with no comma gives "".
    ''' </summary>
    Private Function GetMSSQLColInConvertFunction(ByVal Txt As String) As String
        Dim ColName As String = ""

        Dim _NewPos As Integer = 0
        If Mid(Txt, 1, 1) = "(" Then Txt = Mid(Txt, 2, Len(Txt))
        If Right(Txt, 1) = ")" Then Txt = Mid(Txt, 1, Len(Txt) - 1)

        _NewPos = InStr(Txt, ",")
        If _NewPos > 0 Then ColName = Mid(Txt, _NewPos + 1, Len(Txt))

        Return ColName
    End Function

    ''' <summary>
    ''' Mirror of the column helper: returns the text before the first comma after the brackets are
    ''' stripped. "(int,a+b)" gives "int", and no comma gives "".
    ''' </summary>
    Private Function GetMSSQLTypeInConvertFunction(ByVal Txt As String) As String
        Dim FType As String = ""

        Dim _NewPos As Integer = 0
        If Mid(Txt, 1, 1) = "(" Then Txt = Mid(Txt, 2, Len(Txt))
        If Right(Txt, 1) = ")" Then Txt = Mid(Txt, 1, Len(Txt) - 1)

        _NewPos = InStr(Txt, ",")
        If _NewPos > 0 Then FType = Mid(Txt, 1, _NewPos - 1)

        Return FType
    End Function

    ''' <summary>
    ''' Rewrites "&lt;col&gt; +/- INTERVAL &lt;value&gt; &lt;unit&gt;" as DateAdd(unit, value, col).
    ''' For example, "d - INTERVAL 3 MONTH" gives "DateAdd(MONTH,-3,d)". The column is only the
    ''' single token before the sign, back to a blank, or to a comma or "(" outside its own
    ''' brackets; that character and the one after the unit are kept.
    ''' </summary>
    Private Function Interval2DateAdd(ByVal Txt As String) As String
        Dim DateAddValue As String = ""
        Dim Pos As Integer = 0

        Dim ColName As String = ""
        Dim IntervalVal As String = ""
        Dim IntervalType As String = ""
        Dim ExprPos As Integer = 0

        Dim _OldPos As Integer = 0
        Dim _NewPos As Integer = 0

        Dim SignExpr As String = ""

        _OldPos = 0
        _NewPos = 0
        _OldPos = InStr(Txt.ToUpper, "INTERVAL")
        Do While _OldPos > 0
            If _OldPos > 0 Then

                ColName = ""
                IntervalType = ""
                IntervalVal = ""

                Pos = _OldPos

                ' Scans back from INTERVAL to the nearest "+" or "-". Pos moves to the sign, and
                ' SignExpr records which one it is.
                For Ind As Integer = _OldPos - 1 To 1 Step -1
                    If (Mid(Txt, Ind, 1) = "+") Or (Mid(Txt, Ind, 1) = "-") Then
                        Pos = Ind
                        SignExpr = Mid(Txt, Ind, 1)
                        Exit For
                    End If
                Next

                ' Skips blanks before the sign, then gathers the column backwards. A comma or "("
                ' ends it only while the gathered text holds as many "(" as ")". In "f(x,DATE(d) +
                ' INTERVAL 1 DAY)", ColName becomes "DATE(d)" and stops at the comma.
                For IndCol As Integer = Pos - 1 To 1 Step -1
                    If (Mid(Txt, IndCol, 1) = " ") Or (Mid(Txt, IndCol, 1) = vbCrLf) Or (Mid(Txt, IndCol, 1) = vbLf) Or (Mid(Txt, IndCol, 1) = vbCr) Then
                    Else
                        For IndColP As Integer = IndCol To 1 Step -1
                            If (Mid(Txt, IndColP, 1) = " ") Or (Mid(Txt, IndColP, 1) = vbCrLf) Or (Mid(Txt, IndColP, 1) = vbLf) Or (Mid(Txt, IndColP, 1) = vbCr) Or (InStr(",(", Mid(Txt, IndColP, 1)) > 0 And Len(Replace(ColName, "(", "")) = Len(Replace(ColName, ")", ""))) Then
                                Pos = IndColP
                                Exit For
                            Else
                                ColName = Mid(Txt, IndColP, 1) & ColName
                            End If
                        Next
                        Exit For
                    End If
                Next

                ' _OldPos + 9 is the first character after "INTERVAL" and one following character.
                ' The value runs to the next blank, and ExprPos is left on that blank, so
                ' "INTERVAL 3 MONTH" gives "3".
                For IndV As Integer = _OldPos + 9 To Len(Txt)
                    If (Mid(Txt, IndV, 1) = " ") Or (Mid(Txt, IndV, 1) = vbCrLf) Or (Mid(Txt, IndV, 1) = vbLf) Or (Mid(Txt, IndV, 1) = vbCr) Then
                    Else
                        For IndP As Integer = IndV To Len(Txt)
                            If (Mid(Txt, IndP, 1) <> " ") And (Mid(Txt, IndP, 1) <> vbCrLf) And (Mid(Txt, IndP, 1) <> vbLf) And (Mid(Txt, IndP, 1) <> vbCr) Then
                                IntervalVal = IntervalVal & Mid(Txt, IndP, 1)
                            Else
                                ExprPos = IndP
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next

                ' The unit ends at a blank, comma or ")", or one past the end of the text (where Mid
                ' gives "", which InStr finds in any string).
                For IndV As Integer = ExprPos To Len(Txt)
                    If (Mid(Txt, IndV, 1) = " ") Or (Mid(Txt, IndV, 1) = vbCrLf) Or (Mid(Txt, IndV, 1) = vbLf) Or (Mid(Txt, IndV, 1) = vbCr) Then
                    Else
                        For IndP As Integer = IndV To Len(Txt) + 1
                            If (Mid(Txt, IndP, 1) <> " ") And (Mid(Txt, IndP, 1) <> vbCrLf) And (Mid(Txt, IndP, 1) <> vbLf) And (Mid(Txt, IndP, 1) <> vbCr) And InStr(",)", Mid(Txt, IndP, 1)) = 0 Then
                                IntervalType = IntervalType & Mid(Txt, IndP, 1)
                            Else
                                ExprPos = IndP
                                Exit For
                            End If
                        Next
                        Exit For
                    End If
                Next
            End If

            ' IIf adds a minus only when the sign was "-". "d + INTERVAL 1 DAY" gives
            ' "DateAdd(DAY,1,d)".
            DateAddValue = "DateAdd(" & IntervalType & "," & IIf(SignExpr = "-", "-", "") & IntervalVal & "," & ColName & ")"

            Dim LEftPos As Integer = 0
            Dim RightPos As Integer = 0

            Dim LEftTxt As String = ""
            Dim RightText As String = ""

            ' Mid(Txt, 1, Pos) keeps the character that ended the column, such as a blank or
            ' comma. RightText starts at ExprPos, so the delimiter after the unit survives.
            LEftTxt = Mid(Txt, 1, Pos)
            RightText = Mid(Txt, ExprPos, Len(Txt))

            Txt = LEftTxt & DateAddValue & RightText

            ' The DateAdd text holds no "INTERVAL", so the next search moves on to the following
            ' interval.
            _OldPos = _OldPos + 1
            _OldPos = InStr(_OldPos, Txt.ToUpper, "INTERVAL")
        Loop

        Return Txt
    End Function

    ''' <summary>
    ''' Maps a single format specifier to DATENAME, or %m to CONVERT(VarChar(2), expr, 101). Any
    ''' other format becomes CONVERT(VarChar(19), expr), which drops the format.
    ''' </summary>
    Private Function DateFormat2DateName(ByVal Txt As String) As String
        Dim _OldPos As Integer = 0
        Dim _NewPos As Integer = 0
        Dim ElemName As String = ""
        Dim LastPosition As Integer = 0

        Dim Part1 As String = ""
        Dim FPart As String = ""
        Dim PPart As String = ""

        _OldPos = 0
        _NewPos = 0

        _OldPos = InStr(Txt.ToUpper, "DATE_FORMAT(")
        Do While _OldPos > 0

            If _OldPos > 0 Then
                LastPosition = _OldPos
                ElemName = Ora_to_MySQL_View.GetDeCode(Txt, "DATE_FORMAT", _NewPos)
            End If

            If Left(ElemName, 1) = "(" Then ElemName = Mid(ElemName, 2, Len(ElemName))
            If Right(ElemName, 1) = ")" Then ElemName = Mid(ElemName, 1, Len(ElemName) - 1)

            Dim PosInDF As Integer = 0

            ' The split comes at the first comma outside brackets, so a date argument such as
            ' DateAdd(day,1,d) stays whole.
            PosInDF = Ora_to_MySQL_View.OuterCommaPos(ElemName)
            If PosInDF > 0 Then
                Part1 = Mid(ElemName, 1, PosInDF - 1)
                PPart = Mid(ElemName, PosInDF + 1, Len(ElemName))
            End If

            ' The match is exact and case-sensitive, quotes included. "'%Y-%m'" falls to
            ' MultipleSymbols, and so does " '%Y'" with a space after the comma.
            If PPart = "'%Y'" Then
                PPart = "yyyy"
            ElseIf PPart = "'%y'" Then
                PPart = "yy"
            ElseIf PPart = "'%M'" Then
                ' %M becomes MONTH, so DATENAME returns the month name. %w and %W both become dw,
                ' which gives the weekday name.
                PPart = "MONTH"
            ElseIf PPart = "'%m'" Then
                PPart = "mm"
            ElseIf PPart = "'%d'" Then
                PPart = "dd"
            ElseIf PPart = "'%e'" Then
                PPart = "d"
            ElseIf PPart = "'%w'" Then
                PPart = "dw"
            ElseIf PPart = "'%W'" Then
                PPart = "dw"
            Else
                PPart = "MultipleSymbols"
            End If

            If PPart = "mm" Then
                ' DATENAME would give the name; style 101 (mm/dd/yyyy) starts with the month number.
                ElemName = "CONVERT(VarChar(2)," & Part1 & ",101)"
            ElseIf PPart <> "MultipleSymbols" Then
                ElemName = "DATENAME(" & PPart & "," & Part1 & ")"
            Else
                ElemName = "CONVERT(VarChar(19)," & Part1 & ")"
            End If

            Dim LEftTxt As String = ""
            Dim RightText As String = ""

            ' LastPosition - 1 drops the DATE_FORMAT word along with its call.
            ' "DATE_FORMAT(d,'%Y')" becomes "DATENAME(yyyy,d)".
            LEftTxt = Mid(Txt, 1, LastPosition - 1)
            RightText = Mid(Txt, _NewPos + 1, Len(Txt))

            Txt = LEftTxt & ElemName & RightText

            _OldPos = _OldPos + 1
            _OldPos = InStr(_OldPos, Txt.ToUpper, "DATE_FORMAT(")
        Loop

        DateFormat2DateName = Txt
    End Function

    Private Function DatePart2Expr(ByVal Txt As String) As String
        Dim _OldPos As Integer = 0
        Dim _NewPos As Integer = 0
        Dim ElemName As String = ""
        Dim LastPosition As Integer = 0

        Dim Part1 As String = ""
        Dim PType As String = ""
        Dim PPart As String = ""

        _OldPos = 0
        _NewPos = 0

        _OldPos = InStr(Txt.ToUpper, "DATEPART(")
        Do While _OldPos > 0

            If _OldPos > 0 Then
                LastPosition = _OldPos
                ElemName = Ora_to_MySQL_View.GetDeCode(Txt, "DATEPART", _NewPos)
            End If

            If Left(ElemName, 1) = "(" Then ElemName = Mid(ElemName, 2, Len(ElemName))
            If Right(ElemName, 1) = ")" Then ElemName = Mid(ElemName, 1, Len(ElemName) - 1)

            Dim PosInDF As Integer = 0

            PosInDF = InStr(ElemName, ",")
            If PosInDF > 0 Then
                PType = Mid(ElemName, 1, PosInDF - 1)
                PPart = Mid(ElemName, PosInDF + 1, Len(ElemName))
            End If

            If PType.ToUpper = "YEAR" Then
                PType = "'%Y'"
            ElseIf PType.ToUpper = "MONTH" Then
                PType = "'%m'"
            ElseIf PType.ToUpper = "DAY" Then
                PType = "'%d'"
            ElseIf PType.ToUpper = "WEEK" Then
                PType = "'%w'"
            ElseIf PType.ToUpper = "WEEKDAY" Then
                PType = "'%W'"
            End If

            ElemName = "DATE_FORMAT(" & PPart & "," & PType & ")"

            Dim LEftTxt As String = ""
            Dim RightText As String = ""

            LEftTxt = Mid(Txt, 1, LastPosition - 1)
            RightText = Mid(Txt, _NewPos + 1, Len(Txt))

            Txt = LEftTxt & ElemName & RightText

            _OldPos = _OldPos + 1
            _OldPos = InStr(_OldPos, Txt.ToUpper, "DATEPART(")
        Loop

        DatePart2Expr = Txt
    End Function

    Private Function STR_To_Date2CAST(ByVal Txt As String) As String
        Dim _OldPos As Integer = 0
        Dim _NewPos As Integer = 0
        Dim ElemName As String = ""
        Dim LastPosition As Integer = 0
        Dim Part1 As String = ""

        _OldPos = 0
        _NewPos = 0

        _OldPos = InStr(Txt.ToUpper, "STR_TO_DATE(")
        Do While _OldPos > 0

            If _OldPos > 0 Then
                LastPosition = _OldPos
                ElemName = Ora_to_MySQL_View.GetDeCode(Txt, "STR_TO_DATE", _NewPos)
            End If

            ' Only the opening bracket is stripped. The closing one would only trail the format
            ' argument, and that argument is discarded.
            If Left(ElemName, 1) = "(" Then ElemName = Mid(ElemName, 2, Len(ElemName))

            ' The first comma outside brackets ends the string argument, as in CONCAT(y,'-01').
            Dim PosInSD As Integer = Ora_to_MySQL_View.OuterCommaPos(ElemName)
            If PosInSD > 0 Then
                Part1 = Mid(ElemName, 1, PosInSD - 1)
            End If

            ' The MySQL format string is dropped, and SQL Server parses the string by its own
            ' rules. "STR_TO_DATE(s,'%Y-%m-%d')" becomes "CAST(s AS DateTime)".
            ElemName = "CAST(" & Part1 & " AS DateTime)"

            Dim LEftTxt As String = ""
            Dim RightText As String = ""

            LEftTxt = Mid(Txt, 1, LastPosition - 1)
            RightText = Mid(Txt, _NewPos + 1, Len(Txt))

            Txt = LEftTxt & ElemName & RightText

            _OldPos = _OldPos + 1
            _OldPos = InStr(_OldPos, Txt.ToUpper, "STR_TO_DATE(")
        Loop

        STR_To_Date2CAST = Txt
    End Function

    ''' <summary>
    ''' The text up to and including the first letter of the first "FROM" is kept unchanged. After
    ''' that point only MySQL's form of a comma join, a plain "JOIN" with no ON before the next
    ''' bracket, becomes a CROSS JOIN; the case is ignored.
    ''' </summary>
    Public Function RemoveJoinCommasForMSSQL(ByVal Txt As String) As String
        Dim _OldPos As Integer = 0
        Dim FromTxt As String = ""
        Dim BodyTxt As String = ""

        _OldPos = 0
        _OldPos = InStr(Txt.ToUpper, "FROM")
        If _OldPos > 0 Then

            ' The split happens right after the F of the first FROM. The body starts at "ROM", so
            ' a JOIN inside the select list before FROM is never touched.
            FromTxt = Mid(Txt, 1, _OldPos)
            BodyTxt = Mid(Txt, _OldPos + 1, Len(Txt))
            ' The lookbehind skips joins that already carry LEFT, RIGHT, INNER, OUTER, CROSS,
            ' NATURAL or FULL, so an existing CROSS JOIN is not doubled. The lookahead keeps "JOIN
            ' b ON a.id=b.id" as it is, while "a JOIN b" becomes "a CROSS JOIN b".
            BodyTxt = Text.RegularExpressions.Regex.Replace(BodyTxt, "(?<!\b(LEFT|RIGHT|INNER|OUTER|CROSS|NATURAL|FULL)\s+)\bJOIN\b(?![^()]*\bON\b)", "CROSS JOIN", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Txt = FromTxt & BodyTxt
        End If

        RemoveJoinCommasForMSSQL = Txt
    End Function
End Module
