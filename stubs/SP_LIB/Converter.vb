' Part of the stand-in for the serial library SP_LIB (see Serial_Port.vb).

''' <summary>
''' Number conversions for the frame's fields.
''' </summary>
Public Module Converter

    ''' <summary>
    ''' Turns decimal text into upper-case hexadecimal, padded with zeros to the given digits.
    ''' </summary>
    Public Function Dez2Hex(ByVal str_Dezimal As String, ByVal int_Stellen As Integer, ByVal bol_Praefix As Boolean) As String
        Return Hex(CLng(str_Dezimal)).PadLeft(int_Stellen, "0"c)
    End Function

End Module
