''' <summary>
''' Converts the text of a SQL Server view definition into Oracle SQL by running a chain of string
''' rewrites over it. MSSQLToORAView is the entry point: it masks some keywords, changes simple
''' names and functions, turns simple CASE expressions into DECODE, then passes the text through the
''' private rewriters for CONVERT, CAST, CONTAINS, DATEADD, DATENAME and DATEPART, and finally
''' restores the masked keywords and trims the end. Each rewriter loops over every case-insensitive
''' match of its function name. For each match it gets the call's text and end position from
''' Ora_to_MySQL_View.GetDeCode, builds a replacement and splices it between the text before and
''' after the call. Helpers in Ora_to_MySQL_View and MSSQL_To_MySQLView do the masking, owner-name
''' removal, CAST type changes and comment removal.
''' </summary>
Module MSSQL_To_Oracle_View

    ''' <summary>
    ''' Returns the converted text. Null or empty input is returned unchanged, and the order of the
    ''' steps matters: keywords are masked first, and they are restored only after every rewrite has
    ''' run.
    ''' </summary>
    Public Function MSSQLToORAView(ByVal MSSQLViewTxt_Arg As String) As String
        Dim Out As String
        Dim PostTxt As String
        Dim PostTxt2 As String
        Dim ColsTxt As String
        Dim ColsTxt2 As String
        Dim Pos As Integer

        If String.IsNullOrEmpty(MSSQLViewTxt_Arg) = True Then
            Return MSSQLViewTxt_Arg
        End If


        Out = MSSQLViewTxt_Arg
        PostTxt = ""
        PostTxt2 = ""
        ColsTxt = ""
        ColsTxt2 = ""
        Pos = 0

        ' Out is passed to ChangeFuncNameToHash for each of these six keywords. The "#" forms it
        ' may insert (c#onvert, c#ase and so on) are turned back only by the RestoreHashedName
        ' calls near the end, so any text masked here is kept away from every keyword replacement
        ' in between.
        Ora_to_MySQL_View.ChangeFuncNameToHash(Out, "convert")
        Ora_to_MySQL_View.ChangeFuncNameToHash(Out, "case")
        Ora_to_MySQL_View.ChangeFuncNameToHash(Out, "then")
        Ora_to_MySQL_View.ChangeFuncNameToHash(Out, "when")
        Ora_to_MySQL_View.ChangeFuncNameToHash(Out, "else")
        Ora_to_MySQL_View.ChangeFuncNameToHash(Out, "end")

        ' The match ignores case, so isnull( and IsNull( become NVL( as well.
        Out = Replace(Out, "ISNULL(", "NVL(", , , CompareMethod.Text)
        ' Square-bracket identifiers become Oracle double-quoted identifiers, for example [Order
        ' Date] becomes "Order Date".
        Out = Replace(Out, "[", """")
        Out = Replace(Out, "]", """")

        ' Both date functions map to SYSDATE. The uppercase test only decides whether the
        ' case-insensitive Replace runs at all.
        If InStr(Out.ToUpper, "GETDATE()") > 0 Then
            Out = Replace(Out, "getdate()", "SYSDATE", , , CompareMethod.Text)
        End If
        If InStr(Out.ToUpper, "GETUTCDATE()") > 0 Then
            Out = Replace(Out, "getutcdate()", "SYSDATE", , , CompareMethod.Text)
        End If

        '02/06/2016
        ' A simple CASE becomes DECODE. A searched CASE (CASE WHEN) has no DECODE form, so when the
        ' view holds one every CASE stays as written, which Oracle takes as well.
        If Not Text.RegularExpressions.Regex.IsMatch(Out, "\bCASE\s+WHEN\b", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
            Out = Replace(Out, " CASE ", " DECODE(", , , CompareMethod.Text)
            Out = Replace(Out, ",CASE ", ",DECODE(", , , CompareMethod.Text)
            Out = Replace(Out, "(CASE ", "(DECODE(", , , CompareMethod.Text)
            Out = Replace(Out, vbCrLf & "CASE ", vbCrLf & "DECODE(", , , CompareMethod.Text)
            Out = Replace(Out, vbCr & "CASE ", vbCr & "DECODE(", , , CompareMethod.Text)
            Out = Replace(Out, vbLf & "CASE ", vbLf & "DECODE(", , , CompareMethod.Text)
            ' Apart from the DECODE( openings, these replacements act on the whole text, not only
            ' inside CASE blocks, and they match only words with the spacing shown. Trace: " CASE
            ' x WHEN 1 THEN 'a' ELSE 'b' END " becomes " DECODE(x WHEN 1 ...", then "
            ' DECODE(x,1,'a','b' END ", then " DECODE(x,1,'a','b') ".
            Out = Replace(Out, " WHEN ", ",", , , CompareMethod.Text)
            Out = Replace(Out, " THEN ", ",", , , CompareMethod.Text)
            Out = Replace(Out, " ELSE ", ",", , , CompareMethod.Text)
            Out = Replace(Out, " END ", ") ", , , CompareMethod.Text)
            Out = Replace(Out, " END,", "),", , , CompareMethod.Text)
            Out = Replace(Out, " END" & vbCrLf, ")" & vbCrLf, , , CompareMethod.Text)
            Out = Replace(Out, " END" & vbCr, ")" & vbCr, , , CompareMethod.Text)
            Out = Replace(Out, " END" & vbLf, ")" & vbLf, , , CompareMethod.Text)
        End If

        ' CONVERT and CAST are rewritten before CONTAINS and the date functions. Owner names, TOP,
        ' CAST types and comment lines are handled after all of these.
        PostTxt = Out
        PostTxt = Convert2ToChar_OR_ToNumber(PostTxt)
        PostTxt = CAST2ToChar_OR_ToNumber(PostTxt)
        PostTxt = Contains2Like(PostTxt)
        PostTxt = DateAdd2Add_Months(PostTxt)
        PostTxt = DateName2To_Char(PostTxt)
        PostTxt = DatePart2To_Char(PostTxt)
        ' Only the function name changes here; the arguments stay in the order they were written.
        PostTxt = Replace(PostTxt, "DATEDIFF", "TIMESTAMPDIFF", , , CompareMethod.Text)
        PostTxt = Ora_to_MySQL_View.RemoveOwnName(PostTxt)
        PostTxt = RemoveTopKeyword(PostTxt)
        PostTxt = MSSQL_To_MySQLView.ChangeDTypeInCAST(PostTxt)

        PostTxt = MSSQL_To_MySQLView.RemoveCommentsLines(PostTxt)

        ' The count argument of 1 removes only the first WITH SCHEMABINDING. Every dbo. prefix is
        ' removed, whatever its case.
        PostTxt = Replace(PostTxt, "WITH SCHEMABINDING", "", , 1, CompareMethod.Text)
        PostTxt = Replace(PostTxt, "dbo.", "", , , CompareMethod.Text)
        ''ToRemove "#", inserted to passed convert(), case() functions
        PostTxt = Ora_to_MySQL_View.RestoreHashedName(PostTxt, "c#onvert")
        PostTxt = Ora_to_MySQL_View.RestoreHashedName(PostTxt, "c#ase")
        PostTxt = Ora_to_MySQL_View.RestoreHashedName(PostTxt, "t#hen")
        PostTxt = Ora_to_MySQL_View.RestoreHashedName(PostTxt, "w#hen")
        PostTxt = Ora_to_MySQL_View.RestoreHashedName(PostTxt, "e#lse")
        PostTxt = Ora_to_MySQL_View.RestoreHashedName(PostTxt, "e#nd")


        'raliavimas CR/LF su RTRIM
        PostTxt = RTrim(PostTxt)
        Dim p As String
        p = Mid(PostTxt, Len(PostTxt), 1)
        Do While p = vbCrLf Or p = vbCr Or p = vbLf Or p = " " Or p = ";"
            PostTxt = Mid(PostTxt, 1, Len(PostTxt) - 1)
            p = Mid(PostTxt, Len(PostTxt), 1)

        Loop

        Return PostTxt
    End Function

    ''' <summary>
    ''' Turns CONTAINS(col,'word') into col LIKE '%word%'. It reuses the CONVERT helpers, which
    ''' split at the first comma outside brackets, so the first argument becomes the column and the
    ''' rest becomes the pattern. A pattern that is not a single quoted literal is passed through
    ''' without % signs.
    ''' </summary>
    Private Function Contains2Like(ByVal Txt As String) As String
        Dim Pos As Integer
        Dim Pos2 As Integer
        Dim Pos3 As Integer
        Dim Before As String
        Dim After As String
        Dim decoded As String
        Dim MySQLType As String
        Dim MyArgs As String

        Before = ""
        After = ""
        decoded = ""
        MySQLType = ""
        MyArgs = ""

        Pos = InStr(Txt.ToUpper, "CONTAINS(")
        Do While Pos > 0
            If Pos > 0 Then
                Pos2 = Pos
                decoded = Ora_to_MySQL_View.GetDeCode(Txt, "CONTAINS", Pos3)
            End If

            MySQLType = GetMSSQLTypeInConvertFunction(decoded)
            MyArgs = GetMSSQLColInConvertFunction(decoded)
            ' The % wrapping happens only when the argument both starts and ends with a single
            ' quote. Otherwise only the leading quote is dropped, and the text is used as it
            ' stands.
            If Mid(MyArgs, 1, 1) = "'" Then
                MyArgs = Mid(MyArgs, 2, Len(Txt))
                If Right(MyArgs, 1) = "'" Then
                    MyArgs = Mid(MyArgs, 1, Len(MyArgs) - 1)
                    MyArgs = "'%" + MyArgs + "%'"
                End If
            End If

            decoded = MySQLType + " LIKE " + MyArgs

            Before = Mid(Txt, 1, Pos2 - 1)
            After = Mid(Txt, Pos3 + 1, Len(Txt))
            Txt = Before & decoded & After

            ' The next search starts one past the old match in the rewritten text. Because the
            ' keyword at Pos has just been replaced, the next CONTAINS( found lies further on.
            Pos = InStr(Pos + 1, Txt.ToUpper, "CONTAINS(")
        Loop

        Return Txt
    End Function

    ''' <summary>
    ''' Maps CONVERT(type, expr) to TO_CHAR(expr) for character types and to TO_NUMBER(expr) for the
    ''' numeric types listed. Any other type, such as datetime, keeps only the expression in plain
    ''' parentheses. Example: CONVERT(varchar(10),col) gives the type varchar and the column col,
    ''' which results in TO_CHAR(col).
    ''' </summary>
    Private Function Convert2ToChar_OR_ToNumber(ByVal Txt As String) As String
        Dim Pos As Integer
        Dim Pos2 As Integer
        Dim Pos3 As Integer
        Dim colName As String = "" ' zymuoja stulpelio pavadinima
        Dim TypeName As String = "" 'zymuoja konvertuojamo tipo pavadinima
        Dim New_TypeName As String = "" 'zymuoja kaip pervardinamas duomenu tipas
        Dim Before As String
        Dim After As String
        Before = ""
        After = ""
        Pos = InStr(Txt.ToUpper, "CONVERT(")
        Do While Pos > 0

            If Pos > 0 Then
                Pos2 = Pos
                colName = Ora_to_MySQL_View.GetDeCode(Txt, "CONVERT", Pos3) 'gaunama convert funkcija
            End If

            TypeName = GetMSSQLTypeInConvertFunction(colName) 'isgaunamas tipo pavadinimas convert() funkcijoje
            colName = GetMSSQLColInConvertFunction(colName) 'isgaunamas stulpelio pavadinimas convert() funkcijoje


            ' The type is matched exactly as it was cut, without trimming. CONVERT( int,x)
            ' therefore gives " int", which falls to Case Else.
            Select Case TypeName.ToLower
                Case "varchar", "char", "nvarchar", "nchar"
                    New_TypeName = "TO_CHAR("
                Case "money", "int", "numeric", "decimal", "float", "real", "bigint" 'konvertuojamam tipe yra skaiciai
                    New_TypeName = "TO_NUMBER("
                Case Else
                    New_TypeName = "("
            End Select


            ' Everything after the first outer comma stays inside the new call.
            ' CONVERT(datetime,d,120) thus becomes (d,120).
            colName = New_TypeName & colName & ")"

            Before = Mid(Txt, 1, Pos2 - 1)
            After = Mid(Txt, Pos3 + 1, Len(Txt))
            Txt = Before & colName & After
            Pos = InStr(Pos + 1, Txt.ToUpper, "CONVERT(")
        Loop

        Return Txt
    End Function


    ''' <summary>
    ''' Maps CAST(expr AS type) the same way as CONVERT, and also maps date, datetime and time to
    ''' TO_DATE with a fixed format mask. Example: CAST(x AS date) gives the type date and the
    ''' column x, which results in TO_DATE(x,'dd-Mon-yy').
    ''' </summary>
    Private Function CAST2ToChar_OR_ToNumber(ByVal Txt As String) As String
        Dim Pos As Integer
        Dim Pos2 As Integer
        Dim Pos3 As Integer

        Dim colName As String = "" ' zymuoja stulpelio pavadinima
        Dim TypeName As String = "" 'zymuoja konvertuojamo tipo pavadinima
        Dim New_TypeName As String = "" 'zymuoja kaip pervardinamas duomenu tipas

        Dim Before As String
        Dim After As String

        Before = ""
        After = ""
        Pos = InStr(Txt.ToUpper, "CAST(")
        Do While Pos > 0

            If Pos > 0 Then
                Pos2 = Pos
                colName = Ora_to_MySQL_View.GetDeCode(Txt, "CAST", Pos3) 'gaunama cast funkcija
            End If

            TypeName = GetMSSQLTypeInCASTFunction(colName) 'isgaunamas tipo pavadinimas cast() funkcijoje
            colName = GetMSSQLColInCASTFunction(colName) 'isgaunamas stulpelio pavadinimas cast() funkcijoje

            Select Case TypeName.ToLower
                Case "varchar", "char", "nvarchar", "nchar"
                    New_TypeName = "TO_CHAR("
                Case "money", "int", "numeric", "decimal", "float", "real", "bigint" 'konvertuojamam tipe yra skaiciai
                    New_TypeName = "TO_NUMBER("
                Case "date"
                    ' For the date types the expression is already inside New_TypeName. colName is
                    ' cleared so that the shared line below only adds the closing parenthesis.
                    New_TypeName = "TO_DATE(" + colName + ",'dd-Mon-yy'"
                    colName = ""
                Case "datetime"
                    New_TypeName = "TO_DATE(" + colName + ",'dd-Mon-yy hh:mi:ss'"
                    colName = ""
                Case "time"
                    New_TypeName = "TO_DATE(" + colName + ",'hh:mi:ss'"
                    colName = ""

                Case Else
                    New_TypeName = "("
            End Select

            colName = New_TypeName & colName & ")"

            Before = Mid(Txt, 1, Pos2 - 1)
            After = Mid(Txt, Pos3 + 1, Len(Txt))
            Txt = Before & colName & After
            Pos = InStr(Pos + 1, Txt.ToUpper, "CAST(")
        Loop

        Return Txt
    End Function

    ''' <summary>
    ''' Strips one leading "(" and one trailing ")" if present, so it works whether or not the text
    ''' passed in keeps its outer parentheses.
    ''' </summary>
    Private Function GetMSSQLColInConvertFunction(ByVal Txt As String) As String
        Dim out As String = ""
        Dim Pos As Integer = 0
        If Mid(Txt, 1, 1) = "(" Then
            Txt = Mid(Txt, 2, Len(Txt))
        End If

        If Right(Txt, 1) = ")" Then
            Txt = Mid(Txt, 1, Len(Txt) - 1)
        End If

        Pos = Ora_to_MySQL_View.OuterCommaPos(Txt)
        If Pos > 0 Then
            ' Everything after the first comma outside brackets is returned, so a third argument
            ' stays with the column. Text with no comma gives "".
            out = Mid(Txt, Pos + 1, Len(Txt))
        End If

        Return out
    End Function

    ''' <summary>
    ''' Returns the text before the first comma outside brackets, with any length or precision
    ''' suffix cut at "(". For example, "(varchar(10),col)" gives varchar. Text with no outer comma
    ''' gives "".
    ''' </summary>
    Private Function GetMSSQLTypeInConvertFunction(ByVal Txt As String) As String
        Dim out As String = ""
        Dim Pos As Integer = 0
        If Mid(Txt, 1, 1) = "(" Then
            Txt = Mid(Txt, 2, Len(Txt))
        End If

        If Right(Txt, 1) = ")" Then
            Txt = Mid(Txt, 1, Len(Txt) - 1)
        End If

        Pos = Ora_to_MySQL_View.OuterCommaPos(Txt)
        If Pos > 0 Then
            out = Mid(Txt, 1, Pos - 1)
        End If

        If InStr(out, "(") > 0 Then
            out = Mid(out, 1, InStr(out, "(") - 1)
        End If

        Return out
    End Function

    ''' <summary>
    ''' Returns the text before the first " AS " (matched in uppercase, with its spaces), or "" when
    ''' there is none. For example, "(x AS int)" gives x.
    ''' </summary>
    Private Function GetMSSQLColInCASTFunction(ByVal Txt As String) As String
        Dim out As String = ""
        Dim Pos As Integer = 0
        If Mid(Txt, 1, 1) = "(" Then
            Txt = Mid(Txt, 2, Len(Txt))
        End If

        If Right(Txt, 1) = ")" Then
            Txt = Mid(Txt, 1, Len(Txt) - 1)
        End If
        Pos = InStr(Txt.ToUpper, " AS ")
        If Pos > 0 Then
            out = Mid(Txt, 1, Pos - 1)
        End If

        Return out
    End Function


    ''' <summary>
    ''' Starts four characters after the position of " AS ", which skips the keyword and its spaces,
    ''' then cuts any suffix at "(". For example, "(x AS decimal(10,2))" gives decimal.
    ''' </summary>
    Private Function GetMSSQLTypeInCASTFunction(ByVal Txt As String) As String
        Dim out As String = ""
        Dim Pos As Integer = 0
        If Mid(Txt, 1, 1) = "(" Then
            Txt = Mid(Txt, 2, Len(Txt))
        End If

        If Right(Txt, 1) = ")" Then
            Txt = Mid(Txt, 1, Len(Txt) - 1)
        End If

        Pos = InStr(Txt.ToUpper, " AS ")
        If Pos > 0 Then
            out = Mid(Txt, Pos + 4, Len(Txt))
        End If

        If InStr(out, "(") > 0 Then
            out = Mid(out, 1, InStr(out, "(") - 1)
        End If

        Return out
    End Function

    ''' <summary>
    ''' Splits the arguments at the first two plain commas into the interval, the amount and the
    ''' date, without regard to brackets. Months and years use ADD_MONTHS. Weeks, hours and minutes
    ''' rely on Oracle date arithmetic counting in days. Example: DATEADD(hh,3,d) becomes d +
    ''' (3)/24.
    ''' </summary>
    Private Function DateAdd2Add_Months(ByVal Txt As String) As String
        Dim Pos As Integer
        Dim Pos1 As Integer
        Dim Pos2 As Integer
        Dim Pos3 As Integer
        Dim Pos5 As Integer
        Dim Pos6 As Integer

        Dim decoded As String
        Dim Intervalas As String
        Dim Data As String
        Dim MyArgs As String

        decoded = ""
        MyArgs = ""
        Intervalas = ""
        Data = ""

        Pos = InStr(Txt.ToUpper, "DATEADD(")
        Do While Pos > 0
            If Pos > 0 Then
                Pos5 = Pos
                decoded = Ora_to_MySQL_View.GetDeCode(Txt, "DATEADD", Pos6)

            End If

            If Left(decoded, 1) = "(" Then
                decoded = Mid(decoded, 2, Len(decoded))
            End If

            If Right(decoded, 1) = ")" Then
                decoded = Mid(decoded, 1, Len(decoded) - 1)
            End If

            Pos1 = InStr(decoded, ",")
            If Pos1 > 0 Then
                Intervalas = Mid(decoded, 1, Pos1 - 1)
                Pos2 = InStr(Pos1 + 1, decoded, ",")
                If Pos2 > 0 Then
                    MyArgs = Mid(decoded, Pos1 + 1, Pos2 - Pos1 - 1)
                    Data = Mid(decoded, Pos2 + 1, Len(decoded))
                End If
            End If

            ' Interval names are compared in lowercase and without trimming, so a space inside the
            ' parentheses stops a match.
            If Intervalas.ToLower = "month" Or Intervalas.ToLower = "mm" Then
                decoded = "ADD_MONTHS(" + Data + "," + MyArgs + ")"
            ElseIf Intervalas.ToLower = "year" Or Intervalas.ToLower = "yy" Or Intervalas.ToLower = "yyyy" Then
                decoded = "ADD_MONTHS(" + Data + "," + MyArgs + "*12 )"
            ElseIf Intervalas.ToLower = "week" Or Intervalas.ToLower = "wk" Or Intervalas.ToLower = "ww" Then
                decoded = Data & " + (" & MyArgs & ")*7 "
            ElseIf Intervalas.ToLower = "hour" Or Intervalas.ToLower = "hh" Then
                decoded = Data & " + (" & MyArgs & ")/24 "
            ElseIf Intervalas.ToLower = "minute" Or Intervalas.ToLower = "mi" Or Intervalas.ToLower = "n" Then
                decoded = Data & " + (" & MyArgs & ")/1440 "
            Else
                ' Any other interval, including day, adds the amount as days. The " + " is left
                ' out when the amount starts with "-", so DATEADD(dd,-2,d) becomes d-2.
                decoded = Data & IIf(Left(MyArgs, 1) = "-", "", " + ") & MyArgs & " "
            End If


            Dim Before As String
            Dim After As String
            Before = Mid(Txt, 1, Pos5 - 1)
            After = Mid(Txt, Pos6 + 1, Len(Txt))
            Txt = Before & decoded & After
            Pos = InStr(Pos + 1, Txt.ToUpper, "DATEADD(")
        Loop

        Return Txt
    End Function


    ''' <summary>
    ''' Rewrites DATENAME(part, date) as TO_CHAR(date, mask), splitting at the first comma. The fm
    ''' masks give month and day names without padding. A part not listed, for example mm, is passed
    ''' to TO_CHAR as written.
    ''' </summary>
    Private Function DateName2To_Char(ByVal Txt As String) As String
        Dim Pos As Integer
        Dim Pos1 As Integer
        Dim Pos2 As Integer
        Dim Pos3 As Integer
        Dim Pos5 As Integer
        Dim Pos6 As Integer

        Dim decoded As String
        Dim Intervalas As String
        Dim Data As String
        Dim MyArgs As String

        decoded = ""
        MyArgs = ""
        Intervalas = ""
        Data = ""

        Pos = InStr(Txt.ToUpper, "DATENAME(")
        Do While Pos > 0

            If Pos > 0 Then
                Pos5 = Pos
                decoded = Ora_to_MySQL_View.GetDeCode(Txt, "DATENAME", Pos6)
            End If

            If Left(decoded, 1) = "(" Then
                decoded = Mid(decoded, 2, Len(decoded))
            End If

            If Right(decoded, 1) = ")" Then
                decoded = Mid(decoded, 1, Len(decoded) - 1)
            End If
            Pos1 = InStr(decoded, ",")
            If Pos1 > 0 Then
                Intervalas = Mid(decoded, 1, Pos1 - 1)
                Data = Mid(decoded, Pos1 + 1, Len(decoded))
            End If

            ' The part names are matched in uppercase, so only the full names YEAR, MONTH, DAY,
            ' WEEK and WEEKDAY are mapped.
            If Intervalas.ToUpper = "YEAR" Then
                Intervalas = "'yyyy'"
            ElseIf Intervalas.ToUpper = "MONTH" Then
                Intervalas = "'fmMonth'"
            ElseIf Intervalas.ToUpper = "DAY" Then
                Intervalas = "'dd'"
            ElseIf Intervalas.ToUpper = "WEEK" Then
                Intervalas = "'ww'"
            ElseIf Intervalas.ToUpper = "WEEKDAY" Then
                Intervalas = "'fmDay'"
            End If

            decoded = "TO_CHAR(" + Data + "," + Intervalas + ")"

            Dim Before As String
            Dim After As String
            Before = Mid(Txt, 1, Pos5 - 1)
            After = Mid(Txt, Pos6 + 1, Len(Txt))
            Txt = Before & decoded & After
            Pos = InStr(Pos + 1, Txt.ToUpper, "DATENAME(")
        Loop

        Return Txt
    End Function

    ''' <summary>
    ''' Works the same way as DateName2To_Char, but it yields numbers rather than names: MONTH maps
    ''' to 'mm' and WEEKDAY maps to 'D'. Example: DATEPART(month,d) becomes TO_CHAR(d,'mm').
    ''' </summary>
    Private Function DatePart2To_Char(ByVal Txt As String) As String
        Dim Pos As Integer
        Dim Pos1 As Integer
        Dim Pos2 As Integer
        Dim Pos3 As Integer
        Dim Pos5 As Integer
        Dim Pos6 As Integer

        Dim decoded As String
        Dim Intervalas As String
        Dim Data As String
        Dim MyArgs As String

        decoded = ""
        MyArgs = ""
        Intervalas = ""
        Data = ""

        Pos = InStr(Txt.ToUpper, "DATEPART(")
        Do While Pos > 0

            If Pos > 0 Then
                Pos5 = Pos
                decoded = Ora_to_MySQL_View.GetDeCode(Txt, "DATEPART", Pos6)
            End If

            If Left(decoded, 1) = "(" Then
                decoded = Mid(decoded, 2, Len(decoded))
            End If

            If Right(decoded, 1) = ")" Then
                decoded = Mid(decoded, 1, Len(decoded) - 1)
            End If

            Pos1 = InStr(decoded, ",")
            If Pos1 > 0 Then
                Intervalas = Mid(decoded, 1, Pos1 - 1)
                Data = Mid(decoded, Pos1 + 1, Len(decoded))
            End If

            If Intervalas.ToUpper = "YEAR" Then
                Intervalas = "'yyyy'"
            ElseIf Intervalas.ToUpper = "MONTH" Then
                Intervalas = "'mm'"
            ElseIf Intervalas.ToUpper = "DAY" Then
                Intervalas = "'dd'"
            ElseIf Intervalas.ToUpper = "WEEK" Then
                Intervalas = "'ww'"
            ElseIf Intervalas.ToUpper = "WEEKDAY" Then
                Intervalas = "'D'"
            End If

            decoded = "TO_CHAR(" + Data + "," + Intervalas + ")"

            Dim Before As String
            Dim After As String
            Before = Mid(Txt, 1, Pos5 - 1)
            After = Mid(Txt, Pos6 + 1, Len(Txt))
            Txt = Before & decoded & After
            Pos = InStr(Pos + 1, Txt.ToUpper, "DATEPART(")
        Loop

        Return Txt
    End Function

    ''' <summary>
    ''' Removes the row limit from the first SELECT TOP only. The count is read from just after
    ''' "SELECT TOP " up to the next space. If it is numeric, "SELECT " is kept and the text resumes
    ''' after that space. Trace: "SELECT TOP 10 a FROM t" finds the count 10 and the space at
    ''' position 14, which gives "SELECT a FROM t". A count that is not numeric, such as (10),
    ''' leaves the text unchanged.
    ''' </summary>
    Public Function RemoveTopKeyword(ByVal Txt As String) As String
        Dim Pos As Integer
        Dim Pos1 As Integer
        Dim Pos5 As Integer
        Dim decoded As String = ""
        Dim TmpVal As String
        TmpVal = ""

        Dim Out As String

        Out = Txt

        Pos = InStr(Txt.ToUpper, "SELECT TOP")

        If Pos > 0 Then
            Dim TopValue As String = ""
            For Pos5 = Pos + 11 To Len(Txt)
                If Mid(Txt, Pos5, 1) <> " " Then
                    TopValue = TopValue + Mid(Txt, Pos5, 1)
                Else
                    Pos1 = Pos5
                    Exit For
                End If
            Next
            If IsNumeric(TopValue) Then
                ' When the word PERCENT follows, seven more characters are skipped so the word is
                ' cut along with the number; a name such as PercentDone stays.
                If Text.RegularExpressions.Regex.IsMatch(Mid(Txt, Pos1 + 1), "^PERCENT\b", Text.RegularExpressions.RegexOptions.IgnoreCase) Then
                    Pos1 = Pos1 + 7
                End If
                ' The first Pos + 6 characters end with the space after SELECT. With PERCENT,
                ' "SELECT TOP 5 PERCENT a" becomes "SELECT  a", keeping the space that followed
                ' PERCENT.
                Out = Mid(Txt, 1, Pos + 6) + Mid(Txt, Pos1 + 1, Len(Txt))
            End If
        End If
        Return Out

    End Function

    ''' <summary>
    ''' Returns the match position only when the character at Tmp1 + Len(SearchTxt) + 1 is a space
    ''' and the match is at the start or follows a space or comma. Otherwise it returns 0.
    ''' </summary>
    Function MyInStr(ByVal Txt As String, ByVal SearchTxt As String, Optional ByVal Pos As Integer = 0) As Integer
        Dim Tmp1 As Integer = 0
        Dim Tmp2 As Integer

        If Pos = 0 Then 'fix Instr(..) couldn't allow Pass  Nothing have to pass 1 (start)
            Tmp1 = InStr(Txt, SearchTxt)
        Else
            Tmp1 = InStr(Pos, Txt, SearchTxt)
        End If

        If Tmp1 > 0 Then
            If Mid(Txt, Tmp1 + Len(SearchTxt) + 1, 1) = " " And (Tmp1 = 1 OrElse Mid(Txt, Tmp1 - 1, 1) = " " OrElse Mid(Txt, Tmp1 - 1, 1) = ",") Then
                Tmp1 = Tmp1
            Else
                Tmp1 = 0
            End If
        End If

        Return Tmp1
    End Function
End Module
