Module mysql_to_oracle_view
    Public Function MysqlToOracleView(MySQLViewTxtArg As String) As String
        ' Nothing must leave here, because every pass below calls ToUpper on the text.
        If String.IsNullOrEmpty(MySQLViewTxtArg) Then
            Return MySQLViewTxtArg
        End If

        Dim sSQLInp As String
        Dim sSQLTxt As String
        Dim sConvertedTxt As String

        sSQLInp = MySQLViewTxtArg

        sSQLTxt = ""
        sConvertedTxt = ""

        Dim sName As String
        Dim sText As String
        Dim sOrderBy As String
        Dim nPos As Integer
        Dim nPos2 As Integer

        sText = ""
        sName = ""
        sOrderBy = ""
        nPos = 0
        nPos2 = 0

        ChangeFuncNameToHash(sSQLInp, "convert")
        sSQLInp = Replace(sSQLInp, "IFNULL(", "NVL(", , , CompareMethod.Text)
        sSQLInp = Replace(sSQLInp, "`", """")
        ' The check upper-cases the text and the replace ignores case, so lower-case now() is
        ' matched too.
        If InStr(sSQLInp.ToUpper(), "NOW()") > 0 Then
            sSQLInp = Replace(sSQLInp, "NOW()", "SYSDATE", , , CompareMethod.Text)
        End If
        If InStr(sSQLInp.ToUpper(), "CURDATE()") > 0 Then
            sSQLInp = Replace(sSQLInp, "CURDATE()", "SYSDATE", , , CompareMethod.Text)
        End If
        If InStr(sSQLInp.ToUpper(), "CURRENT_DATE()") > 0 Then
            sSQLInp = Replace(sSQLInp, "CURRENT_DATE()", "SYSDATE", , , CompareMethod.Text)
        End If
        If InStr(sSQLInp.ToUpper(), "CURRENT_TIME()") > 0 Then
            sSQLInp = Replace(sSQLInp, "CURRENT_TIME()", "SYSDATE", , , CompareMethod.Text)
        End If
        If InStr(sSQLInp.ToUpper(), "UTC_TIMESTAMP()") > 0 Then
            sSQLInp = Replace(sSQLInp, "UTC_TIMESTAMP()", "SYSTIMESTAMP", , , CompareMethod.Text)
        End If

        ' CASE becomes DECODE( only where a space, comma, bracket or line break comes before it
        ' and a space follows it; the compare ignores case. Worked example: " CASE x WHEN 1 THEN
        ' 'a' ELSE 'b' END " becomes " DECODE(x,1,'a','b') ", which follows DECODE's order of
        ' expression, search, result and default.
        ' A searched CASE (CASE WHEN) has no DECODE form, so when the view holds one every CASE
        ' stays as written, which Oracle takes as well.
        If Not Text.RegularExpressions.Regex.IsMatch(sSQLInp, "\bCASE\s+WHEN\b", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            sSQLInp = Replace(sSQLInp, " CASE ", " DECODE(", , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, ",CASE ", ",DECODE(", , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, "(CASE ", "(DECODE(", , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, vbCrLf & "CASE ", vbCrLf & "DECODE(", , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, vbCr & "CASE ", vbCr & "DECODE(", , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, vbLf & "CASE ", vbLf & "DECODE(", , , CompareMethod.Text)
            ' WHEN, THEN and ELSE are turned into commas everywhere in the text, not only inside a
            ' CASE, and each needs a space on both sides.
            sSQLInp = Replace(sSQLInp, " WHEN ", ",", , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, " THEN ", ",", , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, " ELSE ", ",", , , CompareMethod.Text)
            ' END closes the DECODE only when a space, comma or line break follows it.
            sSQLInp = Replace(sSQLInp, " END ", ") ", , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, " END,", "),", , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, " END" & vbCrLf, ")" & vbCrLf, , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, " END" & vbCr, ")" & vbCr, , , CompareMethod.Text)
            sSQLInp = Replace(sSQLInp, " END" & vbLf, ")" & vbLf, , , CompareMethod.Text)
        End If


        sConvertedTxt = sSQLInp

        ' DAY runs first, but its search needs the bracket right after the name, so DAYOFYEAR( and
        ' DAYNAME( are left for their own passes.
        sConvertedTxt = GetOraFunForMySQLDtFun(sConvertedTxt, "DAY")
        sConvertedTxt = GetOraFunForMySQLDtFun(sConvertedTxt, "DAYOFYEAR")
        sConvertedTxt = GetOraFunForMySQLDtFun(sConvertedTxt, "DAYNAME")
        sConvertedTxt = GetOraFunForMySQLDtFun(sConvertedTxt, "HOUR")
        sConvertedTxt = GetOraFunForMySQLDtFun(sConvertedTxt, "MINUTE")
        sConvertedTxt = GetOraFunForMySQLDtFun(sConvertedTxt, "SECOND")

        'TO_CHAR(hiredate,'dd')     DAY
        'TO_CHAR(hiredate,'ddd')    DAYOFYEAR
        'TO_CHAR(hiredate,'Day')    DAYNAME
        'TO_CHAR(hiredate,'HH24')   HOUR
        'TO_CHAR(hiredate,'mi')     MINUTE
        'TO_CHAR(hiredate,'ss')     SECOND

        sConvertedTxt = Interval2AddMonths(sConvertedTxt)

        'MySQL  oracle
        '%e     dd
        '%d     DD
        '%a     Dy
        '%b     Mon
        '%c     MM
        '%M     Month
        '%y     yy
        '%Y     yyyy
        '%H     HH24
        '%h     hh
        '%I     hh
        '%i     mi
        '%s     ss
        sConvertedTxt = DateFormat2ToChar(sConvertedTxt)
        sConvertedTxt = STR_To_Date2ToDate(sConvertedTxt)
        sConvertedTxt = TimeStampDiff2Oracle(sConvertedTxt)
        sConvertedTxt = RemoveMySQLLimit(sConvertedTxt)
        sConvertedTxt = RemoveJoinCommas(sConvertedTxt)
        ' Runs after all other passes, turning "c#onvert" back into "convert".
        sConvertedTxt = RestoreHashedName(sConvertedTxt, "c#onvert")

        Return sConvertedTxt

    End Function

    ''' <summary>
    ''' Rewrites every call of one MySQL date-part function into TO_CHAR(expr,format). FunName must
    ''' be upper case, since it is matched against the upper-cased text.
    ''' </summary>
    Private Function GetOraFunForMySQLDtFun(Txt As String, FunName As String) As String

        Dim nPos As Integer
        Dim sDateFormat As String
        Dim nPos2 As Integer
        Dim nEndPos As Integer
        Dim sFunTxt As String
        Dim sCol As String
        Dim sSQLOrig As String

        Dim sFirstPart As String
        Dim sSecondPart As String

        nPos = 0
        sDateFormat = ""
        nPos2 = 0
        nEndPos = 0
        sFunTxt = ""
        sCol = ""
        sSQLOrig = ""

        sFirstPart = ""
        sSecondPart = ""

        ' The name must start a word, so DAY( inside LAST_DAY( or WEEKDAY(, and SECOND( inside
        ' MICROSECOND(, are not taken for it.
        Dim oFunRx As New Text.RegularExpressions.Regex("\b" & FunName & "\(", Text.RegularExpressions.RegexOptions.IgnoreCase)
        Dim oFun As Text.RegularExpressions.Match = oFunRx.Match(Txt)
        nPos = IIf(oFun.Success, oFun.Index + 1, 0)
        While nPos > 0

            If nPos > 0 Then
                ' if found then get position of end bracket
                nPos2 = nPos
                ' get the sql function text, from the match at nPos on
                sFunTxt = GetFunctionTxt(Mid(Txt, nPos), FunName & "(", nEndPos)
                nEndPos = nEndPos + nPos - 1
            End If

            If Left(sFunTxt, 1) = "(" Then
                sFunTxt = Mid(sFunTxt, 2, Len(sFunTxt))
            End If
            If Right(sFunTxt, 1) = ")" Then
                sFunTxt = Mid(sFunTxt, 1, Len(sFunTxt) - 1)
            End If

            If FunName.ToUpper() = "DAY" Then
                sDateFormat = "'dd'"
            ElseIf FunName.ToUpper() = "DAYOFYEAR" Then
                sDateFormat = "'ddd'"
            ElseIf FunName.ToUpper() = "DAYNAME" Then
                sDateFormat = "'Day'"
            ElseIf FunName.ToUpper() = "HOUR" Then
                sDateFormat = "'HH24'"
            ElseIf FunName.ToUpper() = "MINUTE" Then
                sDateFormat = "'mi'"
            ElseIf FunName.ToUpper() = "SECOND" Then
                sDateFormat = "'ss'"
            End If
            ' Worked example: DAY(hiredate) arrives as "(hiredate)", loses its outer brackets
            ' above and becomes TO_CHAR(hiredate,'dd').
            sFunTxt = "TO_CHAR(" & sFunTxt & "," & sDateFormat & ")"


            Dim sPart As String
            Dim sEndPart As String

            sPart = ""
            sEndPart = ""


            ' break into two pieces
            sFirstPart = Mid(Txt, 1, nPos - 1)
            ' pos2 = pos of end bracket, +1 to jump the end bracket, len = whole rest of text
            sSecondPart = Mid(Txt, nEndPos + 1, Len(Txt))
            ' re-assemble txt adding new string to middle
            Txt = sFirstPart & sFunTxt & sSecondPart

            '  get the current sql text
            ' we loop around and repeat until no more MySQL Date functions are found

            oFun = oFunRx.Match(Txt, nPos)
            nPos = IIf(oFun.Success, oFun.Index + 1, 0)

        End While
        Return Txt

    End Function


    ' grab the function's bracketed contents and the position of its end bracket
    Function GetFunctionTxt(Txt As String, SeekFunName As String, ByRef EndPosition As Integer) As String

        Dim sDecode As String
        Dim nStart As Integer
        Dim nEnd As Integer
        Dim nBracketCount As Integer
        Dim nEndBracketCount As Integer
        Dim sChar As String
        nBracketCount = 0
        nEndBracketCount = 0

        sDecode = ""
        nEnd = 0
        sChar = ""


        ' Worked example: for "SELECT DAY(f(a)) x" and "DAY(" the result is "(f(a))" and
        ' EndPosition is 16, the bracket that brings the counts level at 2 and 2. Brackets inside
        ' quoted strings are counted too.
        If InStr(LCase(Txt), LCase(SeekFunName)) > 0 Then
            ' find position of the function name
            nStart = InStr(LCase(Txt), LCase(SeekFunName))
            ' step through to get contents of the function and brackets
            For ix As Integer = (nStart + IIf(Right(SeekFunName, 1) = "(", Len(SeekFunName) - 1, Len(SeekFunName))) To Len(Txt)
                ' read 1 char at a time
                sChar = Mid(Txt, ix, 1)
                ' increment bracket count
                If sChar = "(" Then
                    nBracketCount = nBracketCount + 1
                    sDecode = sDecode & sChar
                ElseIf sChar = ")" Then
                    nEndBracketCount = nEndBracketCount + 1
                    sDecode = sDecode & sChar
                    ' if start bracket count = end bracket count then we have a finished set
                    If nBracketCount = nEndBracketCount Then
                        nEnd = ix
                        Exit For ' exit loop if we found finished condition (first outer set of brackets)
                    End If

                Else
                    sDecode = sDecode & sChar
                End If
            Next
        End If

        ' EndPosition stays 0 when the name is not found or the closing bracket never comes.
        ' Callers cut the text at this position, so the brackets must balance.
        EndPosition = nEnd
        Return sDecode

    End Function

    ''' <summary>
    ''' Commas outside quotes, as judged by WithinQuotes, become "+" and the outer brackets are
    ''' dropped, so CONCAT(a,'x,y',b) turns into a+'x,y'+b.
    ''' </summary>
    Function ConcatToExpr(Txt As String) As String

        Dim nPos As Integer
        Dim sDecode As String
        Dim nPos2 As Integer
        Dim nEndPos As Integer
        Dim sFunTxt As String
        Dim sCol As String
        Dim sSQLOrig As String

        Dim sFirstPart As String
        Dim sSecondPart As String

        nPos = 0
        sDecode = ""
        nPos2 = 0
        nEndPos = 0
        sFunTxt = ""
        sCol = ""
        sSQLOrig = ""

        sFirstPart = ""
        sSecondPart = ""

        nPos = InStr(Txt.ToUpper(), "CONCAT(")
        While nPos > 0

            If nPos > 0 Then
                ' if found then get position of end bracket
                nPos2 = nPos
                ' get the sql function text
                sFunTxt = GetDeCode(Txt, "CONCAT", nEndPos)
            End If
            If Left(sFunTxt, 1) = "(" Then
                sFunTxt = Mid(sFunTxt, 2, Len(sFunTxt))
            End If
            If Right(sFunTxt, 1) = ")" Then
                sFunTxt = Mid(sFunTxt, 1, Len(sFunTxt) - 1)
            End If

            sDecode = ""
            For nn As Integer = 1 To Len(sFunTxt)
                ' if there is a , then does it have quotes around it ?

                If Mid(sFunTxt, nn, 1) = "," And WithinQuotes(sFunTxt, nn) = "No" Then
                    ' no quotes so it must be a concat
                    sDecode = sDecode & "+"
                Else
                    ' there are quotes so ignore , and keep char
                    sDecode = sDecode & Mid(sFunTxt, nn, 1)
                End If

            Next

            sFunTxt = sDecode


            Dim sPart As String
            Dim sEndPart As String

            sPart = ""
            sEndPart = ""


            ' break into two pieces
            sFirstPart = Mid(Txt, 1, nPos - 1)
            ' pos2 = pos of end bracket, +1 to jump the end bracket, len = whole rest of text
            sSecondPart = Mid(Txt, nEndPos + 1, Len(Txt))
            ' re-assemble txt adding new string to middle
            Txt = sFirstPart & sFunTxt & sSecondPart

            '  get the current sql text
            ' we loop around and repeat until no more CONCAT functions are found

            nPos = InStr(nPos + 1, Txt.ToUpper(), "CONCAT(")

        End While

        Return Txt
    End Function

    Private Function Convert2Cast(Txt As String) As String
        Dim nPos As Integer
        Dim nPos2 As Integer
        Dim nEndPos As Integer
        Dim sFunTxt As String
        Dim sType As String

        nPos = 0
        nPos2 = 0
        nEndPos = 0
        sFunTxt = ""
        sType = ""

        nPos = InStr(Txt.ToUpper(), "CONVERT(")
        While nPos > 0

            If nPos > 0 Then
                ' if found then get position of end bracket
                nPos2 = nPos
                ' get the sql function text
                sFunTxt = GetDeCode(Txt, "CONVERT", nEndPos)
            End If
            sType = GetMSSQLTypeInConvertFunction(sFunTxt)
            If sType.ToLower() = "money" Then
                sType = "Decimal"
            End If
            sFunTxt = GetMSSQLColInConvertFunction(sFunTxt)
            sFunTxt = "CAST(" & sFunTxt & " AS " & sType & ")"


            Dim sFirstPart As String
            Dim sSecondPart As String

            sFirstPart = ""
            sSecondPart = ""

            ' break into two pieces
            sFirstPart = Mid(Txt, 1, nPos - 1)
            ' pos2 = pos of end bracket, +1 to jump the end bracket, len = whole rest of text
            sSecondPart = Mid(Txt, nEndPos + 1, Len(Txt))
            ' re-assemble txt adding new string to middle
            Txt = sFirstPart & sFunTxt & sSecondPart

            '  get the current sql text
            ' we loop around and repeat until no more CONVERT functions are found

            nPos = InStr(nPos + 1, Txt.ToUpper(), "CONVERT(")
        End While


        Return Txt

    End Function

    Private Function GetMSSQLColInConvertFunction(Txt As String) As String
        Dim sCol As String
        Dim nNextComma As Integer
        sCol = ""
        nNextComma = 0

        If Mid(Txt, 1, 1) = "(" Then
            Txt = Mid(Txt, 2, Len(Txt))
        End If
        If Right(Txt, 1) = ")" Then
            Txt = Mid(Txt, 1, Len(Txt) - 1)
        End If
        nNextComma = InStr(Txt, ",")
        If nNextComma > 0 Then
            sCol = Mid(Txt, nNextComma + 1, Len(Txt))
        End If
        Return sCol
    End Function

    Private Function GetMSSQLTypeInConvertFunction(Txt As String) As String
        Dim sType As String
        Dim nNextComma As Integer
        sType = ""
        nNextComma = 0

        If Mid(Txt, 1, 1) = "(" Then
            Txt = Mid(Txt, 2, Len(Txt))
        End If
        If Right(Txt, 1) = ")" Then
            Txt = Mid(Txt, 1, Len(Txt) - 1)
        End If
        nNextComma = InStr(Txt, ",")
        If nNextComma > 0 Then
            sType = Mid(Txt, 1, nNextComma - 1)
        End If
        Return sType
    End Function

    ''' <summary>
    ''' Rewrites each "operand +/- INTERVAL amount unit" into Oracle date arithmetic. MONTH and YEAR
    ''' go through ADD_MONTHS, with YEAR multiplied by 12.
    ''' </summary>
    Private Function Interval2AddMonths(Txt As String) As String
        Dim nPos As Integer
        Dim nPos2 As Integer
        Dim sDateDayThing As String
        Dim sPreSignThing As String
        Dim sDateAmtThing As String
        Dim sDateTypeThing As String
        Dim sPostSignThing As String

        Dim nFinish As Integer
        Dim sDecode As String
        Dim sWorking As String
        Dim sTopPart As String
        Dim sSecondPart As String
        Dim sTemp As String
        Dim nStart As Integer
        Dim sNewString As String

        nPos = 0
        nPos2 = 0
        sDateDayThing = ""
        sPreSignThing = ""
        sDateAmtThing = ""
        sDateTypeThing = ""
        sPostSignThing = ""
        nFinish = 0
        sDecode = ""
        sWorking = ""
        sTopPart = ""
        sSecondPart = ""
        sTemp = ""
        nStart = 0
        sNewString = ""

        nPos = InStr(Txt.ToUpper(), "INTERVAL")
        While nPos > 0

            If nPos > 0 Then
                sPreSignThing = ""
                sDateTypeThing = ""
                sDateAmtThing = ""
                nStart = nPos

                ' The sign is the nearest "+" or "-" before INTERVAL. If none is found, nStart
                ' stays on INTERVAL itself.
                For ix As Integer = (nPos - 1) To 1 Step -1
                    If Mid(Txt, ix, 1) = "+" Or Mid(Txt, ix, 1) = "-" Then
                        nStart = ix
                        sPostSignThing = Mid(Txt, ix, 1)
                        Exit For
                    End If
                Next

                ' The date operand is the single run of characters before the sign back to a
                ' blank, or to a comma or "(" outside its own brackets. nStart ends on that
                ' character, which is kept.
                For ix As Integer = (nStart - 1) To 1 Step -1
                    If Not (Mid(Txt, ix, 1) = " " Or Mid(Txt, ix, 1) = vbCrLf Or Mid(Txt, ix, 1) = vbLf Or Mid(Txt, ix, 1) = vbCr) Then
                        For iy As Integer = ix To 1 Step -1

                            If Mid(Txt, iy, 1) = " " Or Mid(Txt, iy, 1) = vbCrLf Or Mid(Txt, iy, 1) = vbLf Or Mid(Txt, iy, 1) = vbCr Or (InStr(",(", Mid(Txt, iy, 1)) > 0 And Len(Replace(sPreSignThing, "(", "")) = Len(Replace(sPreSignThing, ")", ""))) Then
                                nStart = iy
                                Exit For

                            End If
                            sPreSignThing = Mid(Txt, iy, 1) & sPreSignThing
                        Next
                        Exit For

                    End If
                Next

                ' "INTERVAL" is 8 characters, so nPos + 8 is the separator after it and the amount
                ' scan starts one further on. The amount is the next non-blank word, and nFinish
                ' marks the blank that ends it.
                For ix As Integer = (nPos + 9) To Len(Txt)
                    If Not (Mid(Txt, ix, 1) = " " Or Mid(Txt, ix, 1) = vbCrLf Or Mid(Txt, ix, 1) = vbLf Or Mid(Txt, ix, 1) = vbCr) Then
                        For ix2 As Integer = ix To Len(Txt)
                            If Not (Mid(Txt, ix2, 1) = " " Or Mid(Txt, ix2, 1) = vbCrLf Or Mid(Txt, ix2, 1) = vbLf Or Mid(Txt, ix2, 1) = vbCr) Then
                                sDateAmtThing = sDateAmtThing & Mid(Txt, ix2, 1)

                            Else
                                nFinish = ix2
                                Exit For

                            End If

                        Next
                        Exit For

                    End If
                Next

                ' The unit is the word after the amount. nFinish moves to the blank, comma or
                ' bracket after it, which is kept, or one past the end of the text (where Mid gives
                ' "", which InStr finds in any string).
                For ix As Integer = nFinish To Len(Txt)

                    If Not (Mid(Txt, ix, 1) = " " Or Mid(Txt, ix, 1) = vbCrLf Or Mid(Txt, ix, 1) = vbLf Or Mid(Txt, ix, 1) = vbCr) Then
                        For ix2 As Integer = ix To Len(Txt) + 1

                            If Not Mid(Txt, ix2, 1) = " " And Not Mid(Txt, ix2, 1) = vbCrLf And Not Mid(Txt, ix2, 1) = vbLf And Not Mid(Txt, ix2, 1) = vbCr And InStr(",)", Mid(Txt, ix2, 1)) = 0 Then
                                sDateTypeThing = sDateTypeThing & Mid(Txt, ix2, 1)

                            Else
                                nFinish = ix2
                                Exit For

                            End If

                        Next

                        Exit For

                    End If

                Next

            End If

            ' Worked example: for "hiredate - INTERVAL 2 YEAR" the parts are hiredate, -, 2 and
            ' YEAR, giving ADD_MONTHS(hiredate,-2*12).
            If sDateTypeThing.ToUpper() = "MONTH" Then
                sNewString = "ADD_MONTHS(" & sPreSignThing & ","
                sNewString = sNewString & IIf(sPostSignThing = "-", "-", "") & sDateAmtThing & ")"

            ElseIf sDateTypeThing.ToUpper() = "YEAR" Then
                sNewString = "ADD_MONTHS(" & sPreSignThing & ","
                sNewString = sNewString & IIf(sPostSignThing = "-", "-", "") & sDateAmtThing & "*12)"


            ElseIf sDateTypeThing.ToUpper() = "DAY" Then
                ' DAY and every other unit become plain date arithmetic with the amount.
                sNewString = sPreSignThing & IIf(sPostSignThing = "-", "-", "+")
                sNewString = sNewString & sDateAmtThing

            Else
                sNewString = sPreSignThing & IIf(sPostSignThing = "-", "-", "+")
                sNewString = sNewString & sDateAmtThing
            End If

            ' break into two pieces
            sTopPart = Mid(Txt, 1, nStart)
            ' nFinish = the character after the interval type, len = whole rest of text
            sSecondPart = Mid(Txt, nFinish, Len(Txt))
            ' re-assemble txt adding new string to middle
            Txt = sTopPart & sNewString & sSecondPart

            ' we loop around and repeat until no more MySQL INTERVAL expressions are found

            nPos = InStr(nPos + 1, Txt.ToUpper(), "INTERVAL")

        End While

        Return Txt

    End Function


    Private Function DateFormat2ToChar(Txt As String) As String

        Dim nPos As Integer
        Dim sDecode As String
        Dim nEndPos As Integer
        Dim nEndPos2 As Integer
        Dim sFunTxt As String

        nPos = 0
        sDecode = ""
        nEndPos = 0
        nEndPos2 = 0
        sFunTxt = ""

        nPos = InStr(Txt.ToUpper(), "DATE_FORMAT(")
        While nPos > 0

            If nPos > 0 Then
                ' if found then get position of end bracket
                nEndPos = nPos
                ' get the sql function text
                sFunTxt = GetDeCode(Txt, "DATE_FORMAT", nEndPos2)
            End If

            ' if the function text contains a ' then convert it to oracle
            ' else if there is a field in 2nd param then return orig text
            If InStr(sFunTxt, "'") > 0 Then
                ' Only calls whose text holds a quote are rewritten; the others stay as they are.
                ' TO_CHAR is put straight in front, so sFunTxt must still carry its brackets.
                ' Worked example: DATE_FORMAT(d,'%d/%c/%Y') becomes TO_CHAR(d,'DD/MM/yyyy').
                sFunTxt = ConvertDateSymbolsMySQL2Ora(sFunTxt)
                sFunTxt = "TO_CHAR" & sFunTxt

                Dim nPos3 As Integer
                Dim nEndPos3 As Integer
                Dim sFirstPart As String
                Dim sSecondPart As String

                ' The span replaced starts at nEndPos, the match position, and ends at nEndPos2 as
                ' set by GetDeCode.
                nPos3 = 0
                nEndPos3 = 0
                sFirstPart = ""
                sSecondPart = ""

                ' break into two pieces
                sFirstPart = Mid(Txt, 1, nEndPos - 1)
                ' pos2 = pos of end bracket, +1 to jump the end bracket, len = whole rest of text
                sSecondPart = Mid(Txt, nEndPos2 + 1, Len(Txt))
                ' re-assemble txt adding new string to middle
                Txt = sFirstPart & sFunTxt & sSecondPart


            End If

            '  get the current sql text
            ' we loop around and repeat until no more MySQL DATE_FORMAT functions are found

            nPos = InStr(nPos + 1, Txt.ToUpper(), "DATE_FORMAT(")


        End While

        Return Txt

    End Function

    Private Function ConvertDateSymbolsMySQL2Ora(FunTxt As String) As String
        ' Oracle MySQL
        'yy	%y
        'yyyy	%Y
        'mm	%c
        'mon	%b
        'month	%M
        'dd	%d
        '%e
        'day	%a
        'dd	%d
        '%d 

        FunTxt = Replace(FunTxt, "%e", "dd", , , CompareMethod.Binary)
        ' The binary compare keeps case apart, so %y and %Y, %h and %H, %i and %I, and %s and %S
        ' each map on their own. No replacement leaves a "%" behind, so no later line can rewrite
        ' an earlier result and the order of these lines does not matter. The whole call text is
        ' scanned, the first argument included.
        FunTxt = Replace(FunTxt, "%d", "DD", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%a", "Dy", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%b", "Mon", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%c", "MM", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%m", "MM", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%M", "Month", , , CompareMethod.Binary)

        FunTxt = Replace(FunTxt, "%y", "yy", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%Y", "yyyy", , , CompareMethod.Binary)

        FunTxt = Replace(FunTxt, "%H", "HH24", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%h", "hh", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%I", "hh", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%i", "mi", , , CompareMethod.Binary)
        FunTxt = Replace(FunTxt, "%s", "ss", , , CompareMethod.Binary)

        FunTxt = Replace(FunTxt, "%S", "SS", , , CompareMethod.Binary)
        Return FunTxt
    End Function


    Private Function TimeStampDiff2Oracle(Txt As String) As String

        Dim nPos As Integer
        Dim nComma As Integer
        Dim nComma2 As Integer
        Dim nPos2 As Integer
        Dim sPart As String
        Dim sEndPart As String
        Dim sDecode As String
        Dim nEnd As Integer
        Dim nEndPos As Integer
        Dim nTimeStartPos As Integer
        Dim nTimeEndPos As Integer
        Dim nTimeStartPos1 As Integer
        Dim sDateTime As String
        Dim sDateTime2 As String
        Dim sDateTime1 As String
        Dim sPeriodType As String


        nPos = 0
        nComma = 0
        nComma2 = 0
        nPos2 = 0
        sPart = ""
        sEndPart = ""
        sDecode = ""
        nEnd = 0
        nEndPos = 0
        nTimeStartPos = 0
        nTimeEndPos = 0
        nTimeStartPos1 = 0
        sDateTime = ""
        sDateTime2 = ""
        sDateTime1 = ""
        sPeriodType = ""


        nPos = InStr(Txt.ToUpper(), "TIMESTAMPDIFF(")
        While nPos > 0

            If nPos > 0 Then
                ' if found then get position of end bracket
                nPos2 = nPos
                ' get the sql function text
                ' get the sql function text, from the match at nPos on, as a call kept below
                ' still holds the name
                sDecode = GetDeCode(Mid(Txt, nPos), "TIMESTAMPDIFF", nEnd)
                nEnd = nEnd + nPos - 1
            End If
            ' Outer brackets, when present, are stripped so the comma split below sees only the
            ' arguments.
            If Left(sDecode, 1) = "(" Then
                sDecode = Mid(sDecode, 2, Len(sDecode))
            End If
            If Right(sDecode, 1) = ")" Then
                sDecode = Mid(sDecode, 1, Len(sDecode) - 1)
            End If

            ' what is the three (comma,comma) sections of the string ?
            nComma = InStr(sDecode, ",")
            ' part 1 equals characters before the first ,
            If nComma > 0 Then
                ' The unit ends at the first comma and the first timestamp at the next comma
                ' outside brackets, so one such as ADD_MONTHS(d,1) stays whole. Everything after
                ' that comma, commas included, is the second timestamp.
                sPeriodType = Trim(Mid(sDecode, 1, nComma - 1))
                nComma2 = Ora_to_MySQL_View.OuterCommaPos(Mid(sDecode, nComma + 1))
                If nComma2 > 0 Then nComma2 = nComma + nComma2
                sDateTime1 = Mid(sDecode, nComma + 1, nComma2 - nComma - 1)
                ' if pos >0 then found 2nd comma    
                If nComma2 > 0 Then
                    sDateTime2 = Mid(sDecode, nComma2 + 1, Len(sDecode))
                End If
            End If

            ' The unit is compared whole, blanks around it trimmed. Worked example: a
            ' MONTHS_BETWEEN of 30.5 gives 30.5/12 = 2.54, truncated to 2. For DAY,
            ' TIMESTAMPDIFF(DAY,a,b) becomes TRUNC(b-a); HOUR, MINUTE and SECOND scale the days.
            ' A unit with no branch keeps its call as written.
            If sPeriodType.ToUpper() = "YEAR" Then
                sDecode = "TRUNC(MONTHS_BETWEEN(" & sDateTime2 & "," & sDateTime1 & ")/12)"
            ElseIf sPeriodType.ToUpper() = "MONTH" Then
                sDecode = "TRUNC(MONTHS_BETWEEN(" & sDateTime2 & "," & sDateTime1 & "))"
            ElseIf sPeriodType.ToUpper() = "DAY" Then
                sDecode = "TRUNC(" & sDateTime2 & "-" & sDateTime1 & ")"
            ElseIf sPeriodType.ToUpper() = "WEEK" Then
                sDecode = "TRUNC((" & sDateTime2 & "-" & sDateTime1 & ")/7)"
            ElseIf sPeriodType.ToUpper() = "WEEKDAY" Then
                sDecode = "TRUNC((" & sDateTime2 & "-" & sDateTime1 & ")/7)"
            ElseIf sPeriodType.ToUpper() = "HOUR" Then
                sDecode = "TRUNC((" & sDateTime2 & "-" & sDateTime1 & ")*24)"
            ElseIf sPeriodType.ToUpper() = "MINUTE" Then
                sDecode = "TRUNC((" & sDateTime2 & "-" & sDateTime1 & ")*1440)"
            ElseIf sPeriodType.ToUpper() = "SECOND" Then
                sDecode = "TRUNC((" & sDateTime2 & "-" & sDateTime1 & ")*86400)"
            Else
                sDecode = Mid(Txt, nPos2, nEnd - nPos2 + 1)
            End If

            Dim nFirstPos As Integer
            Dim sFirstPart As String
            Dim sSecondPart As String

            nFirstPos = 0
            sFirstPart = ""
            sSecondPart = ""

            ' break into two pieces
            sFirstPart = Mid(Txt, 1, nPos2 - 1)
            ' pos2 = pos of end bracket, +1 to jump the end bracket, len = whole rest of text
            sSecondPart = Mid(Txt, nEnd + 1, Len(Txt))
            ' re-assemble txt adding new string to middle
            Txt = sFirstPart & sDecode & sSecondPart

            '  get the current sql text
            ' we loop around and repeat until no more MySQL TimeStampDiff functions are found

            nPos = InStr(nPos + 1, Txt.ToUpper(), "TIMESTAMPDIFF(")

        End While


        Return Txt

    End Function

    Function RemoveMySQLLimit(Txt As String) As String
        Dim sOut As String
        Dim nPosStart As Integer
        Dim nPosEnd As Integer
        Dim sEndPart As String

        sOut = Txt
        nPosStart = 0
        nPosEnd = 0
        sEndPart = ""


        ' LIMIT counts only as a word of its own, so a name such as credit_limit or "limit" is
        ' no clause.
        Dim oLimit As Text.RegularExpressions.Match = Text.RegularExpressions.Regex.Match(Txt, "(?<![\w""])LIMIT(?![\w""])", Text.RegularExpressions.RegexOptions.IgnoreCase)
        nPosStart = IIf(oLimit.Success, oLimit.Index + 1, 0)

        If nPosStart > 0 Then
            ' Only the last LIMIT in the text is removed; earlier ones, as in subqueries, are
            ' kept. The search ignores case.
            While oLimit.NextMatch().Success
                oLimit = oLimit.NextMatch()
                nPosStart = oLimit.Index + 1
            End While

            Dim sStartPart As String
            Dim sEndPart1 As String
            sStartPart = ""
            sEndPart1 = ""
            ' nPosStart + 5 is the first character after "LIMIT". Blanks are skipped, then one
            ' word ending at a blank or ";" is dropped.
            For ix As Integer = (nPosStart + 5) To Len(Txt)
                If Not (Mid(Txt, ix, 1) = " " Or Mid(Txt, ix, 1) = vbCrLf Or Mid(Txt, ix, 1) = vbCr Or Mid(Txt, ix, 1) = vbLf) Then
                    For ix2 As Integer = ix To Len(Txt)

                        If Mid(Txt, ix2, 1) = " " Or Mid(Txt, ix2, 1) = vbCrLf Or Mid(Txt, ix2, 1) = vbCr Or Mid(Txt, ix2, 1) = vbLf Or Mid(Txt, ix2, 1) = ";" Then

                            nPosEnd = ix2
                            Exit For
                        End If

                        sEndPart = sEndPart & Mid(Txt, ix2, 1)
                    Next

                    Exit For

                End If

            Next

            sStartPart = Mid(Txt, 1, nPosStart - 1)
            ' nPosEnd stays 0 when that word runs to the end of the text, and then everything from
            ' LIMIT on is dropped. Otherwise the terminator is kept: "SELECT a FROM t LIMIT 10;"
            ' becomes "SELECT a FROM t ;".
            If nPosEnd > 0 Then
                sEndPart1 = Mid(Txt, nPosEnd, Len(Txt))
            End If
            sOut = sStartPart & sEndPart1

        End If


        Return sOut
    End Function

    Private Function STR_To_Date2ToDate(Txt As String) As String

        Dim nPos As Integer
        Dim sDecode As String
        Dim nEndPos As Integer
        Dim nEndPos2 As Integer
        Dim sFunTxt As String

        nPos = 0
        sDecode = ""
        nEndPos = 0
        nEndPos2 = 0
        sFunTxt = ""

        nPos = InStr(Txt.ToUpper(), "STR_TO_DATE(")
        While nPos > 0

            If nPos > 0 Then
                ' if found then get position of end bracket
                nEndPos = nPos
                ' get the sql function text
                sFunTxt = GetDeCode(Txt, "STR_TO_DATE", nEndPos2)
            End If

            ' if the function text contains a ' then convert it to oracle
            ' else if there is a field in 2nd param then return orig text
            If InStr(sFunTxt, "'") > 0 Then
                ' Same rules as DateFormat2ToChar, with TO_DATE in front. Worked example:
                ' STR_TO_DATE(s,'%d/%c/%Y') becomes TO_DATE(s,'DD/MM/yyyy').
                sFunTxt = ConvertDateSymbolsMySQL2Ora(sFunTxt)
                sFunTxt = "TO_DATE" & sFunTxt

                Dim nPos3 As Integer
                Dim nEndPos3 As Integer
                Dim sFirstPart As String
                Dim sSecondPart As String

                nPos3 = 0
                nEndPos3 = 0
                sFirstPart = ""
                sSecondPart = ""

                ' break into two pieces
                sFirstPart = Mid(Txt, 1, nEndPos - 1)
                ' pos2 = pos of end bracket, +1 to jump the end bracket, len = whole rest of text
                sSecondPart = Mid(Txt, nEndPos2 + 1, Len(Txt))
                ' re-assemble txt adding new string to middle
                Txt = sFirstPart & sFunTxt & sSecondPart
            End If

            '  get the current sql text
            ' we loop around and repeat until no more MySQL STR_TO_DATE functions are found

            nPos = InStr(nPos + 1, Txt.ToUpper(), "STR_TO_DATE(")

        End While

        Return Txt

    End Function


    Function RemoveJoinCommas(Txt As String) As String

        Dim nPos As Integer
        Dim sSecondPart As String
        Dim sTopPart As String

        Txt = Replace(Txt, DQ, "")

        nPos = InStr(Txt.ToUpper(), "FROM")
        If nPos > 0 Then
            ' The cut falls just after the F of the first FROM, so only JOINs after it are
            ' rewritten; "ROM" cannot hold a JOIN. Only MySQL's form of a comma join, a plain JOIN
            ' with no ON before the next bracket, becomes a CROSS JOIN; the case is ignored.
            sTopPart = Mid(Txt, 1, nPos)
            sSecondPart = Mid(Txt, nPos + 1, Len(Txt))
            sSecondPart = Text.RegularExpressions.Regex.Replace(sSecondPart, "(?<!\b(LEFT|RIGHT|INNER|OUTER|CROSS|NATURAL|FULL)\s+)\bJOIN\b(?![^()]*\bON\b)", "CROSS JOIN", Text.RegularExpressions.RegexOptions.IgnoreCase)
            Txt = sTopPart & sSecondPart
        End If

        Return Txt

    End Function

End Module
