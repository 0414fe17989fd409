''' <summary>
''' Stand-in for the program's string decoder, which is not part of this source: it decodes
''' nothing. Each id comes back as a token made of the number alone, so distinct ids stay
''' distinct and equal ids equal, but no hidden text is recovered.
''' </summary>
Friend Module StringDecoder
    Public Function DecodeString(ByVal id As Integer) As String
        Return id.ToString(Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
