Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Who holds an EBT household account's primary or alternate card: a household member (authorized
        ''' representative, cardholder id "household_N"), the participant himself (a local participant), or another
        ''' participant of the household (a remote participant). EBTHouseholdAccount.CheckForQUALATIAChanges calls the
        ''' participant-held card the CI (certified individual) cardholder and the representative-held card the proxy
        ''' cardholder; the demographics tab calls the representative the applicant.
        ''' </summary>
        Public Enum EBTHouseholdAccountCardholderOwner
            HouseholdMember = 1
            LocalParticipant = 2
            RemoteParticipant = 3
            CICardholder = LocalParticipant
            ProxyCardholder = HouseholdMember
            Applicant = HouseholdMember
        End Enum

        ''' <summary>
        ''' An age split by GetAge: whole years, the whole months beyond them (0 to 11), and the whole days from
        ''' the birth date to the date it was taken at (negative for a birth date after that date).
        ''' </summary>
        Public Structure Age
            Public Years As Integer
            Public Months As Integer
            Public Days As Integer
        End Structure

#Region " Ages and dates "

        ''' <summary>
        ''' Whole months from startDate to endDate: a month counts once its day of the month is reached
        ''' (15 January to 14 April is 2, to 15 April 3). Negative when endDate is earlier.
        ''' </summary>
        Public Shared Function MonthDiff(ByVal startDate As Date, ByVal endDate As Date) As Integer
            Dim months As Integer = (endDate.Year - startDate.Year) * 12 + endDate.Month - startDate.Month
            If months > 0 AndAlso endDate.Day < startDate.Day Then
                months -= 1
            ElseIf months < 0 AndAlso endDate.Day > startDate.Day Then
                months += 1
            End If
            Return months
        End Function

        ''' <summary>
        ''' The age on asOfDate of someone born on dateOfBirth: whole years (the birthday reached), the whole
        ''' months beyond them and the days elapsed.
        ''' </summary>
        Public Shared Sub GetAge(ByVal dateOfBirth As Date, ByVal asOfDate As Date, ByRef age As Age)
            Dim months As Integer = MonthDiff(dateOfBirth.Date, asOfDate.Date)
            age.Years = months \ 12
            age.Months = months Mod 12
            age.Days = CInt((asOfDate.Date - dateOfBirth.Date).TotalDays)
        End Sub

        ''' <summary>
        ''' Whole years from dateOfBirth to asOfDate (the birthday reached).
        ''' </summary>
        Public Shared Function GetAgeInYears(ByVal dateOfBirth As Date, ByVal asOfDate As Date) As Integer
            Return MonthDiff(dateOfBirth.Date, asOfDate.Date) \ 12
        End Function

        ''' <summary>
        ''' Age in months with its fraction, as the growth charts take it: the days from dateOfBirth to asOfDate
        ''' over the average month of 30.4375 days (a year old is 12.0).
        ''' </summary>
        Public Shared Function GetAgeInMonths(ByVal dateOfBirth As Date, ByVal asOfDate As Date) As Double
            Return (asOfDate.Date - dateOfBirth.Date).TotalDays / 30.4375
        End Function

        ''' <summary>
        ''' GetAgeInMonths rounded to the nearest whole month (half a month rounds up), the whole-month age of the
        ''' growth tables.
        ''' </summary>
        Public Shared Function GetAgeInRoundedMonths(ByVal dateOfBirth As Date, ByVal asOfDate As Date) As Integer
            Return CInt(Math.Round(GetAgeInMonths(dateOfBirth, asOfDate), MidpointRounding.AwayFromZero))
        End Function

        ''' <summary>
        ''' A readable age for a WIC status, with the age in the unit of that status's age categories first (as
        ''' ParticipantUtils.GetAgeCategory measures them): from the last menstrual period (fromLmp) the weeks of
        ''' gestation ("20 Weeks Gestation"), for infants the whole months ("7 Months"), for children and women the
        ''' whole years ("3 Years"). An asOfDate before the
        ''' start date (such as 1/1/1900) means today. The last two flags are passed False by every caller and
        ''' change nothing.
        ''' </summary>
        Public Shared Function DescriptiveValueOfAge(ByVal startDate As Date, ByVal wicStatusCode As String, ByVal asOfDate As Date, _
                                                     ByVal fromLmp As Boolean, ByVal reserved1 As Boolean, ByVal reserved2 As Boolean) As String
            If asOfDate < startDate Then asOfDate = Date.Today
            If fromLmp Then
                Return CStr(CInt(Math.Floor((asOfDate.Date - startDate.Date).TotalDays / 7))) & " Weeks Gestation"
            End If
            Select Case wicStatusCode
                Case Enums.WicStatusCode.Infant
                    Return CStr(MonthDiff(startDate.Date, asOfDate.Date)) & " Months"
                Case Else
                    Return CStr(GetAgeInYears(startDate, asOfDate)) & " Years"
            End Select
        End Function

        ''' <summary>
        ''' A month and year typed as "MM/YYYY", "M/YYYY" or "MMYYYY" (or a full date) as the first day of that
        ''' month.
        ''' </summary>
        Public Shared Function ConvertDate(ByVal dateInput As String) As Date
            Dim text As String = ("" & dateInput).Trim
            Dim parts() As String = text.Split("/"c)
            If parts.Length = 2 Then
                Return New Date(CInt(parts(1)), CInt(parts(0)), 1)
            ElseIf parts.Length = 1 AndAlso text.Length = 6 Then
                Return New Date(CInt(text.Substring(2, 4)), CInt(text.Substring(0, 2)), 1)
            End If
            Return CDate(text)
        End Function

        ''' <summary>
        ''' A year and month held as CCYYMM ("202003") as "MM/YYYY" ("03/2020"); anything else as an empty
        ''' string.
        ''' </summary>
        Public Shared Function ConvertStringToMonthYear(ByVal ccyymm As String) As String
            Dim text As String = ("" & ccyymm).Trim
            If text.Length <> 6 OrElse Not IsNumeric(text) Then Return String.Empty
            Return text.Substring(4, 2) & "/" & text.Substring(0, 4)
        End Function

        ''' <summary>
        ''' True when value is a date written in the given format (e.g. "MMddyyyy").
        ''' </summary>
        Public Shared Function IsDate(ByVal value As String, ByVal format As String) As Boolean
            Dim result As Date
            Return Date.TryParseExact(("" & value).Trim, format, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, result)
        End Function

        ''' <summary>
        ''' The date written in value in the given format (e.g. "MMddyyyy"); Date.MinValue when it is none.
        ''' </summary>
        Public Shared Function ToDate(ByVal value As String, ByVal format As String) As Date
            Dim result As Date
            If Date.TryParseExact(("" & value).Trim, format, Globalization.CultureInfo.InvariantCulture, Globalization.DateTimeStyles.None, result) Then
                Return result
            End If
            Return Date.MinValue
        End Function

        ''' <summary>
        ''' True when value lies in the range: before beforeDate (when one is given) and after afterDate (when one
        ''' is given); an omitted date (Nothing) sets no bound.
        ''' </summary>
        Public Shared Function CheckBeforeAfter(ByVal value As Date, ByVal beforeDate As Date, ByVal afterDate As Date) As Boolean
            If beforeDate <> Date.MinValue AndAlso Not value < beforeDate Then Return False
            If afterDate <> Date.MinValue AndAlso Not value > afterDate Then Return False
            Return True
        End Function

#End Region

#Region " Numbers and text "

        ''' <summary>
        ''' Truncates (does not round) to two decimal places: 10.239 gives 10.23, -10.239 gives -10.23.
        ''' </summary>
        Public Shared Function TruncateToTwoPlaces(ByVal value As Decimal) As Decimal
            Return Math.Truncate(value * 100D) / 100D
        End Function

        ''' <summary>
        ''' A number sent by the EBT processor with an implied decimal point, read by its picture: in "999v99" the
        ''' digits after the v are decimals, so 12345 is 123.45. A blank value is 0.
        ''' </summary>
        Public Shared Function ConvertPackedDecimalToDouble(ByVal packedValue As Object, ByVal picture As String) As Double
            Dim digits As String = ("" & CStr(packedValue)).Trim
            If digits.Length = 0 Then Return 0
            Dim decimals As Integer = 0
            Dim v As Integer = picture.ToUpper.IndexOf("V"c)
            If v >= 0 Then decimals = picture.Length - v - 1
            Return CDbl(Decimal.Parse(digits, Globalization.CultureInfo.InvariantCulture) / CDec(10 ^ decimals))
        End Function

        ''' <summary>
        ''' A ten-digit phone number as "123-456-7890" and a seven-digit one as "123-4567"; other text as it is.
        ''' </summary>
        Public Shared Function FormatPhone(ByVal phone As String) As String
            Dim text As String = "" & phone
            Select Case text.Length
                Case 10
                    Return text.Substring(0, 3) & "-" & text.Substring(3, 3) & "-" & text.Substring(6)
                Case 7
                    Return text.Substring(0, 3) & "-" & text.Substring(3)
                Case Else
                    Return text
            End Select
        End Function

        ''' <summary>
        ''' A ZIP code longer than five characters as "12345-6789"; a shorter one as it is.
        ''' </summary>
        Public Shared Function FormatZip(ByVal zip As String) As String
            Dim text As String = "" & zip
            If text.Length > 5 Then
                Return text.Substring(0, 5) & "-" & text.Substring(5)
            End If
            Return text
        End Function

        ''' <summary>
        ''' 1 to 10 as "First" to "Tenth"; other numbers as digits.
        ''' </summary>
        Public Shared Function ConvertNumberToOrdinalWords(ByVal number As Integer) As String
            Dim words() As String = {"First", "Second", "Third", "Fourth", "Fifth", "Sixth", "Seventh", "Eighth", "Ninth", "Tenth"}
            If number >= 1 AndAlso number <= words.Length Then Return words(number - 1)
            Return CStr(number)
        End Function

        ''' <summary>
        ''' value as width binary digits, most significant first, written with oneText and zeroText: 36 in six
        ''' digits with "Y"/"N" is "YNNYNN".
        ''' </summary>
        Public Shared Function ToBase2(ByVal value As Integer, ByVal width As Integer, ByVal oneText As String, ByVal zeroText As String) As String
            Dim result As New System.Text.StringBuilder
            For bit As Integer = width - 1 To 0 Step -1
                result.Append(If(((value >> bit) And 1) = 1, oneText, zeroText))
            Next
            Return result.ToString
        End Function

        ''' <summary>
        ''' The reverse of ToBase2: each character equal to oneText is a 1 bit, most significant first ("YNNYNN"
        ''' is 36); any other character is a 0 bit.
        ''' </summary>
        Public Shared Function FromBase2(ByVal digits As String, ByVal oneText As String, ByVal zeroText As String) As Integer
            Dim value As Integer = 0
            For Each c As Char In "" & digits
                value = (value << 1) Or If(CStr(c) = oneText, 1, 0)
            Next
            Return value
        End Function

#End Region

#Region " Business objects and lists "

        ''' <summary>
        ''' The value a business object's property had when it was loaded (its FieldValues' original value);
        ''' Nothing when the property is not mapped or the object was never loaded.
        ''' </summary>
        Public Shared Function GetOriginalValue(ByVal item As DRALENIA.BPDS.BusinessObject, ByVal propertyName As String) As Object
            If item Is Nothing OrElse item.FieldValues Is Nothing Then Return Nothing
            For i As Integer = 0 To item.FieldValues.Count - 1
                Dim value As DRALENIA.BPDS.DataAccess.FieldValue = item.FieldValues.Item(i)
                If value IsNot Nothing AndAlso String.Compare(value.PropertyName, propertyName, True) = 0 Then
                    Return value.OriginalValue
                End If
            Next
            Return Nothing
        End Function

        ''' <summary>
        ''' The values of one property of every item of a collection, in the collection's order.
        ''' </summary>
        Public Shared Function BuildValueList(ByVal items As IList, ByVal propertyName As String) As Object()
            Dim values As New List(Of Object)
            If items IsNot Nothing Then
                For Each item As Object In items
                    values.Add(GetItemValue(item, propertyName))
                Next
            End If
            Return values.ToArray
        End Function

        ''' <summary>
        ''' A new collection of the same type holding the items of collection whose property passes the test:
        ''' IsInList keeps the items whose value is one of value's (a comma-separated string, or an array or
        ''' list of values), Matches keeps those whose text contains value (ignoring case), and IsEqualTo (as
        ''' well as NotEqualTo, LessThan, GreaterThan and their OrEqualTo forms) compares with value. Values are
        ''' compared as trimmed text, or as numbers or dates when both sides are such.
        ''' </summary>
        Public Shared Function FilterCollection(ByVal collection As DRALENIA.BPDS.BusinessObjectCollection, ByVal propertyName As String, _
                                                ByVal [operator] As DRALENIA.BPDS.DataAccess.OperatorType, ByVal value As Object) As DRALENIA.BPDS.BusinessObjectCollection
            If collection Is Nothing Then Return Nothing
            Dim result As DRALENIA.BPDS.BusinessObjectCollection = CType(Activator.CreateInstance(collection.GetType), DRALENIA.BPDS.BusinessObjectCollection)
            Dim listValues As New List(Of Object)
            If [operator] = DRALENIA.BPDS.DataAccess.OperatorType.otIn OrElse [operator] = DRALENIA.BPDS.DataAccess.OperatorType.otNotIn Then
                If TypeOf value Is String Then
                    listValues.AddRange(CStr(value).Split(","c))
                ElseIf TypeOf value Is IEnumerable Then
                    For Each listValue As Object In CType(value, IEnumerable)
                        listValues.Add(listValue)
                    Next
                ElseIf value IsNot Nothing Then
                    listValues.Add(value)
                End If
            End If
            For Each item As Object In CType(collection, IList)
                Dim itemValue As Object = GetItemValue(item, propertyName)
                Dim keep As Boolean
                Select Case [operator]
                    Case DRALENIA.BPDS.DataAccess.OperatorType.otIn, DRALENIA.BPDS.DataAccess.OperatorType.otNotIn
                        keep = False
                        For Each listValue As Object In listValues
                            If CompareValues(itemValue, listValue) = 0 Then
                                keep = True
                                Exit For
                            End If
                        Next
                        If [operator] = DRALENIA.BPDS.DataAccess.OperatorType.otNotIn Then keep = Not keep
                    Case DRALENIA.BPDS.DataAccess.OperatorType.otLike
                        keep = ("" & CStr(itemValue)).IndexOf(("" & CStr(value)).Replace("*", "").Trim, StringComparison.OrdinalIgnoreCase) >= 0
                    Case DRALENIA.BPDS.DataAccess.OperatorType.otNotEquals
                        keep = CompareValues(itemValue, value) <> 0
                    Case DRALENIA.BPDS.DataAccess.OperatorType.otLessThan
                        keep = CompareValues(itemValue, value) < 0
                    Case DRALENIA.BPDS.DataAccess.OperatorType.otLessThanOrEqualTo
                        keep = CompareValues(itemValue, value) <= 0
                    Case DRALENIA.BPDS.DataAccess.OperatorType.otGreaterThan
                        keep = CompareValues(itemValue, value) > 0
                    Case DRALENIA.BPDS.DataAccess.OperatorType.otGreaterThanOrEqualTo
                        keep = CompareValues(itemValue, value) >= 0
                    Case Else
                        keep = CompareValues(itemValue, value) = 0
                End Select
                If keep Then result.Add(item)
            Next
            Return result
        End Function

        Private Shared Function GetItemValue(ByVal item As Object, ByVal propertyName As String) As Object
            If item Is Nothing Then Return Nothing
            Dim info As Reflection.PropertyInfo = item.GetType.GetProperty(propertyName, Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance Or Reflection.BindingFlags.IgnoreCase)
            If info Is Nothing Then Throw New ArgumentException("property " & propertyName & " does not exist on " & item.GetType.Name)
            Return info.GetValue(item, Nothing)
        End Function

        Private Shared Function CompareValues(ByVal left As Object, ByVal right As Object) As Integer
            If left Is Nothing OrElse right Is Nothing Then
                Return String.Compare(("" & CStr(If(left, ""))).Trim, ("" & CStr(If(right, ""))).Trim, True)
            End If
            If TypeOf left Is Date AndAlso Microsoft.VisualBasic.IsDate(right) Then Return Date.Compare(CDate(left), CDate(right))
            If TypeOf left Is Boolean AndAlso TypeOf right Is Boolean Then Return CBool(left).CompareTo(CBool(right))
            If IsNumeric(left) AndAlso IsNumeric(right) AndAlso Not TypeOf left Is Boolean AndAlso Not TypeOf right Is Boolean Then
                Return CDec(left).CompareTo(CDec(right))
            End If
            Return String.Compare(CStr(left).Trim, CStr(right).Trim, True)
        End Function

        ''' <summary>
        ''' Clears a combo box's selection (no item selected).
        ''' </summary>
        Public Shared Sub ResetComboBox(ByVal control As System.Windows.Forms.ListControl)
            control.SelectedIndex = -1
        End Sub

        ''' <summary>
        ''' Clears every selected item of a list box.
        ''' </summary>
        Public Shared Sub ResetListBox(ByVal control As System.Windows.Forms.ListControl)
            If TypeOf control Is System.Windows.Forms.ListBox Then
                CType(control, System.Windows.Forms.ListBox).ClearSelected()
            Else
                control.SelectedIndex = -1
            End If
        End Sub

#End Region

    End Class

End Namespace
