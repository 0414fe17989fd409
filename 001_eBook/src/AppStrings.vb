Friend Module AppStrings

    ''' <summary>
    ''' Starts as Nothing, unlike the other values, which start empty.
    ''' </summary>
    Public TextValueZero As String
    Public TextValueOne As String = ""
    Public TextValueTwo As String = ""
    Public TextValueThree As String = ""
    Public TextValueFour As String = ""

End Module
