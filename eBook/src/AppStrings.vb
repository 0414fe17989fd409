''' <summary>
''' Holds assembly-wide shared strings; DocumentText starts as Nothing, the others empty.
''' </summary>
Friend Module AppStrings

    Public DocumentText As String
    Public AllPagesItem As String = ""
    Public ConvertButtonText As String = ""
    Public AutoEncodingItem As String = ""
    Public URLText As String = ""

End Module
