''' <summary>
''' Recognises and extracts the ZIP code forms that _AddressBase parses.
''' </summary>
Friend Module AddressHelper

    Friend Sub TrimValue(ByRef value As String)
        value = value.Trim
    End Sub

    Friend Function IsZipPlus4WithDash(ByVal s As String) As Boolean
        Return Regex.IsMatch(s, "^[0-9]{5}-[0-9]{4}\z")
    End Function

    Friend Function IsZipPlus4WithoutDash(ByVal s As String) As Boolean
        Return Regex.IsMatch(s, "^[0-9]{9}\z")
    End Function

    ' The first run of the given number of digits in the text.
    Private Function Digits(ByVal s As String, ByVal count As Integer) As Match
        Return Regex.Match(s, "[0-9]{" & count & "}")
    End Function

    Friend Function ContainsZip5(ByVal s As String) As Boolean
        Return Digits(s, 5).Success
    End Function

    Friend Function GetZip5(ByVal s As String) As String
        Return Digits(s, 5).Value
    End Function

    Friend Function ContainsZip4(ByVal s As String) As Boolean
        Return Digits(s, 4).Success
    End Function

    Friend Function GetZip4(ByVal s As String) As String
        Return Digits(s, 4).Value
    End Function

End Module
