' Stand-in for ResourceStrings2, the outside module that holds the program's hidden strings.
' It holds no real text: each number gives a placeholder of its own (the number as text), so
' values that the program tells apart stay distinct.
Friend Module ResourceStrings2
    Friend Function GetString(ByVal number As Integer) As String
        Return number.ToString(System.Globalization.CultureInfo.InvariantCulture)
    End Function
End Module
