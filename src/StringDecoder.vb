' The program's hidden strings pass through here. By the project's rule they
' are not decoded: each string is handed back as it is.
Public Class StringDecoder
    Public Shared Function DecodeString(text As String) As String
        Return text
    End Function
End Class
