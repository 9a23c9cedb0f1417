Imports System.Text

''' <summary>
''' Turns bar and space widths into an image, one pixel per module, black bars on white. The
''' print layouts scale the image into their own rectangle, so it has no size of its own.
''' </summary>
Module BarcodeImage
    Private Const BarHeight As Integer = 50

    ''' <summary>
    ''' widths holds one digit per element, bars and spaces in turn, starting with a bar. quiet is
    ''' the number of blank modules left on each side.
    ''' </summary>
    Friend Function DrawWidths(ByVal widths As String, ByVal quiet As Integer) As Image
        Dim modules As New StringBuilder
        For i = 0 To widths.Length - 1
            modules.Append(If(i Mod 2 = 0, "1"c, "0"c), Val(widths(i)))
        Next
        Return DrawModules(modules.ToString, quiet)
    End Function

    ''' <summary>
    ''' modules holds one character per module: "1" is a bar, "0" a space.
    ''' </summary>
    Friend Function DrawModules(ByVal modules As String, ByVal quiet As Integer) As Image
        Dim bmp As New Bitmap(modules.Length + quiet * 2, BarHeight)
        Using g As Graphics = Graphics.FromImage(bmp)
            g.Clear(Color.White)
            For i = 0 To modules.Length - 1
                If modules(i) = "1"c Then g.FillRectangle(Brushes.Black, quiet + i, 0, 1, BarHeight)
            Next
        End Using
        Return bmp
    End Function
End Module

''' <summary>
''' Code 128, character set B (ASCII 32 to 127): start B, the data, the modulo-103 check character
''' and the stop.
''' </summary>
Public Class Code128_CharacterSetB
    ' Element widths of the symbol values 0 to 105, then the stop (106).
    Private Shared ReadOnly Patterns() As String = { _
        "212222", "222122", "222221", "121223", "121322", "131222", "122213", "122312", "132212", "221213", _
        "221312", "231212", "112232", "122132", "122231", "113222", "123122", "123221", "223211", "221132", _
        "221231", "213212", "223112", "312131", "311222", "321122", "321221", "312212", "322112", "322211", _
        "212123", "212321", "232121", "111323", "131123", "131321", "112313", "132113", "132311", "211313", _
        "231113", "231311", "112133", "112331", "132131", "113123", "113321", "133121", "313121", "211331", _
        "231131", "213113", "213311", "213131", "311123", "311321", "331121", "312113", "312311", "332111", _
        "314111", "221411", "431111", "111224", "111422", "121124", "121421", "141122", "141221", "112214", _
        "112412", "122114", "122411", "142112", "142211", "241211", "221114", "413111", "241112", "134111", _
        "111242", "121142", "121241", "114212", "124112", "124211", "411212", "421112", "421211", "212141", _
        "214121", "412121", "111143", "111341", "131141", "114113", "114311", "411113", "411311", "113141", _
        "114131", "311141", "411131", "211412", "211214", "211232", "2331112"}

    ' quietZone True leaves the ten blank modules Code 128 wants on each side of the bars.
    Public Function Generate(ByVal code As String, ByVal quietZone As Boolean) As Image
        Dim check As Integer = 104
        Dim widths As New StringBuilder(Patterns(104))
        For i = 0 To Len(code) - 1
            ' In set B a character's value is its ASCII code less 32.
            Dim value As Integer = AscW(code(i)) - 32
            check += value * (i + 1)
            widths.Append(Patterns(value))
        Next
        widths.Append(Patterns(check Mod 103)).Append(Patterns(106))
        Return DrawWidths(widths.ToString, If(quietZone, 10, 0))
    End Function
End Class

''' <summary>
''' Code 39 between its "*" start and stop characters, wide elements three modules wide, with no
''' check character (it is optional in Code 39).
''' </summary>
Public Class Code39
    Private Const Chars As String = "0123456789ABCDEFGHIJKLMNOPQRSTUVWXYZ-. *$/+%"
    ' Element widths of each character of Chars, in the same order.
    Private Shared ReadOnly Patterns() As String = { _
        "111331311", "311311113", "113311113", "313311111", "111331113", "311331111", "113331111", "111311313", _
        "311311311", "113311311", "311113113", "113113113", "313113111", "111133113", "311133111", "113133111", _
        "111113313", "311113311", "113113311", "111133311", "311111133", "113111133", "313111131", "111131133", _
        "311131131", "113131131", "111111333", "311111331", "113111331", "111131331", "331111113", "133111113", _
        "333111111", "131131113", "331131111", "133131111", "131111313", "331111311", "133111311", "131131311", _
        "131313111", "131311131", "131113131", "111313131"}

    Public Function Generate(ByVal code As String) As Image
        Dim widths As New StringBuilder
        For Each c As Char In "*" & code & "*"
            ' The last "1" is the narrow space between characters.
            widths.Append(Patterns(Chars.IndexOf(c))).Append("1")
        Next
        Return DrawWidths(widths.ToString, 10)
    End Function
End Class

''' <summary>
''' EAN-13 from the first 12 digits of the code, its check digit computed from them.
''' </summary>
Public Class EAN13
    ' Set A of the digits 0 to 9; set C is set A inverted, set B is set C reversed.
    Private Shared ReadOnly SetA() As String = {"0001101", "0011001", "0010011", "0111101", "0100011", "0110001", "0101111", "0111011", "0110111", "0001011"}
    ' The first digit is not drawn: it picks which of the next six digits take set B.
    Private Shared ReadOnly Parity() As String = {"AAAAAA", "AABABB", "AABBAB", "AABBBA", "ABAABB", "ABBAAB", "ABBBAB", "ABABAB", "ABABBA", "ABBABA"}

    Public Function Generate(ByVal code As String) As Image
        Dim digits As String = code.Substring(0, 12)
        Dim sum As Integer
        For i = 0 To 11
            sum += Val(digits(i)) * If(i Mod 2 = 0, 1, 3)
        Next
        digits &= (10 - sum Mod 10) Mod 10
        Dim modules As New StringBuilder("101")
        For i = 1 To 12
            Dim a As String = SetA(Val(digits(i)))
            Dim c As String = a.Replace("0", "x").Replace("1", "0").Replace("x", "1")
            If i = 7 Then modules.Append("01010")
            If i > 6 Then
                modules.Append(c)
            ElseIf Parity(Val(digits(0)))(i - 1) = "B"c Then
                modules.Append(StrReverse(c))
            Else
                modules.Append(a)
            End If
        Next
        modules.Append("101")
        Return DrawModules(modules.ToString, 11)
    End Function
End Class
