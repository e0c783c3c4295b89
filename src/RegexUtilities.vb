Imports System.Text.RegularExpressions

Public Class RegexUtilities

    ''' <summary>
    ''' An address is valid when it has one "@" with a name before it and a domain after it that
    ''' holds a dot, and no spaces: "ana@example.com" is valid, "ana@example" and "ana example.com"
    ''' are not.
    ''' </summary>
    Public Shared Function IsValidEmail(ByVal strIn As String) As Boolean
        Return Regex.IsMatch(strIn, "^[^@\s]+@[^@\s.]+(\.[^@\s.]+)+$")
    End Function

End Class
