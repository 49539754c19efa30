''' <summary>
''' Rewrites the text of a SQL Server view definition into MySQL syntax by running a fixed chain of
''' string passes over it. MSSQLToMySQLView first swaps identifier quotes and simple function names,
''' then hands the text to one pass per construct: CONVERT, CONTAINS, + concatenation, DATEADD,
''' DATENAME, DATEPART, TOP and CAST types. Most passes share one pattern. They find the next call
''' by name in an upper-case copy, let Ora_to_MySQL_View.GetDeCode return its argument text and end
''' position, and build the MySQL expression. Then they splice it between the text before and after
''' the call and search again from one past the call's start. The output of one pass is the input of
''' the next, so their order decides what later passes see.
''' </summary>
Module MSSQL_To_MySQLView

    ''' <summary>
    ''' Because the passes run in sequence, Convert2Cast turns CONVERT(int, x) into CAST(x AS
    ''' Decimal) before ChangeDTypeInCAST looks at CAST types, and ToConcat already sees the CAST(x
    ''' AS Char) calls written for varchar. Comment lines are removed only near the end, so every
    ''' earlier pass also works on text inside -- comments.
    ''' </summary>
    Public Function MSSQLToMySQLView(ByVal MSSQLViewTxtArg As String) As String

        ' Null or empty input is returned unchanged, so Nothing stays Nothing.
        If String.IsNullOrEmpty(MSSQLViewTxtArg) Then
            Return MSSQLViewTxtArg
        End If

        Dim MySQLViewTxtArg As String = MSSQLViewTxtArg
        Dim tmpStr As String = ""
        Dim FunctionText As String = ""
        Dim NewFunctionText As String = ""
        Dim Arg As String = ""
        Dim Ret As Integer = 0
        Dim CommaPos As Integer = 0

        ' The text goes to ChangeFuncNameToHash without a return value being taken; this step is
        ' paired with the RestoreHashedName call on c#onvert that ends the chain.
        Ora_to_MySQL_View.ChangeFuncNameToHash(MySQLViewTxtArg, "convert")

        ' CompareMethod.Text makes the match case-insensitive, so isnull( and IsNull( also become
        ' IFNULL(.
        MySQLViewTxtArg = Replace(MySQLViewTxtArg, "ISNULL(", "IFNULL(", , , CompareMethod.Text)

        ' Square brackets and double quotes all become backticks, MySQL's identifier quote, so
        ' [Order Date] turns into `Order Date` before any function pass runs.
        MySQLViewTxtArg = Replace(MySQLViewTxtArg, "[", "`", , , CompareMethod.Binary)
        MySQLViewTxtArg = Replace(MySQLViewTxtArg, "]", "`", , , CompareMethod.Binary)
        MySQLViewTxtArg = Replace(MySQLViewTxtArg, """", "`", , , CompareMethod.Binary)

        ' The upper-case InStr tests for presence in any letter case, and the Text-compare Replace
        ' then matches any casing too, so GetDate() also becomes NOW().
        If InStr(MySQLViewTxtArg.ToUpper, "GETDATE()") > 0 Then
            MySQLViewTxtArg = Replace(MySQLViewTxtArg, "getdate()", "NOW()", , , CompareMethod.Text)
        End If

        If InStr(MySQLViewTxtArg.ToUpper, "GETUTCDATE()") > 0 Then
            MySQLViewTxtArg = Replace(MySQLViewTxtArg, "getutcdate()", "UTC_TIMESTAMP()", , , CompareMethod.Text)
        End If

        'Конвертация функции Convert в CAST
        MySQLViewTxtArg = Convert2Cast(MySQLViewTxtArg)
        'Конвертация функции Contains в like 
        MySQLViewTxtArg = Contains2Like(MySQLViewTxtArg)
        'Конвертация конкатенации строки + в CONCAT
        MySQLViewTxtArg = ToConcat(MySQLViewTxtArg)
        'Конвертация функции DATEADD
        MySQLViewTxtArg = DateAdd2Expr(MySQLViewTxtArg)
        'Конвертация функции DATENAME
        MySQLViewTxtArg = DateName2Expr(MySQLViewTxtArg)
        'Конвертация функции DATEPART
        MySQLViewTxtArg = DatePart2Expr(MySQLViewTxtArg)

        'Конвертации DATEDIFF
        MySQLViewTxtArg = Replace(MySQLViewTxtArg, "DATEDIFF", "TIMESTAMPDIFF", , , CompareMethod.Text)

        'Замена юзера
        MySQLViewTxtArg = Ora_to_MySQL_View.RemoveOwnName(MySQLViewTxtArg)

        'Удаление выражения SELECT TOP 
        MySQLViewTxtArg = RemoveTopKeyword(MySQLViewTxtArg)

        'Конвертация типов внутри функции CAST
        MySQLViewTxtArg = ChangeDTypeInCAST(MySQLViewTxtArg)

        'Удаление строк с комментариями
        MySQLViewTxtArg = RemoveCommentsLines(MySQLViewTxtArg)

        'Удаление WITH SCHEMABINDING
        MySQLViewTxtArg = Replace(MySQLViewTxtArg, "WITH SCHEMABINDING", "", , 1, CompareMethod.Text)

        'Удаление dbo
        MySQLViewTxtArg = Replace(MySQLViewTxtArg, "dbo.", "", , , CompareMethod.Text)

        'восстановление всех конвертаций CONVERT в CAST, если они не связаны с типами данных
        MySQLViewTxtArg = Ora_to_MySQL_View.RestoreHashedName(MySQLViewTxtArg, "c#onvert")

        Return MySQLViewTxtArg
    End Function

    'Конвертирует функции Contains в LIKE
    Private Function Contains2Like(ByVal Txt As String) As String
        Dim NewFunctionText As String = ""
        Dim FunctionText As String = ""
        Dim Ret As Integer = 0
        Dim FuncStartPos As Integer = 0
        Dim FuncEndPos As Integer = 0
        Dim FuncPos As Integer = 0
        Dim ColName As String = ""
        Dim ColType As String = ""
        Dim StrParam As String = ""
        ' Positions found in the upper-case copy are used on Txt itself, so the search ignores
        ' case while the splice keeps the original letters.
        Ret = InStr(Txt.ToUpper(), "CONTAINS(")

        Do While Ret > 0
            If Ret > 0 Then
                FuncStartPos = Ret
                FunctionText = Ora_to_MySQL_View.GetDeCode(Txt, "CONTAINS", FuncEndPos)

            End If

            ' The CONVERT helpers split the argument list at its first outer comma, so the first
            ' argument serves as the column and the second as the search text; e.g. (Name,'abc')
            ' yields Name and 'abc'.
            ColType = GetMSSQLTypeInConvertFunction(FunctionText)
            StrParam = GetMSSQLColInConvertFunction(FunctionText)

            ' Only a second argument whose first and last characters are quotes gets % signs:
            ' 'abc' becomes '%abc%', giving Name LIKE '%abc%'; anything else is used as written.
            If Mid(StrParam, 1, 1) = "'" Then
                StrParam = Mid(StrParam, 2, Len(Txt))

                If Right(StrParam, 1) = "'" Then
                    StrParam = Mid(StrParam, 1, Len(StrParam) - 1)

                    StrParam = "'%" + StrParam + "%'"
                End If

            End If

            FunctionText = ColType + " LIKE " + StrParam

            Dim txt1 As String = ""
            Dim txt2 As String = ""

            ' txt1 keeps the text before the CONTAINS name and txt2 the text after FuncEndPos, so
            ' the whole call, name included, is replaced.
            txt1 = Mid(Txt, 1, FuncStartPos - 1)
            txt2 = Mid(Txt, FuncEndPos + 1, Len(Txt))

            Txt = txt1 + FunctionText + txt2
            ' The next search starts one past this call's start; the LIKE text put there holds no
            ' CONTAINS(, so the loop moves on to later calls and ends when none are left.
            Ret = Ret + 1

            Ret = InStr(Ret, Txt.ToUpper(), "CONTAINS(")

        Loop

        Contains2Like = Txt

    End Function
    'Конвертирует функции Convert в CAST
    Private Function Convert2Cast(ByVal Txt As String) As String
        Dim NewFunctionText As String = ""
        Dim FunctionText As String = ""
        Dim Ret As Integer = 0
        Dim FuncStartPos As Integer = 0
        Dim FuncEndPos As Integer = 0
        Dim FuncPos As Integer = 0
        Dim ColName As String = ""
        Dim ColType As String = ""
        Ret = InStr(Txt.ToUpper(), "CONVERT(")

        Do While Ret > 0
            If Ret > 0 Then
                FuncStartPos = Ret
                FunctionText = Ora_to_MySQL_View.GetDeCode(Txt, "CONVERT", FuncEndPos)

            End If

            ' Only the bare names money, int and varchar, in any case, are mapped; a type with a
            ' length, such as varchar(20) or decimal(10,2), is kept as written. E.g. CONVERT(int,
            ' Price) becomes CAST(Price AS Decimal).
            ColType = GetMSSQLTypeInConvertFunction(FunctionText)

            If ColType.ToLower = "money" Then
                ColType = "Decimal"
            ElseIf ColType.ToLower = "int" Then
                ColType = "Decimal"
            ElseIf ColType.ToLower = "varchar" Then
                ColType = "Char"
            End If

            FunctionText = GetMSSQLColInConvertFunction(FunctionText)
            FunctionText = "CAST(" + FunctionText + " AS " + ColType + ")"

            Dim txt1 As String = ""
            Dim txt2 As String = ""

            txt1 = Mid(Txt, 1, FuncStartPos - 1)
            txt2 = Mid(Txt, FuncEndPos + 1, Len(Txt))

            Txt = txt1 + FunctionText + txt2

            Ret = Ret + 1

            ' Searching from one past the start skips the CAST just written; a CONVERT nested in
            ' the value argument now lies after that start and is met on a later iteration.
            Ret = InStr(Ret, Txt.ToUpper, "CONVERT(")

        Loop

        Convert2Cast = Txt

    End Function

    'Получение названия аргумента CONVERT
    Private Function GetMSSQLColInConvertFunction(ByVal Txt As String) As String
        Dim ColName As String = ""
        Dim CommaPos As Integer = 0

        ' The result defaults to an empty string, which is what comes back when the argument text
        ' has no outer comma.
        GetMSSQLColInConvertFunction = ColName

        ' One leading ( and one trailing ) are stripped, so the argument list may come with or
        ' without its enclosing parentheses.
        If Mid(Txt, 1, 1) = "(" Then
            Txt = Mid(Txt, 2, Len(Txt))
        End If

        If Right(Txt, 1) = ")" Then
            Txt = Mid(Txt, 1, Len(Txt) - 1)
        End If

        ' The arguments are split at commas outside brackets and quotes, so (decimal(10,2),Price)
        ' yields Price, and a style argument after it is dropped.
        CommaPos = Ora_to_MySQL_View.OuterCommaPos(Txt)
        If CommaPos > 0 Then
            ColName = Mid(Txt, CommaPos + 1, Len(Txt))
            CommaPos = Ora_to_MySQL_View.OuterCommaPos(ColName)
            If CommaPos > 0 Then ColName = Left(ColName, CommaPos - 1)
            GetMSSQLColInConvertFunction = ColName
        End If

    End Function
    'Получение названия типа в CONVERT функции
    Private Function GetMSSQLTypeInConvertFunction(ByVal Txt As String) As String
        Dim TypeName As String = ""
        Dim CommaPos As Integer = 0

        ' Returns the text before the first comma outside brackets, so (int,Price) yields int and
        ' (decimal(10,2),Price) decimal(10,2); with no comma the result is empty.
        GetMSSQLTypeInConvertFunction = TypeName

        ' The stripping mirrors GetMSSQLColInConvertFunction, so both helpers split the same
        ' argument text at the same comma.
        If Mid(Txt, 1, 1) = "(" Then
            Txt = Mid(Txt, 2, Len(Txt))
        End If

        If Right(Txt, 1) = ")" Then
            Txt = Mid(Txt, 1, Len(Txt) - 1)
        End If

        CommaPos = Ora_to_MySQL_View.OuterCommaPos(Txt)

        If CommaPos > 0 Then
            TypeName = Mid(Txt, 1, CommaPos - 1)

            GetMSSQLTypeInConvertFunction = TypeName
        End If

    End Function

    'Конвертирует функции DATEADD
    Private Function DateAdd2Expr(ByVal Txt As String) As String
        Dim NewFunctionText As String = ""
        Dim FunctionText As String = ""
        Dim Ret As Integer = 0
        Dim FuncStartPos As Integer = 0
        Dim FuncEndPos As Integer = 0
        Dim FuncPos As Integer = 0
        Dim DayPos As Integer = 0
        Dim TextPos As Integer = 0
        Dim FuncP As Integer = 0
        Dim Col1 As String = ""
        Dim Col2 As String = ""
        Dim DayString As String = ""
        Dim ParametrType As String = ""

        Ret = InStr(Txt.ToUpper(), "DATEADD(")

        Do While Ret > 0
            If Ret > 0 Then
                FuncStartPos = Ret
                FunctionText = Ora_to_MySQL_View.GetDeCode(Txt, "DATEADD", FuncEndPos)

            End If


            If Left(FunctionText, 1) = "(" Then
                FunctionText = Mid(FunctionText, 2, Len(FunctionText))
            End If

            If Right(FunctionText, 1) = ")" Then
                FunctionText = Mid(FunctionText, 1, Len(FunctionText) - 1)
            End If

            ' The split here uses plain commas. The unit is the text before the first comma, the
            ' amount lies between the first two, and the date is everything after the second, so
            ' DATEADD(day,3,OrderDate) yields day, 3 and OrderDate.
            DayPos = InStr(FunctionText, ",")

            If DayPos > 0 Then
                DayString = Mid(FunctionText, 1, DayPos - 1)
                TextPos = InStr(DayPos + 1, FunctionText, ",")

                If TextPos > 0 Then
                    Col2 = Mid(FunctionText, DayPos + 1, TextPos - DayPos - 1)
                    Col1 = Mid(FunctionText, TextPos + 1, Len(FunctionText))
                End If

            End If

            ' Col2 is inserted as written, sign included: MySQL takes "+ interval -3 day".
            FunctionText = Col1 + " + interval " + Col2 + " " + DayString + " "

            Dim txt1 As String = ""
            Dim txt2 As String = ""

            ' The call becomes OrderDate + interval 3 day with a trailing space, and no
            ' parentheses are added around it.
            txt1 = Mid(Txt, 1, FuncStartPos - 1)
            txt2 = Mid(Txt, FuncEndPos + 1, Len(Txt))

            Txt = txt1 + FunctionText + txt2

            Ret = Ret + 1

            Ret = InStr(Ret, Txt.ToUpper(), "DATEADD(")

        Loop

        Return Txt

    End Function

    'Конвертирует функции DATENAME
    Private Function DateName2Expr(ByVal Txt As String) As String
        Dim NewFunctionText As String = ""
        Dim FunctionText As String = ""
        Dim Ret As Integer = 0
        Dim FuncStartPos As Integer = 0
        Dim FuncEndPos As Integer = 0
        Dim FuncPos As Integer = 0
        Dim CommaPos As Integer = 0
        Dim TextPos As Integer = 0
        Dim FuncP As Integer = 0
        Dim Col1 As String = ""
        Dim Col2 As String = ""
        Dim DayString As String = ""
        Dim ParametrType As String = ""

        Ret = InStr(Txt.ToUpper(), "DATENAME(")

        Do While Ret > 0
            If Ret > 0 Then
                FuncStartPos = Ret
                FunctionText = Ora_to_MySQL_View.GetDeCode(Txt, "DATENAME", FuncEndPos)

            End If

            If Left(FunctionText, 1) = "(" Then
                FunctionText = Mid(FunctionText, 2, Len(FunctionText))
            End If

            If Right(FunctionText, 1) = ")" Then
                FunctionText = Mid(FunctionText, 1, Len(FunctionText) - 1)
            End If

            ' Only the first comma separates the part name from the date, so a date expression
            ' with commas of its own stays whole in Col1.
            CommaPos = InStr(FunctionText, ",")

            If CommaPos > 0 Then
                DayString = Mid(FunctionText, 1, CommaPos - 1)
                Col1 = Mid(FunctionText, CommaPos + 1, Len(FunctionText))
            End If

            ' The part name is compared upper-cased but untrimmed, so it must sit directly against
            ' the parenthesis and comma; a name not listed, such as quarter, reaches DATE_FORMAT
            ' as written. DATENAME(month, d) becomes DATE_FORMAT( d,'%M'), the month's name.
            If DayString.ToUpper = "YEAR" Then
                DayString = "'%Y'"
            ElseIf DayString.ToUpper = "MONTH" Then
                DayString = "'%M'"
            ElseIf DayString.ToUpper = "DAY" Then
                DayString = "'%d'"
            ElseIf DayString.ToUpper = "WEEK" Then
                DayString = "'%U'"
            ElseIf DayString.ToUpper = "WEEKDAY" Then
                DayString = "'%W'"
            End If

            FunctionText = "DATE_FORMAT(" + Col1 + "," + DayString + ")"

            Dim txt1 As String = ""
            Dim txt2 As String = ""

            txt1 = Mid(Txt, 1, FuncStartPos - 1)
            txt2 = Mid(Txt, FuncEndPos + 1, Len(Txt))

            Txt = txt1 + FunctionText + txt2

            Ret = Ret + 1

            Ret = InStr(Ret, Txt.ToUpper(), "DATENAME(")

        Loop

        Return Txt

    End Function

    'Конвертирует функции DATEPART
    Private Function DatePart2Expr(ByVal Txt As String) As String
        Dim NewFunctionText As String = ""
        Dim FunctionText As String = ""
        Dim Ret As Integer = 0
        Dim FuncStartPos As Integer = 0
        Dim FuncEndPos As Integer = 0
        Dim FuncPos As Integer = 0
        Dim CommaPos As Integer = 0
        Dim TextPos As Integer = 0
        Dim FuncP As Integer = 0
        Dim Col1 As String = ""
        Dim Col2 As String = ""
        Dim DayString As String = ""
        Dim ParametrType As String = ""

        Ret = InStr(Txt.ToUpper(), "DATEPART(")

        Do While Ret > 0
            If Ret > 0 Then
                FuncStartPos = Ret
                FunctionText = Ora_to_MySQL_View.GetDeCode(Txt, "DATEPART", FuncEndPos)

            End If

            If Left(FunctionText, 1) = "(" Then
                FunctionText = Mid(FunctionText, 2, Len(FunctionText))
            End If

            If Right(FunctionText, 1) = ")" Then
                FunctionText = Mid(FunctionText, 1, Len(FunctionText) - 1)
            End If

            CommaPos = InStr(FunctionText, ",")

            If CommaPos > 0 Then
                DayString = Mid(FunctionText, 1, CommaPos - 1)
                Col1 = Mid(FunctionText, CommaPos + 1, Len(FunctionText))
            End If

            If DayString.ToUpper = "YEAR" Then
                DayString = "'%Y'"
            ElseIf DayString.ToUpper = "MONTH" Then
                ' Here month maps to '%m', the month number, where DATENAME uses '%M', the month
                ' name; DATEPART(month,d) becomes DATE_FORMAT(d,'%m').
                DayString = "'%m'"
            ElseIf DayString.ToUpper = "DAY" Then
                DayString = "'%d'"
            ElseIf DayString.ToUpper = "WEEK" Then
                DayString = "'%U'"
            ElseIf DayString.ToUpper = "WEEKDAY" Then
                DayString = "'%W'"
            End If

            FunctionText = "DATE_FORMAT(" + Col1 + "," + DayString + ")"

            Dim txt1 As String = ""
            Dim txt2 As String = ""

            txt1 = Mid(Txt, 1, FuncStartPos - 1)
            txt2 = Mid(Txt, FuncEndPos + 1, Len(Txt))

            Txt = txt1 + FunctionText + txt2

            Ret = Ret + 1

            Ret = InStr(Ret, Txt.ToUpper(), "DATEPART(")

        Loop

        Return Txt

    End Function

    'Функция для удаления выражения SELECT TOP
    Public Function RemoveTopKeyword(ByVal Txt As String) As String
        Dim Ret As Integer = 0
        Dim keywordEndPos As Integer = 0
        Dim i As Integer = 0
        Dim tmpVar As String = ""
        Dim NewTxt As String = Txt

        ' Only the first SELECT TOP is handled, and it needs exactly one space between SELECT and
        ' TOP.
        Ret = InStr(Txt.ToUpper, "SELECT TOP")

        If Ret > 0 Then
            Dim tmpstr As String = ""

            ' SELECT TOP fills ten characters from Ret and Ret+10 is the space after TOP, so the
            ' scan starts at the row count's first character and collects up to the next space.
            For i = Ret + 11 To Len(Txt)

                If Mid(Txt, i, 1) <> " " Then
                    tmpstr = tmpstr + Mid(Txt, i, 1)
                Else
                    keywordEndPos = i
                    Exit For
                End If

            Next

            ' A count in parentheses, such as TOP (10), or a variable is not numeric and leaves
            ' the text unchanged.
            If IsNumeric(tmpstr) Then

                If Text.RegularExpressions.Regex.IsMatch(Mid(Txt, keywordEndPos + 1), "^PERCENT\b", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    ' Seven is the length of PERCENT, which must directly follow the space after
                    ' the number as a word of its own, not the start of a name such as PercentDone.
                    keywordEndPos = keywordEndPos + 7
                End If

                ' Mid(Txt, 1, Ret + 6) keeps everything through SELECT and its space; e.g. SELECT
                ' TOP 10 Name FROM T has Ret 1 and keywordEndPos 14, giving SELECT Name FROM T.
                NewTxt = Mid(Txt, 1, Ret + 6) + Mid(Txt, keywordEndPos + 1, Len(Txt))
            End If

        End If

        Return NewTxt

    End Function

    'Преобразование выражения + в CONCAT
    Public Function ToConcat(ByVal Txt As String) As String

        Dim StartCol As String = ""
        Dim EndCol As String = ""
        Dim Col As String = ""
        Dim NewCol As String
        Dim ccpos As Integer = 0
        Dim QuotePos As Integer = 0
        Dim FroPos As Integer = 0
        Dim CurPos As Integer = 0
        Dim FuncPosStart As Integer = 0
        Dim FuncPosEnd As Integer = 0
        Dim StrQuateFound As Boolean = False
        Dim ConcatFound As Boolean = False
        Dim ParenDepth As Integer = 0

        ' CurPos only moves forward and a converted item loses its plus signs, so the loop ends
        ' once no + remains after CurPos.
        Do While InStr(CurPos + 1, Txt, "+") > 0

            ConcatFound = False
            StrQuateFound = False

            CurPos = InStr(CurPos + 1, Txt, "+")

            If CurPos > 0 Then

                ' Scanning back from the +, each quote toggles the inside-string flag, and the
                ' first comma outside a string marks the start of the select item in QuotePos.
                For i = CurPos To 1 Step -1
                    If Mid(Txt, i, 1) = "'" Then
                        ' Meeting any quote in either scan marks the + as string concatenation;
                        ' without one the item is left unchanged.
                        ConcatFound = True
                        If StrQuateFound Then
                            StrQuateFound = False
                        Else
                            StrQuateFound = True
                        End If
                    ElseIf Mid(Txt, i, 1) = "," Then
                        If Not StrQuateFound Then
                            QuotePos = i
                            Exit For
                        End If
                    End If
                Next

                StrQuateFound = False
                ' ParenDepth starts at zero at the +, so a ) closing a group opened before it goes
                ' negative; that is why depth zero or below counts, as in ('A' + Name) AS N, where
                ' AS sits at depth -1.
                ParenDepth = 0

                ' An AS inside parentheses, such as the one in CAST(x AS Char), is no alias.
                For i = CurPos To Len(Txt)

                    If Mid(Txt, i, 1) = "'" Then
                        ConcatFound = True
                        If StrQuateFound Then
                            StrQuateFound = False
                        Else
                            StrQuateFound = True
                        End If
                    ElseIf Mid(Txt, i, 1) = "(" And Not StrQuateFound Then
                        ParenDepth = ParenDepth + 1
                    ElseIf Mid(Txt, i, 1) = ")" And Not StrQuateFound Then
                        ParenDepth = ParenDepth - 1
                    ElseIf Mid(Txt.ToUpper, i, 2) = "AS" And (Mid(Txt.ToUpper, i - 1, 1) = " " Or Mid(Txt.ToUpper, i - 1, 1) = ")" Or Mid(Txt.ToUpper, i - 1, 1) = "'") And Mid(Txt.ToUpper, i + 2, 1) = " " Then
                        If Not StrQuateFound And ParenDepth <= 0 Then
                            FroPos = i
                            Exit For
                        End If
                    End If

                Next
            End If

            ' Rewriting needs a quote seen, both positions found and the comma lying before the
            ' AS.
            If ConcatFound And Not (CBool(QuotePos) = False Or CBool(FroPos) = False Or QuotePos > FroPos) Then

                StartCol = Mid(Txt, 1, QuotePos - 1)
                Col = Mid(Txt, QuotePos, FroPos - QuotePos)
                EndCol = Mid(Txt, FroPos, Len(Txt))

                ' Every + in the item turns into a comma at once, so 'A' + B + 'C' becomes one
                ' CONCAT with three arguments.
                Col = Replace(Col, "+", ",")

                ' When the item begins with a parenthesis, CONCAT is written in front of it, so
                ' those parentheses must enclose the whole concatenation; e.g. ('A' + Name)
                ' becomes CONCAT('A' , Name).
                If Left(Trim(Mid(Col, 2)), 1) = "(" Then
                    Col = Replace(Col, "(", "CONCAT(", , 1)
                Else
                    ' The leading comma stays in front of CONCAT: in SELECT a, 'X' + Name AS N the
                    ' item , 'X' , Name becomes , CONCAT( 'X' , Name ) and the AS N after it is
                    ' kept.
                    Col = Left(Col, 1) + "CONCAT(" + Mid(Col, 2, FroPos - 1) + ") " + Mid(Col, FroPos, Len(Txt))
                End If

                Txt = StartCol + Col + EndCol

            End If

        Loop

        Return Txt

    End Function

    'Конвертация типов данных внутри функции CAST
    Public Function ChangeDTypeInCAST(ByVal Txt As String) As String
        Dim CommaPos As Integer = 0
        Dim FuncEndPos As Integer = 0
        Dim Ret As Integer = 0
        Dim FuncText As String = ""


        Ret = InStr(Txt.ToUpper, "CAST(")

        Do While Ret > 0

            If Ret > 0 Then
                ' CommaPos holds the position of the CAST keyword, where the splice below cuts the
                ' text.
                CommaPos = Ret
                ' Read from this CAST on, so a CAST left as it is doesn't hide the ones after it;
                ' FuncEndPos is then made a position in the whole text.
                FuncText = Ora_to_MySQL_View.GetDeCode(Mid(Txt, Ret), "CAST", FuncEndPos)
                FuncEndPos = FuncEndPos + Ret - 1
            End If

            ' The match ignores case, and only the first " as int" of the call is changed, so
            ' CAST(Qty AS INT) becomes CAST(Qty as decimal); other CASTs stay as they are.
            If InStr(FuncText.ToLower, " as int") > 0 Then
                FuncText = Replace(FuncText, " as int", " as decimal", , 1, CompareMethod.Text)

                Dim txt1 As String = ""
                Dim txt2 As String = ""

                txt1 = Mid(Txt, 1, CommaPos - 1)
                txt2 = Mid(Txt, FuncEndPos + 1, Len(Txt))

                Txt = txt1 + "C#AST" + FuncText + txt2

            End If

            Ret = Ret + 1
            Ret = InStr(Ret, Txt.ToUpper, "CAST(")

        Loop

        ' Every C#AST, in any letter case, turns back into CAST here, so no marker leaves this
        ' function.
        Txt = Replace(Txt, "C#AST", "CAST", , , CompareMethod.Text)


        Return Txt

    End Function

    'Удаление строк с комментариями
    Public Function RemoveCommentsLines(ByVal Txt As String) As String
        Dim Ret As Integer = 0
        Dim EndRowPos As Integer = 0

        ' Each search restarts from the start of the text, because a removal shifts every later
        ' position.
        Ret = InStr(Txt, "--")

        Do While Ret > 0

            If Ret > 0 Then
                ' Len(Txt) + 1 covers a comment on the last line with no line break after it,
                ' which is then removed to the end of the text.
                EndRowPos = Len(Txt) + 1

                For i = Ret To Len(Txt)

                    ' The first CR or LF ends the comment and is removed with it; with a CR LF
                    ' pair only the CR goes, so a -- note, CR, LF, b becomes a, space, LF, b.
                    If Mid(Txt, i, 1) = vbCrLf Or Mid(Txt, i, 1) = Chr(13) Or Mid(Txt, i, 1) = Chr(10) Then
                        EndRowPos = i
                        Exit For
                    End If

                Next

            End If

            If EndRowPos > Ret Then
                Txt = Mid(Txt, 1, Ret - 1) + Mid(Txt, EndRowPos + 1, Len(Txt))
            End If

            Ret = InStr(Txt, "--")

        Loop

        Return Txt

    End Function

End Module
