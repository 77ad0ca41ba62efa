Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' The columns an EBT redemption query can return. The redemption window sends the chosen
        ''' ones to the vendor service as a list of these values; it shows the first group by
        ''' default, offers the second, and adds the summary columns through its radio buttons.
        ''' </summary>
        Public Enum EBTQueryColumns
            CardNumber
            ClaimAmount
            ItemCatCode
            ItemSubCategoryCode
            PaidAmount
            PurchaseDatetime
            RedeemedQuantity
            TradeName
            UPCCode
            UPCPackageSizeUnits
            ComplianceBuy
            DistItemID
            Filename
            FoodInstrumentID
            PurchaseDate
            RedItemID
            TransCode
            VendorID
            ParticipationMonth
            ItemDescription
            PaidDatetime
            SumPaidAmount
            SumClaimedAmount
            SumRedeemedQty
            UPCCount
            DiffClaimedPaid
        End Enum

        ''' <summary>
        ''' Key filter for e-mail addresses: True for an ASCII letter, a digit, '@', '.', '_', '-',
        ''' '+' or backspace.
        ''' </summary>
        Public Shared Function IsEmailCharacter(ByVal keyAscii As Integer) As Boolean
            Select Case keyAscii
                Case 8, 43, 45, 46, 48 To 57, 64, 65 To 90, 95, 97 To 122
                    Return True
                Case Else
                    Return False
            End Select
        End Function

        ''' <summary>True for an ASCII lower-case letter.</summary>
        Public Shared Function IsLowerCaseCharacter(ByVal keyAscii As Integer) As Boolean
            Return keyAscii >= 97 AndAlso keyAscii <= 122
        End Function

        ''' <summary>True for an ASCII upper-case letter.</summary>
        Public Shared Function IsUpperCaseCharacter(ByVal keyAscii As Integer) As Boolean
            Return keyAscii >= 65 AndAlso keyAscii <= 90
        End Function

        ''' <summary>
        ''' Key filter for a file path typed into a box: True for backspace and for any character a
        ''' path may hold; False for other control keys and for '"', '*', '<', '>', '?' and '|'.
        ''' </summary>
        Public Shared Function IsFilePathValid(ByVal keyAscii As Integer) As Boolean
            If keyAscii = 8 Then Return True
            If keyAscii < 32 Then Return False
            Dim c As Char = ChrW(keyAscii)
            If Array.IndexOf(System.IO.Path.GetInvalidPathChars(), c) >= 0 Then Return False
            Return "*?""<>|".IndexOf(c) < 0
        End Function

        ''' <summary>
        ''' A mailing address as lines joined by CR LF: the name, the address lines that are not
        ''' blank, then "City, ST Zip", e.g. ("Ann Lee", "1 Main St", "", "Troy", "NY", "12180") gives
        ''' "Ann Lee" CR LF "1 Main St" CR LF "Troy, NY 12180".
        ''' </summary>
        Public Shared Function FormatAddress(ByVal name As String, ByVal addressLine1 As String, ByVal addressLine2 As String, ByVal city As String, ByVal state As String, ByVal zipCode As String) As String
            Dim lines As New List(Of String)
            For Each line As String In New String() {name, addressLine1, addressLine2}
                If Not String.IsNullOrEmpty(line) AndAlso line.Trim.Length > 0 Then lines.Add(line.Trim)
            Next
            Dim cityLine As String = ("" & city).Trim
            If ("" & state).Trim.Length > 0 Then cityLine = If(cityLine.Length > 0, cityLine & ", ", "") & ("" & state).Trim
            If ("" & zipCode).Trim.Length > 0 Then cityLine = If(cityLine.Length > 0, cityLine & " ", "") & ("" & zipCode).Trim
            If cityLine.Length > 0 Then lines.Add(cityLine)
            Return String.Join(ControlChars.CrLf, lines.ToArray)
        End Function

        ''' <summary>
        ''' The folder part of a path, or an empty string when the path is blank, has no folder part
        ''' or is not a valid path.
        ''' </summary>
        Public Shared Function GetDirectoryName(ByVal path As String) As String
            If String.IsNullOrEmpty(path) Then Return String.Empty
            Try
                Return "" & System.IO.Path.GetDirectoryName(path)
            Catch ex As ArgumentException
                Return String.Empty
            Catch ex As System.IO.PathTooLongException
                Return String.Empty
            End Try
        End Function

    End Class
End Namespace
