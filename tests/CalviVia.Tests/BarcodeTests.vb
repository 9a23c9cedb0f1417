''' <summary>
''' Each symbology's bars, read back from the image pixel by pixel, against the standard's module
''' pattern: "1" a bar, "0" a space, quiet zones included.
''' </summary>
Public Class BarcodeTests
    Private Shared Function Modules(ByVal img As Image) As String
        Dim bmp As New Bitmap(img)
        Dim s As New Text.StringBuilder
        For x = 0 To bmp.Width - 1
            s.Append(If(bmp.GetPixel(x, 0).R < 128, "1", "0"))
        Next
        Return s.ToString
    End Function

    <Fact>
    Sub Code128SetBHasStartDataCheckAndStop()
        ' "AB": start B 104, A 33, B 34, check (104 + 33 + 2 * 34) mod 103 = 102, stop.
        Dim quiet As New String("0"c, 10)
        Assert.Equal(quiet & "11010010000" & "10100011000" & "10001011000" & "11110101110" & "1100011101011" & quiet,
                     Modules(New Global.CalviVia.Code128_CharacterSetB().Generate("AB", True)))
    End Sub

    <Fact>
    Sub Code39IsFramedByStartAndStopStars()
        ' Wide elements are three modules, each character is followed by a narrow space.
        Dim star As String = "100010111011101"
        Dim quiet As New String("0"c, 10)
        Assert.Equal(quiet & star & "0" & "111010100010111" & "0" & "111010001010111" & "0" & star & "0" & quiet,
                     Modules(New Global.CalviVia.Code39().Generate("A1")))
    End Sub

    <Fact>
    Sub Ean13ComputesItsCheckDigitFromTheFirstTwelve()
        ' 400638133393 has check digit 1; the 9 given last is not drawn.
        Dim quiet As New String("0"c, 11)
        Assert.Equal(quiet & "101" & "0001101" & "0100111" & "0101111" & "0111101" & "0001001" & "0110011" & "01010" &
                     "1000010" & "1000010" & "1000010" & "1110100" & "1000010" & "1100110" & "101" & quiet,
                     Modules(New Global.CalviVia.EAN13().Generate("4006381333939")))
    End Sub
End Class
