''' <summary>
''' Tests the values _AddressBase is expected to hold after assignment: trimmed text, upper-cased
''' except for the name, and a ZIP cut to its first five digits.
''' </summary>
Public Class AddressTests

    <Fact>
    Public Sub AddressTextIsTrimmedAndUpperCased()
        Dim a As New _AddressBase
        Assert.Equal("", a.City)
        a.Name = " Ann Lee "
        a.StreetAddress = " 1 Main St "
        a.City = " Springfield "
        a.State = " il "
        ' Assigning Nothing after a real city is expected to leave the earlier value in place.
        a.City = Nothing
        Assert.Equal({"Ann Lee", "1 MAIN ST", "SPRINGFIELD", "IL"}, {a.Name, a.StreetAddress, a.City, a.State})
    End Sub

    ''' <summary>
    ''' Four digits cannot form a five-digit part, so the last case expects the input back trimmed.
    ''' </summary>
    <Theory>
    <InlineData("12345-6789", "12345")>
    <InlineData("123456789", "12345")>
    <InlineData("ZIP 54321", "54321")>
    <InlineData(" 1234 ", "1234")>
    Public Sub Zip5KeepsTheFiveDigitPart(input As String, expected As String)
        Dim a As New _AddressBase With {.Zip5 = input}
        Assert.Equal(expected, a.Zip5)
    End Sub

    <Fact>
    Public Sub TrimKeepsEveryValue()
        Dim a As New _AddressBase With {.Name = "Ann", .StreetAddress = "1 MAIN ST", .City = "X", .State = "IL", .Zip5 = "12345"}
        a.Trim()
        Assert.Equal({"Ann", "1 MAIN ST", "X", "IL", "12345"}, {a.Name, a.StreetAddress, a.City, a.State, a.Zip5})
    End Sub

End Class
