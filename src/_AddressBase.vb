''' <summary>
''' Holds a postal address made of a street, city, state, five-digit zip and name. Each setter
''' ignores Nothing and trims what it receives. Street, city and state are also upper-cased, while
''' Name keeps its case. The Zip5 setter passes its value through ParseByCarrierRoute, which keeps
''' only the five-digit part of a ZIP+4 value.
''' </summary>
Public Class _AddressBase

    Private strStreetAddress As String = ""
    Private strCity As String = ""
    Private strState As String = ""
    Private strZip5 As String = ""
    Private strName As String = ""


    Friend Sub Trim()
        AddressHelper.TrimValue(strStreetAddress)
        AddressHelper.TrimValue(strCity)
        AddressHelper.TrimValue(strState)
        AddressHelper.TrimValue(strName)
        AddressHelper.TrimValue(strZip5)

    End Sub
    Public Property Name() As String
        Get
            Return strName
        End Get
        Set(ByVal Value As String)
            If Not IsNothing(Value) Then
                strName = Value.Trim
            End If

        End Set
    End Property

    ''' <summary>
    ''' For "12345-6789", Substring(6, 4) yields "6789", and for "123456789", Substring(5, 4) yields
    ''' "6789". In both cases GetZip5 supplies the postal code. Any other input fills only one
    ''' output, chosen by blnCarrierRoute, and leaves the other as passed in.
    ''' </summary>
    Private Sub ParseByCarrierRoute(ByRef strInput As String, ByRef strPostalCode As String, ByRef strZip4 As String, ByVal blnCarrierRoute As Boolean)

        If AddressHelper.IsZipPlus4WithDash(strInput) Then
            strPostalCode = AddressHelper.GetZip5(strInput)
            strZip4 = strInput.Substring(6, 4)
        ElseIf AddressHelper.IsZipPlus4WithoutDash(strInput) Then
            strPostalCode = AddressHelper.GetZip5(strInput)
            strZip4 = strInput.Substring(5, 4)
        Else
            'The Zip code is just standalone
            If Not blnCarrierRoute Then
                If AddressHelper.ContainsZip5(strInput) Then
                    strPostalCode = AddressHelper.GetZip5(strInput)
                Else
                    ' When no five-digit zip is found, the trimmed raw text is stored unchanged.
                    strPostalCode = strInput.Trim
                End If

            Else
                If AddressHelper.ContainsZip4(strInput) Then
                    strZip4 = AddressHelper.GetZip4(strInput)
                Else
                    ' When no four-digit part is found, the trimmed raw text is stored unchanged.
                    strZip4 = strInput.Trim
                End If
            End If


        End If

    End Sub

    Public Property Zip5() As String
        Get
            Return strZip5
        End Get
        Set(ByVal Value As String)
            If Not IsNothing(Value) Then
                Dim strZip4 As String = ""
                ' Passing False makes a standalone value fill strZip5. The local strZip4 receives
                ' any plus-four digits, which are then dropped.
                ParseByCarrierRoute(Value, strZip5, strZip4, False)
            End If
        End Set
    End Property

    Public Property State() As String
        Get
            Return strState
        End Get
        Set(ByVal Value As String)
            If Not IsNothing(Value) Then
                strState = Value.ToUpper.Trim
            End If
        End Set
    End Property

    Public Property City() As String

        Get
            Return strCity
        End Get
        Set(ByVal Value As String)
            If Not IsNothing(Value) Then
                strCity = Value.ToUpper.Trim
            End If


        End Set
    End Property

    Public Property StreetAddress() As String

        Get
            Return strStreetAddress
        End Get
        Set(ByVal Value As String)
            If Not IsNothing(Value) Then
                strStreetAddress = Value.ToUpper.Trim
            End If
        End Set
    End Property

End Class
