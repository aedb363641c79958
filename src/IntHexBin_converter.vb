''' <summary>
''' Converts between integers and their binary and hex text, with the hex-binary conversions going
''' through an integer.
''' </summary>
Public Class IntHexBin_converter
    Public Shared Function IntToBin(i As Integer) As String
        ' The binary digits are padded to at least four: 5 -> "101" -> "0101". Negatives give
        ' two's complement, as IntToHex does.
        Return Convert.ToString(i, 2).PadLeft(4, "0"c)
    End Function

    Public Shared Function IntToHex(i As Integer) As String
        ' Upper-case, unpadded: 255 gives "FF" and -1 gives "FFFFFFFF".
        Return Convert.ToString(i, 16).ToUpper
    End Function

    Public Shared Function BinToInt(bin As String) As Integer
        Return Convert.ToInt32(bin, 2)
    End Function

    Public Shared Function HexToInt(hex As String) As Integer
        Return Convert.ToInt32(hex, 16)
    End Function

    Public Shared Function HexToBin(hex As String) As String
        ' "A" gives 10, which IntToBin turns into "1010".
        Return IntToBin(HexToInt(hex))
    End Function

    Public Shared Function BinToHex(bin As String) As String
        Return IntToHex(BinToInt(bin))
    End Function

End Class
