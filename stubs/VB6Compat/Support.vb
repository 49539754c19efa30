' Stand-in for Microsoft.VisualBasic.Compatibility.VB6.Support (the VB6 compatibility library),
' with only the members the program calls.
Imports System.Drawing
Imports System.Runtime.CompilerServices

Namespace Microsoft.VisualBasic.Compatibility.VB6

    <Global.Microsoft.VisualBasic.HideModuleName()>
    Public Module Support

        Private ItemDatas As New ConditionalWeakTable(Of Object, Object)
        Private TwipsPerPixel As Double = 0

        ' VB6 Format: dates with d/m/y/h/n/s/AM/PM codes, numbers (and numeric strings) with 0 # . ,
        Public Function Format(ByVal Expression As Object, ByVal Style As String) As String
            If TypeOf Expression Is Date Then
                Return CDate(Expression).ToString(DateStyle(Style))
            ElseIf IsNumeric(Expression) Then
                ' Style goes to Double.ToString as a .NET pattern, so VB6 named formats such as
                ' Percent or Currency are not recognised as the library recognises them.
                Return CDbl(Expression).ToString(Style)
            End If
            ' Any other value comes back as CStr with Style unused, where the library applies the
            ' string codes @, &, < and >.
            Return CStr(Expression)
        End Function

        ' Turns a VB6 date format into a .NET custom one; m/mm straight after h/hh is minutes.
        Private Function DateStyle(ByVal Style As String) As String
            Dim Result As New System.Text.StringBuilder
            Dim i As Integer = 0
            Dim LastCode As Char = " "c
            Dim Ampm As Boolean = Style.IndexOf("AM/PM", StringComparison.OrdinalIgnoreCase) >= 0
            While i < Style.Length
                Dim c As Char = Char.ToLower(Style(i))
                If String.Compare(Style, i, "AM/PM", 0, 5, True) = 0 Then
                    Result.Append("tt")
                    i += 5
                    Continue While
                End If
                Dim n As Integer = 1
                While i + n < Style.Length AndAlso Char.ToLower(Style(i + n)) = c
                    n += 1
                End While
                Select Case c
                    Case "d"c, "y"c, "s"c
                        Result.Append(c, n)
                    Case "m"c
                        Result.Append(If(LastCode = "h"c AndAlso n <= 2, "m"c, "M"c), n)
                    Case "n"c
                        Result.Append("m"c, n)
                    Case "h"c
                        Result.Append(If(Ampm, "h"c, "H"c), n)
                    Case Else
                        For k As Integer = 0 To n - 1
                            Result.Append("\"c).Append(Style(i + k))
                        Next
                        i += n
                        Continue While
                End Select
                LastCode = c
                i += n
            End While
            If Result.Length = 1 Then Result.Insert(0, "%")
            Return Result.ToString()
        End Function

        Private Function PixelTwips() As Double
            If TwipsPerPixel = 0 Then
                Using g As Graphics = Graphics.FromHwnd(IntPtr.Zero)
                    TwipsPerPixel = 1440 / g.DpiX
                End Using
            End If
            Return TwipsPerPixel
        End Function

        Public Function PixelsToTwipsX(ByVal X As Double) As Double
            Return X * PixelTwips()
        End Function

        ''' <summary>
        ''' Y uses the horizontal DPI too, where the library takes the screen's vertical DPI.
        ''' </summary>
        Public Function PixelsToTwipsY(ByVal Y As Double) As Double
            Return Y * PixelTwips()
        End Function

        Public Function TwipsToPixelsX(ByVal X As Double) As Double
            Return X / PixelTwips()
        End Function

        Public Function TwipsToPixelsY(ByVal Y As Double) As Double
            Return Y / PixelTwips()
        End Function

        ' The data goes with the item object itself, as VB6's ItemData goes with the item.
        Public Function GetItemData(ByVal LB As ListBox, ByVal Index As Integer) As Integer
            Dim Data As Object = Nothing
            If ItemDatas.TryGetValue(LB.Items(Index), Data) Then Return CInt(Data)
            Return 0
        End Function

        Public Sub SetItemData(ByVal LB As ListBox, ByVal Index As Integer, ByVal ItemData As Integer)
            ItemDatas.Remove(LB.Items(Index))
            ItemDatas.Add(LB.Items(Index), ItemData)
        End Sub

    End Module

    ' VB6 "String * n": Value always holds exactly n characters.
    Public Class FixedLengthString
        Private ReadOnly Length As Integer
        Private Text As String

        Public Sub New(ByVal MaxChars As Integer)
            Length = MaxChars
            Text = Space(MaxChars)
        End Sub

        Public Property Value() As String
            Get
                Return Text
            End Get
            Set(ByVal NewValue As String)
                Text = Left(NewValue & Space(Length), Length)
            End Set
        End Property
    End Class

End Namespace
