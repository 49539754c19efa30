' Text helpers for delimited data. SplitQuoted splits a line on a caller-given delimiter and keeps
' any field that starts with TextQ whole up to its closing quote. ChopQ strips the quote
' characters afterwards, and RetSelCols shrinks a column array to the selected entries.
Option Strict Off
Option Explicit On
Module TextModule
    ''' <summary>
    ''' With DF "," and a double-quote TextQ, a,"b,c",d yields a, "b,c" and d, with the quotes kept.
    ''' A trailing delimiter adds an empty last field. SuccessFlag becomes False if a closing quote
    ''' is missing or is not followed by DF. In that case c still receives the fields gathered so
    ''' far.
    ''' </summary>
    Public Sub SplitQuoted(txt As String, ByRef c() As String, ByRef SuccessFlag As Boolean, ByVal DF As String)

        'Parsing text string into coma separated
        ' string c() and make check it

        Dim Start_Unit As Int32 = 1, i, j, UB As Int32, Temp() As String
        ReDim Temp(0)
        SuccessFlag = True
        Do While Start_Unit <= Len(txt)

            i = InStr(Start_Unit, txt, DF)

            If i Then
                If j Then ReDim Preserve Temp(j)
                Temp(j) = Mid(txt, Start_Unit, i - Start_Unit)

                If Left(Temp(j), 1) = TextQ Then
                    i = InStr(Start_Unit + 1, txt, TextQ)

                    If i Then

                        If i = Len(txt) Then
                            Temp(j) = Mid(txt, Start_Unit, i - (Start_Unit - 1))

                        ElseIf i < Len(txt) Then

                            If Mid(txt, i + 1, 1) <> DF Then
                                SuccessFlag = False
                                Exit Do
                            Else
                                Temp(j) = Mid(txt, Start_Unit, i - (Start_Unit - 1))
                            End If

                        End If

                    Else
                        SuccessFlag = False
                        Exit Do
                    End If

                    ' Steps past the closing quote and the delimiter after it.
                    Start_Unit = i + 2
                Else
                    Start_Unit = i + 1
                End If

            Else

                If j Then ReDim Preserve Temp(j)
                ' The last field is taken without any quote check.
                Temp(j) = Mid$(txt, Start_Unit, Len(txt) - (Start_Unit - 1))
                Start_Unit = Len(txt) + 1

            End If

            j = j + 1

        Loop

        If Right(txt, 1) = DF Then

            If j Then ReDim Preserve Temp(j)
            Temp(j) = ""

        End If
        ReDim c(UBound(Temp))
        For UB = 0 To UBound(Temp)
            c(UB) = Temp(UB)
        Next UB
    End Sub
    Function ChopQ(txt As String, TxtQ As String) As String
        Return Replace(txt, TxtQ, "")
    End Function
    ''' <summary>
    ''' Keeps TCols(i) only where CSDCols(i).SSelected is 1, in the same order: {A,B,C} with flags
    ''' {1,0,1} becomes {A,C}. CSDCols must have at least as many entries as TCols.
    ''' </summary>
    Public Sub RetSelCols(ByRef TCols() As String, ByRef CSDCols() As SrcDCols)
        Dim COuntSel As Short
        Dim i As Short
        Dim TSelCols() As String
        ReDim TSelCols(0)
        COuntSel = 0
        For i = 0 To UBound(TCols) Step +1
            If CSDCols(i).SSelected = 1 Then
                If COuntSel > 0 Then ReDim Preserve TSelCols(UBound(TSelCols) + 1)
                TSelCols(COuntSel) = TCols(i)
                COuntSel = COuntSel + 1
            End If
        Next i
        ReDim TCols(UBound(TSelCols))
        For i = 0 To UBound(TSelCols) Step +1
            TCols(i) = TSelCols(i)
        Next i
    End Sub
End Module
