Public Class IntHexBin_converter
    Public Shared Function IntToBin(i As Integer) As String
        ' The binary digits are read back as a decimal Int32 and padded to at least four digits: 5
        ' -> "101" -> "0101". Only 0 to 1023 fit. Larger or negative values throw
        ' OverflowException.
        Return String.Format("{0:0000}", CType(Convert.ToString(i, 2), Int32))
    End Function

    Public Shared Function IntToHex(i As Integer) As String
        ' Uppercase with no padding. Negatives give two's complement, so -1 is "FFFFFFFF".
        Return Convert.ToString(i, 16).ToUpper
    End Function

    Public Shared Function BinToInt(bin As String) As Integer
        Return Convert.ToInt32(bin, 2)
    End Function

    Public Shared Function HexToInt(hex As String) As Integer
        Return Convert.ToInt32(hex, 16)
    End Function

    Public Shared Function HexToBin(hex As String) As String
        Dim inty As Integer = HexToInt(hex)
        ' Same 0 to 1023 limit as IntToBin.
        Return String.Format("{0:0000}", CType(Convert.ToString(inty, 2), Int32))
    End Function

    Public Shared Function BinToHex(bin As String) As String
        Dim inty As Integer = BinToInt(bin)
        Return IntToHex(inty)
    End Function

End Class
