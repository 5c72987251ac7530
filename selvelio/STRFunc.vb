''' <summary>
''' Key filters for the number boxes' KeyPress handlers: False means the key is dropped.
''' </summary>
Module STRFunc

    ''' <summary>
    ''' Digits, Backspace and the current culture's decimal separator ("," under Turkish).
    ''' </summary>
    Public Function TextLockSingle(ByVal KeyAscii As Short) As Boolean
        If TextLockInteger(KeyAscii) Then Return True
        Return KeyAscii = AscW(Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator)
    End Function

    ''' <summary>
    ''' Digits and Backspace. NumberOfKey also uses it to pick the digits out of a node key.
    ''' </summary>
    Public Function TextLockInteger(ByVal KeyAscii As Short) As Boolean
        Return (KeyAscii >= AscW("0") And KeyAscii <= AscW("9")) Or KeyAscii = 8
    End Function

End Module
