''' <summary>
''' Rewrites the text of an Oracle CREATE VIEW statement into SQL Server syntax using only string
''' search and splicing. OraToMSSQLView runs its passes in a fixed order. First, DECODE calls are
''' converted one at a time through GetDeCode and ConvertDecode, and NVL becomes ISNULL. Next, the
''' FORCE, OR REPLACE and EDITIONABLE keywords are cut out and TO_NUMBER becomes CAST. Then
''' ToChar2Convert and ToDate2Convert turn TO_CHAR and TO_DATE calls that carry a format into
''' CONVERT, with ChopOraDateSymbols removing the quoted format for both. Names masked by
''' ChangeFuncNameToHash at the start are restored by RestoreHashedName only after every rewrite
''' pass.
''' </summary>
Module Ora_To_MSSQLView

  Public Function OraToMSSQLView(ByVal OraViewText As String) As String


    Dim NVLpos As String = ""
    Dim NewText As String = OraViewText
    Dim ResultStr As String = ""
    Dim DeCodeTxt As String = ""
    Dim OtherPart As String = ""
    Dim Pos As Integer = 0

    If String.IsNullOrEmpty(OraViewText) Then Return OraViewText
    NewText = OraViewText
    'bezpieczenstwo - zas‡ona dla funkcji, ktŲre dziaˆajš podobnie w Oracle i SQLSERVER
    Call ChangeFuncNameToHash(NewText, "decode")
    Call ChangeFuncNameToHash(NewText, "to_number")
    Call ChangeFuncNameToHash(NewText, "to_char")
    Call ChangeFuncNameToHash(NewText, "to_date")

    While IsDeCodeExisting(NewText)
      ' NVLpos is the text before the first "decode" in any case, and Pos is where the call ends.
      ' A Pos of 0 stops the loop.
      NVLpos = Mid(NewText, 1, InStr(LCase(NewText), "decode") - 1)
      DeCodeTxt = GetDeCode(NewText, "decode", Pos)
      If Pos = 0 Then Exit While
      OtherPart = Mid(NewText, Pos + 1)
      ResultStr = NVLpos + ConvertDecode(DeCodeTxt) + OtherPart
      NewText = ResultStr
    End While
    '-- nvl
    NewText = Replace(NewText, "NVL(", "ISNULL(")
    NewText = Replace(NewText, "nvl(", "isnull(")

    ResultStr = NewText
    'usunięcie force gdy wystepuje w kodzie
    Dim ForcePos As Integer
    ' For "CREATE OR REPLACE FORCE VIEW v", ForcePos is 8. Keeping 18 characters gives "CREATE OR
    ' REPLACE ", and resuming at 25 skips "FORCE ".
    If InStr(ResultStr.ToUpper(), "CREATE OR REPLACE FORCE") > 0 Then
      ForcePos = 0
      ForcePos = InStr(ResultStr.ToUpper(), "OR REPLACE FORCE")
      ResultStr = Mid(ResultStr, 1, ForcePos + 10) + Mid(ResultStr, ForcePos + 17, Len(ResultStr))
    End If

    Dim CREATEpos As Integer
    ' Keeps "CREATE " and resumes after the 17-character phrase, so "CREATE OR REPLACE VIEW v"
    ' becomes "CREATE  VIEW v".
    If InStr(ResultStr.ToUpper(), "CREATE OR REPLACE") > 0 Then
      CREATEpos = 0
      CREATEpos = InStr(ResultStr.ToUpper(), "CREATE OR REPLACE")
      ResultStr = Mid(ResultStr, 1, CREATEpos + 6) + Mid(ResultStr, CREATEpos + 17, Len(ResultStr))
    End If

    Dim VIEWpos As Integer
    ' NONEDITIONABLE must go first, because "EDITIONABLE VIEW" also matches inside it and would
    ' leave "NON" behind.
    If InStr(ResultStr.ToUpper(), "NONEDITIONABLE VIEW") > 0 Then
      VIEWpos = 0
      VIEWpos = InStr(ResultStr.ToUpper(), "NONEDITIONABLE VIEW")
      ResultStr = Mid(ResultStr, 1, VIEWpos - 1) + Mid(ResultStr, VIEWpos + 14, Len(ResultStr))
    End If

    Dim EDITIONABLEVIEWPOS As Integer
    If InStr(ResultStr.ToUpper(), "EDITIONABLE VIEW") > 0 Then
      EDITIONABLEVIEWPOS = 0
      EDITIONABLEVIEWPOS = InStr(ResultStr.ToUpper(), "EDITIONABLE VIEW")
      ResultStr = Mid(ResultStr, 1, EDITIONABLEVIEWPOS - 1) + Mid(ResultStr, EDITIONABLEVIEWPOS + 11, Len(ResultStr))
    End If

    While InStr(ResultStr.ToUpper(), "TO_NUMBER(") > 0
      Dim BeforePos As Integer
      Dim FirstPart As String = ""
      Dim FunctionPart As String = ""
      Dim LastPart As String = ""
      Dim NewFunction As String = ""
      BeforePos = 0
      Pos = 0
      FirstPart = ""
      FunctionPart = ""
      LastPart = ""
      NewFunction = ""
      BeforePos = InStr(ResultStr.ToUpper(), "TO_NUMBER(")
      FunctionPart = GetDeCode(ResultStr, "TO_NUMBER", Pos)
      FirstPart = Mid(ResultStr, 1, BeforePos - 1)
      ' Pos is an end position within the whole string because GetDeCode scanned all of ResultStr.
      LastPart = Mid(ResultStr, Pos + 1, Len(ResultStr))
      NewFunction = "CAST" + FunctionPart

      ' The last character of the extracted part becomes " AS INT)", so "(col)" turns into
      ' "CAST(col AS INT)".
      NewFunction = Mid(NewFunction, 1, Len(NewFunction) - 1) + " AS INT)"
      ResultStr = FirstPart + NewFunction + LastPart
    End While
    ResultStr = ToChar2Convert(ResultStr)
    ResultStr = ToDate2Convert(ResultStr)

    ResultStr = RestoreHashedName(ResultStr, "d#ecode")
    ResultStr = RestoreHashedName(ResultStr, "t#o_number")
    ResultStr = RestoreHashedName(ResultStr, "t#o_char")
    ResultStr = RestoreHashedName(ResultStr, "t#o_date")
    ResultStr = RemoveOwnName(ResultStr)
    ' Replaces every occurrence, in any letter case.
    ResultStr = Replace(ResultStr, "SYSDATE", "GETDATE()", 1, , CompareMethod.Text)
    Return ResultStr
  End Function


  Private Function ToChar2Convert(ByVal Txt As String) As String
    Dim DeCodePos As Integer = 0
    Dim DeCodePosBack As Integer = 0
    Dim PLSQLAfterDeC As Integer = 0
    Dim OraDeCode As String = ""

    DeCodePos = InStr(Txt.ToUpper(), "TO_CHAR(")
    While DeCodePos > 0
      If DeCodePos > 0 Then
        DeCodePosBack = DeCodePos
        OraDeCode = GetDeCode(Mid(Txt, DeCodePos), "TO_CHAR", PLSQLAfterDeC)
        ' GetDeCode scanned only the slice starting at DeCodePos, so adding DeCodePos - 1 makes
        ' its end position absolute.
        PLSQLAfterDeC += DeCodePos - 1
      End If
      ' Only a call that has a quoted format argument is rewritten; the others stay unchanged.
      If InStr(OraDeCode, "'") > 0 Then
        OraDeCode = ChopOraDateSymbols(OraDeCode)
        OraDeCode = "CONVERT(Varchar," + OraDeCode
        Dim FirstPart As String = ""
        Dim LastPart As String = ""
        FirstPart = Mid(Txt, 1, DeCodePosBack - 1)
        LastPart = Mid(Txt, PLSQLAfterDeC + 1, Len(Txt))
        Txt = FirstPart + OraDeCode + LastPart
      End If
      ' Searching from one past the current match moves on even when nothing was replaced.
      DeCodePos += 1
      DeCodePos = InStr(DeCodePos, Txt.ToUpper(), "TO_CHAR(")
    End While
    Return Txt
  End Function
  ''' <summary>
  ''' Mirrors ToChar2Convert, targeting CONVERT(DATETIME, ...).
  ''' </summary>
  Private Function ToDate2Convert(ByVal Txt As String) As String
    Dim DeCodePos As Integer = 0
    Dim DeCodePosBack As Integer = 0
    Dim PLSQLAfterDeC As Integer = 0
    Dim OraDeCode As String = ""

    DeCodePos = InStr(Txt.ToUpper(), "TO_DATE(")
    While DeCodePos > 0
      If DeCodePos > 0 Then
        DeCodePosBack = DeCodePos
        OraDeCode = GetDeCode(Mid(Txt, DeCodePos), "TO_DATE", PLSQLAfterDeC)
        PLSQLAfterDeC += DeCodePos - 1
      End If
      If InStr(OraDeCode, "'") > 0 Then
        OraDeCode = ChopOraDateSymbols(OraDeCode)
        OraDeCode = "CONVERT(DATETIME," + OraDeCode
        Dim FirstPart As String = ""
        Dim LastPart As String = ""
        FirstPart = Mid(Txt, 1, DeCodePosBack - 1)
        LastPart = Mid(Txt, PLSQLAfterDeC + 1, Len(Txt))
        Txt = FirstPart + OraDeCode + LastPart
      End If
      DeCodePos += 1
      DeCodePos = InStr(DeCodePos, Txt.ToUpper(), "TO_DATE(")
    End While
    Txt = Replace(Txt, "STR_TO#_DATE", "STR_TO_DATE")

    Return Txt
  End Function

  ''' <summary>
  ''' Joins the text before the first quote to the text after the second quote. Without a pair of
  ''' quotes it returns an empty string.
  ''' </summary>
  Function ChopOraDateSymbols(ByVal Txt As String) As String
    Dim PomTxt As String = ""
    Dim Pos As Integer = 0
    'to date date w Oraclu wyglada tak (data, 'yyyy-MM-dd'), a w mysql tak (data)
    If Mid(Txt, 1, 1) = "(" Then Txt = Mid(Txt, 2, Len(Txt))
    Pos = InStr(Txt, "'")
    If Pos > 0 Then
      Dim FirstSeparPos As Integer = 0
      Dim BeforeFirst As String = ""
      Dim AfterSecond As String = ""
      FirstSeparPos = InStr(Pos + 1, Txt, "'")
      If FirstSeparPos > 0 Then
        ' The comma and any spaces before the opening quote are dropped, so "(col,'YYYY')" yields
        ' "col)".
        BeforeFirst = Mid(Txt, 1, Pos - 1).TrimEnd().TrimEnd(","c)
        AfterSecond = Mid(Txt, FirstSeparPos + 1, Len(Txt) - 1)
        PomTxt = BeforeFirst + AfterSecond
      End If
    End If
    Return PomTxt
  End Function

End Module
