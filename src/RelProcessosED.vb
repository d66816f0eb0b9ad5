''' <summary>
''' One report row: Campo1 carries a criterion, Campo2–Campo7 an inspection's fields; unset fields
''' stay empty strings.
''' </summary>
Public Class RelProcessosED

    Public Property Campo1() As String = ""
    Public Property Campo2() As String = ""
    Public Property Campo3() As String = ""
    Public Property Campo4() As String = ""
    Public Property Campo5() As String = ""
    Public Property Campo6() As String = ""
    Public Property Campo7() As String = ""

End Class
