Option Strict Off
Option Explicit On

Module Ora_to_MySQL_View
    Public Function OraToMySQLView(ByVal OraViewText As String) As String

        ' Nothing or an empty string is returned unchanged.
        If String.IsNullOrEmpty(OraViewText) Then Return OraViewText

        Dim OraView As String
        OraView = OraViewText
        Dim ConvertedView As String = ""
        Dim LeftPart As String = ""
        Dim RightPart As String = ""
        Dim FguresInBrace As String = ""
        Dim EndPos As Integer = 0

        ChangeFuncNameToHash(OraView, "decode")
        ChangeFuncNameToHash(OraView, "to_number")
        ChangeFuncNameToHash(OraView, "to_char")
        ChangeFuncNameToHash(OraView, "to_date")

        ' Each pass replaces the first unquoted decode call with ConvertDecode's output and loops
        ' until none remains outside literals or the first one found has no balanced brackets.
        Do While IsDeCodeExisting(OraView)
            LeftPart = Mid(OraView, 1, InStr(LCase(OraView), "decode") - 1)
            FguresInBrace = GetDeCode(OraView, "decode", EndPos)
            If EndPos = 0 Then Exit Do
            RightPart = Mid(OraView, EndPos + 1)
            ConvertedView = LeftPart & ConvertDecode(FguresInBrace) & RightPart
            OraView = ConvertedView
        Loop

        ' the decode() function is converted to - case when
        ' Mysql uses "" as irrelevant marking

        OraView = Replace(OraView, "NVL(", "IFNULL(")
        OraView = Replace(OraView, "nvl(", "ifnull(")
        OraView = Replace(OraView, """", "`")  ' mysql replaces "" to ``
        ConvertedView = OraView
        Dim placeForce As Integer
        If InStr(ConvertedView.ToUpper, "CREATE OR REPLACE FORCE") > 0 Then
            placeForce = 0
            placeForce = InStr(ConvertedView.ToUpper, "OR REPLACE FORCE")
            ' Keeps "OR REPLACE" and the char after it, then resumes after "FORCE" and its
            ' following space. "CREATE OR REPLACE FORCE VIEW v" becomes "CREATE OR REPLACE VIEW
            ' v".
            ConvertedView = Mid(ConvertedView, 1, placeForce + 10) & Mid(ConvertedView, placeForce + 17, Len(ConvertedView))
        End If

        Dim placeNONEDITIONABLE As Integer
        If InStr(ConvertedView.ToUpper, "NONEDITIONABLE VIEW") > 0 Then
            placeNONEDITIONABLE = 0
            placeNONEDITIONABLE = InStr(ConvertedView.ToUpper, "NONEDITIONABLE VIEW")
            ' Drops the 14 letters of NONEDITIONABLE and keeps the space before VIEW.
            ConvertedView = Mid(ConvertedView, 1, placeNONEDITIONABLE - 1) & Mid(ConvertedView, placeNONEDITIONABLE + 14, Len(ConvertedView))
        End If

        ' This must run after the NONEDITIONABLE step, because "EDITIONABLE VIEW" also matches
        ' inside "NONEDITIONABLE VIEW" and would leave "NON" behind.
        Dim placeEDITIONABLE As Integer
        If InStr(ConvertedView.ToUpper, "EDITIONABLE VIEW") > 0 Then
            placeEDITIONABLE = 0
            placeEDITIONABLE = InStr(ConvertedView.ToUpper, "EDITIONABLE VIEW")
            ' Drops the 11 letters of EDITIONABLE.
            ConvertedView = Mid(ConvertedView, 1, placeEDITIONABLE - 1) & Mid(ConvertedView, placeEDITIONABLE + 11, Len(ConvertedView))
        End If
        ' to_number
        Dim startTonumber As Integer
        Dim stopTonumber As Integer
        Dim PartBeforeToNumber As String
        Dim PartInside As String
        Dim PartAfterToNumber As String
        Dim PartInside2 As String

        Do While InStr(ConvertedView.ToUpper, "TO_NUMBER(") > 0
            stopTonumber = 0
            PartBeforeToNumber = ""
            PartInside = ""
            PartAfterToNumber = ""
            PartInside2 = ""
            startTonumber = InStr(ConvertedView.ToUpper, "TO_NUMBER(")
            PartInside = GetDeCode(ConvertedView, "TO_NUMBER", stopTonumber)
            PartBeforeToNumber = Mid(ConvertedView, 1, startTonumber - 1)
            PartAfterToNumber = Mid(ConvertedView, stopTonumber + 1, Len(ConvertedView))
            PartInside2 = "CAST" & PartInside
            ' Swaps the closing brace for " AS DECIMAL)", so "(x)" becomes "CAST(x AS DECIMAL)".
            PartInside2 = Mid(PartInside2, 1, Len(PartInside2) - 1) & " AS DECIMAL)"
            ConvertedView = PartBeforeToNumber & PartInside2 & PartAfterToNumber
        Loop
        startTonumber = 0

        If InStr(ConvertedView.ToUpper, "WITH READ ONLY") > 0 Then
            ' Mid copies the text in its actual casing, so the case-sensitive Replace finds it and
            ' removes every occurrence with that casing.
            ConvertedView = Replace(ConvertedView, Mid(ConvertedView, InStr(ConvertedView.ToUpper, "WITH READ ONLY"), 14), "")
        End If

        ' Runs while quoted names are still marked, so TO_CHAR and TO_DATE inside literals are not
        ' converted.
        ConvertedView = ConvertToChar2DateFormat(ConvertedView)

        ConvertedView = ConvertToDate2StrToDate(ConvertedView)

        'sysdate
        ConvertedView = Replace(ConvertedView, "SYSDATE", "NOW()", , , vbTextCompare)
        ConvertedView = RestoreHashedName(ConvertedView, "d#ecode")
        ConvertedView = RestoreHashedName(ConvertedView, "t#o_number")
        ConvertedView = RestoreHashedName(ConvertedView, "t#o_char")
        ConvertedView = RestoreHashedName(ConvertedView, "t#o_date")
        ConvertedView = RemoveOwnName(ConvertedView)
        OraToMySQLView = ConvertedView
        ' -----------------------------------------------------------------------------------------------

    End Function

    ' -----------------------------------------------------------------------------------------------------
    '                                            MySplit(string, Delimiter)
    ' Function splits string on parts by Delimiter
    ' Delimiters within quotes and within ROUND(...) are not used for splitting
    ' -----------------------------------------------------------------------------------------------------
    Public Function MySplit(ByVal Txt As String, ByVal Delimiter As String) As String()

        Dim QuoteChar As String = "'"
        Dim InQuotes As Boolean = False
        Dim OneChar As String = ""
        Dim OnePart As String = ""
        Dim Parts(0) As String
        Dim n As Integer = 0
        Dim j As Integer = 1
        Dim Depth As Integer = 0

        Do Until j > Len(Txt)
            OneChar = Mid(Txt, j, 1)
            ' A doubled apostrophe inside a literal flips the flag twice, so scanning stays inside
            ' the literal.
            If OneChar = QuoteChar Then
                If InQuotes Then
                    OnePart = OnePart & OneChar
                    InQuotes = False
                Else
                    OnePart = OnePart & OneChar
                    InQuotes = True
                End If
            ElseIf OneChar = Delimiter Then
                If InQuotes Or Depth > 0 Then
                    OnePart = OnePart & OneChar
                Else
                    ' Parts grows by one slot per delimiter; the slot after the last delimiter is
                    ' filled after the loop.
                    ReDim Preserve Parts(UBound(Parts) + 1)
                    Parts(n) = OnePart
                    n = n + 1
                    OnePart = ""
                End If
            ElseIf Mid(UCase(Txt), j, 5) = "ROUND" And Not InQuotes Then
                Dim RoundEnd As Integer = 0
                ' The whole ROUND call, up to its matching brace, is added to the current part so
                ' the commas between its arguments are not split on.
                OnePart = OnePart & "ROUND" & GetDeCode(Mid(Txt, j), "round", RoundEnd)
                If RoundEnd > 0 Then
                    ' RoundEnd counts from j, so j + RoundEnd - 1 is the closing brace in Txt and
                    ' the step below moves past it. With no closing brace, scanning stops.
                    j = j + RoundEnd - 1
                Else
                    j = Len(Txt)
                End If
            ElseIf OneChar = "(" And Not InQuotes Then
                Depth = Depth + 1
                OnePart = OnePart & OneChar
            ElseIf OneChar = ")" And Not InQuotes Then
                Depth = Depth - 1
                OnePart = OnePart & OneChar
            Else
                OnePart = OnePart & OneChar
            End If
            j = j + 1
        Loop

        ' A part that is only the closing brace of the list is not stored.
        If OnePart.Length > 0 And OnePart <> ")" Then
            If Depth < 0 And Mid(OnePart, Len(OnePart), 1) = ")" Then OnePart = Mid(OnePart, 1, Len(OnePart) - 1)
            Parts(n) = OnePart
        End If
        MySplit = Parts

    End Function

    ' Position of the first comma outside brackets and quoted text, or 0 when there is none.
    Function OuterCommaPos(ByVal Txt As String) As Integer
        Dim Depth As Integer = 0
        Dim InQuotes As Boolean = False
        For i As Integer = 1 To Len(Txt)
            Select Case Mid(Txt, i, 1)
                Case "'"
                    InQuotes = Not InQuotes
                Case "("
                    If Not InQuotes Then Depth = Depth + 1
                Case ")"
                    If Not InQuotes Then Depth = Depth - 1
                Case ","
                    If Not InQuotes And Depth = 0 Then Return i
            End Select
        Next
        Return 0
    End Function

    ' -----------------------------------------------------------------------------------------------------
    '                                            GetDeCode(string, KeyWord, Position)
    ' Function  returns substring which is picked up from string ( between brace after
    ' KeyWord and  end brace )
    ' for string "Sel 'chain', DEcode(a, b, c) From Table1" and keyword "decode" the result will be as follows
    ' (a, b, c)
    ' EndPos  -  start from 1 - the position of last brace counting from start in string
    ' -----------------------------------------------------------------------------------------------------
    Function GetDeCode(ByVal Txt As String, ByVal SeekFunName As String, ByRef EndPosition As Integer) As String

        Dim outputString As String = ""
        Dim startPos As Integer
        Dim EndPos As Integer
        Dim leftBrace As Integer
        Dim rightBrace As Integer
        Dim OneChar As String = ""

        leftBrace = 0
        rightBrace = 0
        If InStr(LCase(Txt), LCase(SeekFunName)) > 0 Then
            startPos = InStr(LCase(Txt), LCase(SeekFunName))
            ' Returns everything from just after the name to the brace that balances the first
            ' "(", spaces before "(" included. The name match ignores case.
            For i = startPos + Len(SeekFunName) To Len(Txt)
                OneChar = Mid(Txt, i, 1)
                If OneChar = "(" Then
                    leftBrace = leftBrace + 1
                    outputString = outputString & OneChar
                ElseIf OneChar = ")" Then
                    rightBrace = rightBrace + 1
                    outputString = outputString & OneChar
                    If leftBrace = rightBrace Then
                        EndPos = i
                        Exit For
                    End If
                Else
                    outputString = outputString & OneChar
                End If

            Next

        End If
        ' Stays 0 when the name is missing or its braces never balance; in the latter case the
        ' text runs to the end of Txt.
        EndPosition = EndPos
        GetDeCode = outputString

    End Function

    ' -------------------------------------------------------------------------------------------------
    '                                 GetMulDecode
    ' To work with only keyWord
    ' String Text is divided on parts by KeyWord
    ' example 1:  " 'aa', decode(b,c,d) , 'bb' , decode(g,h,j), 'ttt' from tab1"
    ' KeyWord here the string - "decode"
    '
    ' The strings "decode(b,c,d)" and "decode(g,h,j)" will be taken, pushed to the array of strings,
    ' and processed recursively when the function will deeper call itself.
    '
    ' ExprArr(0) = Decode(g,h,j)
    ' ExprArr(1) = Decode(b,c,d)
    '
    'p() array of integers stores start positions
    '
    ' ------------------------------------------------------------------------------------------------
    Public Function GetMulDecode(ByVal Txt As String, ByVal KeyWord As String, ByRef EndPos As Double) As String

        Dim p(0) As Integer           ' start position of ALL decode aou txt
        Dim ExprArr(0) As String      ' print parts of subs
        Dim LeftArr(0) As String      ' left part of sub in txt
        Dim RightArr(0) As String     ' right part of sub in txt
        Dim ExprBtwnBrace(0) As String ' Expressions among braces of decode

        ' Each pass removes the first "decode" keyword and keeps its argument text, so an outer
        ' call is collected before a call nested in it. For "decode(a,1,decode(b,2,'x','y'),'z')"
        ' this gives ExprArr(0) = "(a,1,decode(b,2,'x','y'),'z')" and ExprArr(1) =
        ' "(b,2,'x','y')".
        Dim i As Integer = 0
        Do While IsDeCodeExisting(Txt)
            ReDim Preserve ExprArr(i)
            ReDim Preserve RightArr(i)
            ReDim Preserve p(i)
            ReDim Preserve ExprBtwnBrace(i)
            LeftArr(i) = Mid(Txt, 1, InStr(LCase(Txt), "decode") - 1)
            ExprArr(i) = GetDeCode(Txt, "decode", p(i))
            If p(i) = 0 And i > 0 Then
                ReDim Preserve ExprArr(i - 1)
                Exit Do
            End If
            RightArr(i) = Mid(Txt, p(i) + 1)
            Txt = LeftArr(i) & ExprArr(i) & RightArr(i)
            i = i + 1
            ReDim Preserve LeftArr(i)
        Loop

        ' Only a chain of calls each nested in the one before is folded here; a call beside
        ' another stays as decode text for the caller's next pass.
        For i = 1 To UBound(ExprArr)
            If InStr(LCase(ExprArr(i - 1)), LCase("decode" & ExprArr(i))) = 0 Then
                ReDim Preserve ExprArr(i - 1)
                Exit For
            End If
        Next

        Dim ExpArr(UBound(ExprArr)) As String  ' reverse array of decodes

        'To save reversed ExprArr(i) to ExpArr(i)  -  last to - first etc.
        i = UBound(ExprArr)
        Dim j As Integer = 0
        ExpArr(j) = ExprArr(i)
        j = j + 1
        Do While i > 0
            ' The outer text still holds the inner keyword, so replacing the inner argument text
            ' with "#" leaves the placeholder "decode#". In the example, ExpArr(1) =
            ' "(a,1,decode#,'z')".
            ExpArr(j) = Replace(ExprArr(i - 1), ExprArr(i), "#")
            If i >= 1 Then i = i - 1
            j = j + 1
        Loop

        Dim CaseExpArr(UBound(ExprArr)) As String
        For i = 0 To UBound(ExpArr)
            CaseExpArr(i) = Decode2Case(ExpArr(i))
        Next

        Dim bigCase As String
        bigCase = ""

        ' Folds from the outermost entry down, pasting each inner CASE over the "decode#" of the
        ' one around it, so index 0 ends up as "CASE a WHEN 1 THEN CASE b WHEN 2 THEN 'x' ELSE 'y'
        ' END ELSE 'z' END".
        For i = UBound(CaseExpArr) To 1 Step -1
            If InStr(CaseExpArr(i), "decode#") > 0 Then
                bigCase = Replace(CaseExpArr(i), "decode#", CaseExpArr(i - 1))
                CaseExpArr(i - 1) = bigCase
            End If
        Next

        GetMulDecode = CaseExpArr(0)
    End Function

    'Decode(a, 'aa', a, a is null, trunc(sysdate), b)
    '@param(string) txt
    ' returns (string)
    Function ConvertDecode(ByVal Txt As String) As String

        Dim A As Integer = 0

        ' The caller passes only the bracketed arguments, so the keyword is put back for
        ' GetMulDecode to find.
        ConvertDecode = GetMulDecode("decode" & Txt, "decode", A)
    End Function
    'The result is delivered to - CaseExpArr(0)
    '

    Function Decode2Case(ByVal Txt As String) As String
        On Error Resume Next

        Dim CaseInTxt As String = "CASE"
        Dim OddNumberOfArg As Boolean
        ' trim txt if left or right parenthesis
        Txt = Trim(Txt)

        If Mid(Txt, 1, 1) = "(" Then
            Txt = Mid(Txt, 2, Len(Txt))
        End If
        If Mid(Txt, Len(Txt), 1) = ")" Then
            Txt = Mid(Txt, 1, Len(Txt) - 1)
        End If
        Dim ParamArr() As String ' prints parts of sub
        ' The closing brace of the list is cut above, so MySplit keeps a balanced trailing ")"
        ' in the last value.
        ParamArr = MySplit(Txt, ",")

        ' Check what argument will be ELSE 

        If (UBound(ParamArr) + 1) Mod 2 = 0 Then
            OddNumberOfArg = False
        Else
            OddNumberOfArg = True
        End If

        ' -------------------------- CONVERTING TO CASE FORMAT   -------------------

        CaseInTxt = CaseInTxt & " " & ParamArr(0)
        ' When - Then  is formed from the 2-nd to the last but one argument of Decode
        For i = 1 To UBound(ParamArr) - 1
            If i Mod 2 <> 0 Then
                CaseInTxt = CaseInTxt & " WHEN " & ParamArr(i)
            Else
                CaseInTxt = CaseInTxt & " THEN " & ParamArr(i)
            End If
        Next

        If OddNumberOfArg = True Then
            CaseInTxt = CaseInTxt & " THEN " & ParamArr(UBound(ParamArr))
        Else
            CaseInTxt = CaseInTxt & " ELSE " & ParamArr(UBound(ParamArr))
        End If
        CaseInTxt = CaseInTxt & " END"
        Decode2Case = CaseInTxt

    End Function

    Function IsDeCodeExisting(ByVal txt As String) As Boolean

        IsDeCodeExisting = False
        If InStr(LCase(txt), "decode") > 0 Then
            IsDeCodeExisting = True
        End If
    End Function


    '----------------------------- ChangeFuncNameToHash -----------
    Sub ChangeFuncNameToHash(ByRef Txt As String, ByVal FuncName As String)
        Dim position As Integer = 1
        Dim P As Integer = 0
        Dim F As Integer = 0

        Do While InStr(position, Txt.ToUpper, UCase(FuncName)) > 0 And position < Len(Txt)
            position = InStr(position, Txt.ToUpper, UCase(FuncName))

            If position > 0 Then

                If WithinQuotes(Txt, position) = "Yes" Then

                    Dim T1 As String = ""
                    Dim T2 As String = ""
                    Dim S As String = ""

                    T1 = Mid(Txt, 1, position - 1)
                    T2 = Mid(Txt, position + Len(FuncName), Len(Txt))
                    S = Mid(Txt, position, 1) & "#" & Mid(Txt, position + 1, Len(FuncName) - 1)
                    Txt = T1 & S & T2

                End If
            End If
            ' Moving one past the match keeps the same occurrence from being found again.
            position = position + 1
        Loop

    End Sub

    'A quote occurrence in SQL code.
    ' Particularly apostrophes can be met inside texts and comments, which we should not handle
    'This function is trying to find out - whether letters d#ecode or to_ d#ate or to_ d#ate are within quotation
    'If the letters within quotation - take no action  
    Function WithinQuotes(ByVal Txt As String, ByVal P As Integer) As String
        Dim Result As String = "No"
        Dim QFirst As Integer = 0
        ' An odd count of apostrophes up to P means P lies inside a string literal. The caller
        ' compares the "Yes"/"No" result as text.
        For i = 1 To P
            If Mid(Txt, i, 1) = "'" Then
                QFirst = QFirst + 1
            End If
        Next

        If QFirst = 0 Then
            Result = "No"
        ElseIf QFirst Mod 2 <> 0 Then
            Result = "Yes"
        Else
            Result = "No"
        End If

        WithinQuotes = Result
    End Function

    Private Function ConvertToChar2DateFormat(ByVal Txt As String) As String
        Dim Position As Integer = 0
        Dim StartC2D As Integer = 0 ' Start position
        Dim EndC2D As Integer = 0   ' End position
        Dim TxtC2D As String = ""

        Position = InStr(Txt.ToUpper, "TO_CHAR(")
        Do While Position > 0
            If Position > 0 Then
                StartC2D = Position
                TxtC2D = GetDeCode(Mid(Txt, StartC2D), "TO_CHAR", EndC2D)
                ' GetDeCode counts from the start of the substring, so this turns EndC2D into a
                ' position in Txt.
                If EndC2D > 0 Then EndC2D = EndC2D + StartC2D - 1
            End If
            ' If an operator MM then convert to mysql dateformat
            If InStr(TxtC2D, "'") > 0 Then
                TxtC2D = Mid(TxtC2D, 1, InStr(TxtC2D, "'") - 1) & ConvertDateSymbolsOra2MySQL(Mid(TxtC2D, InStr(TxtC2D, "'")))
                TxtC2D = "DATE_FORMAT" & TxtC2D
                Dim Txt1 As String = ""
                Dim Txt2 As String = ""
                Txt1 = Mid(Txt, 1, StartC2D - 1)
                Txt2 = Mid(Txt, EndC2D + 1, Len(Txt))
                Txt = Txt1 & TxtC2D & Txt2
            End If
            Position = Position + 1
            Position = InStr(Position, Txt.ToUpper, "TO_CHAR(")
        Loop
        ConvertToChar2DateFormat = Txt
    End Function

    Private Function ConvertToDate2StrToDate(ByVal Txt As String) As String
        Dim Position As Integer = 0
        Dim StartC2D As Integer = 0 ' Start position
        Dim EndC2D As Integer = 0   ' End position
        Dim TxtC2D As String = ""

        Position = InStr(Txt.ToUpper, "TO_DATE(")
        Do While Position > 0
            If Position > 0 Then
                StartC2D = Position
                TxtC2D = GetDeCode(Mid(Txt, StartC2D), "TO_DATE", EndC2D)
                If EndC2D > 0 Then EndC2D = EndC2D + StartC2D - 1
            End If
            ' If an operator MM then convert to mysql dateformat
            If InStr(TxtC2D, "'") > 0 Then
                TxtC2D = Mid(TxtC2D, 1, InStr(TxtC2D, "'") - 1) & ConvertDateSymbolsOra2MySQL(Mid(TxtC2D, InStr(TxtC2D, "'")))
                TxtC2D = "STR_TO#_DATE" & TxtC2D  ' STR_TO_DATE replaced to STR_TO#_DATE due to Replace(Txt,...)
                ' below , where "STR_TO_DATE" contains "to_date"
                Dim Txt1 As String = ""
                Dim Txt2 As String = ""
                Txt1 = Mid(Txt, 1, StartC2D - 1)
                Txt2 = Mid(Txt, EndC2D + 1, Len(Txt))
                Txt = Txt1 & TxtC2D & Txt2
            End If
            Position = Position + 1
            ' A converted call now reads STR_TO#_DATE and no longer matches; starting one past the
            ' current call skips one left unconverted.
            Position = InStr(Position, Txt.ToUpper, "TO_DATE(")
        Loop
        Txt = Replace(Txt, "STR_TO#_DATE", "STR_TO_DATE")
        ConvertToDate2StrToDate = Txt
    End Function

    Public Function ConvertDateSymbolsOra2MySQL(ByVal FunTxt As String) As String
        ' Order matters: "yyyy" must come before "yy" and "HH24" before "HH", or they would become
        ' "%y%y" and "%h24". Matching is case-sensitive, so mixed case such as "Mon" is not
        ' converted.
        FunTxt = Replace(FunTxt, "dd", "%d")
        FunTxt = Replace(FunTxt, "DD", "%d")
        FunTxt = Replace(FunTxt, "mon", "%b")
        FunTxt = Replace(FunTxt, "MON", "%b")
        FunTxt = Replace(FunTxt, "mm", "%m")
        FunTxt = Replace(FunTxt, "MM", "%m")
        FunTxt = Replace(FunTxt, "yyyy", "%Y")
        FunTxt = Replace(FunTxt, "YYYY", "%Y")
        FunTxt = Replace(FunTxt, "yy", "%y")
        FunTxt = Replace(FunTxt, "YY", "%y")
        FunTxt = Replace(FunTxt, "RR", "%y")
        FunTxt = Replace(FunTxt, "rr", "%y")
        FunTxt = Replace(FunTxt, "HH12", "%h")
        FunTxt = Replace(FunTxt, "hh12", "%h")
        FunTxt = Replace(FunTxt, "HH24", "%H")
        FunTxt = Replace(FunTxt, "hh24", "%H")
        FunTxt = Replace(FunTxt, "HH", "%h")
        FunTxt = Replace(FunTxt, "hh", "%h")
        FunTxt = Replace(FunTxt, "mi", "%i")
        FunTxt = Replace(FunTxt, "MI", "%i")
        FunTxt = Replace(FunTxt, "ss", "%s")
        FunTxt = Replace(FunTxt, "SS", "%S")
        ConvertDateSymbolsOra2MySQL = FunTxt

    End Function
    ' If the view name before SELECT is prefixed by its owner
    ' then remove the owner
    Public Function RemoveOwnName(ByVal Txt As String) As String
        Dim result As String = Txt
        Dim position As Integer = 0
        Dim p As Integer = 0
        Dim pselect As Integer = 0


        p = InStr(Txt, ".")
        pselect = InStr(Txt.ToUpper, " SELECT ")
        ' Only a dot before " SELECT " is taken as an owner prefix. With no " SELECT " at all, any
        ' dot returns the text unchanged.
        If p > pselect Then Return Txt

        If p > 0 Then
            For i = p To 1 Step -1
                If Mid(Txt, i, 1) = " " Then
                    position = i
                    Exit For
                End If
            Next

            If position > 0 Then
                Dim T1 As String = ""
                Dim T2 As String = ""
                T1 = Mid(Txt, 1, position)
                T2 = Mid(Txt, p + 1, Len(Txt))
                ' Cuts from after the space through the dot: "CREATE VIEW HR.EMP_V AS SELECT"
                ' becomes "CREATE VIEW EMP_V AS SELECT". With no space before the dot nothing is
                ' removed.
                result = T1 & T2
            End If
        End If
        RemoveOwnName = result
    End Function

    ' Removes the "#" after the first letter of each marked name, keeping the letters' case.
    Public Function RestoreHashedName(ByVal Txt As String, ByVal HashedName As String) As String
        Dim p As Integer = InStr(1, Txt, HashedName, vbTextCompare)
        Do While p > 0
            Txt = Mid(Txt, 1, p) & Mid(Txt, p + 2)
            p = InStr(p + 1, Txt, HashedName, vbTextCompare)
        Loop
        RestoreHashedName = Txt
    End Function
End Module
