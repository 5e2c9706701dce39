''' <summary>
''' Builds an _AddressBase from five command-line arguments, in the order the usage line gives, and
''' prints each stored property back in that same order.
''' </summary>
Module Program

    Sub Main(args As String())
        If args.Length < 5 Then
            Console.WriteLine("usage: dotnet run --project example -- NAME STREET CITY STATE ZIP")
            Return
        End If
        Dim a As New _AddressBase With {.Name = args(0), .StreetAddress = args(1), .City = args(2), .State = args(3), .Zip5 = args(4)}
        For Each value In {a.Name, a.StreetAddress, a.City, a.State, a.Zip5}
            Console.WriteLine(value)
        Next
    End Sub

End Module
