Namespace WIC.Common

    Partial Public Class Utilities

        ''' <summary>
        ''' Which redemptions a vendor redemption query covers: all purchases, participants' own
        ''' purchases only (no compliance buys), or compliance buys only. The values match the
        ''' vendor service's PurchaseType (AllPurchases, PartPurchasesOnly, CompPurchasesOnly).
        ''' </summary>
        Public Enum PurchaseType
            AllPurchases = 0
            PartPurchasesOnly = 1
            CompPurchasesOnly = 2
            AllParticipant = PartPurchasesOnly
            NoComplianceBuys = PartPurchasesOnly
            CompBuy = CompPurchasesOnly
            ComplianceBuysOnly = CompPurchasesOnly
        End Enum

        ''' <summary>
        ''' How vendors are grouped into geographic areas: by zip code and county, or by custom
        ''' areas. The values match the vendor service's VendorGeographicAreaMode.
        ''' </summary>
        Public Enum VendorGeographicAreaMode As Integer
            ZipCounty = 0
            Custom = 1
            Standard = ZipCounty
            Area = Custom
            ByVendorAreas = Custom
            ByCustomAreas = ZipCounty
        End Enum

        ''' <summary>
        ''' The federal fiscal year a date falls in, named by the year it ends in: 15 Oct 2023 and
        ''' 30 Sep 2024 both give 2024.
        ''' </summary>
        Public Shared Function GetFiscalYearForDate(ByVal value As Date) As Integer
            If value.Month >= 10 Then
                Return value.Year + 1
            End If
            Return value.Year
        End Function

        ''' <summary>
        ''' The name of an enum member from its value, e.g. (GetType(DayOfWeek), 1) gives
        ''' "Monday". A value that names no member gives the number as text.
        ''' </summary>
        Public Shared Function FromEnumValueToString(ByVal enumType As Type, ByVal value As Object) As String
            Dim name As String = System.Enum.GetName(enumType, value)
            If name Is Nothing Then
                Return CStr(value)
            End If
            Return name
        End Function

        ''' <summary>The object written as XML by the XmlSerializer of its own type.</summary>
        Public Shared Function FromObjectToXML(ByVal value As Object) As String
            Dim serializer As New System.Xml.Serialization.XmlSerializer(value.GetType)
            Using writer As New System.IO.StringWriter(System.Globalization.CultureInfo.InvariantCulture)
                serializer.Serialize(writer, value)
                Return writer.ToString()
            End Using
        End Function

        ''' <summary>
        ''' An object of the given type read back from XML written by FromObjectToXML; a business object collection
        ''' that the web services answer as the Translator writes it (root named after its type) is read by the
        ''' Translator.
        ''' </summary>
        Public Shared Function FromXMLToObject(ByVal xml As String, ByVal objectType As Type) As Object
            Dim serializer As New System.Xml.Serialization.XmlSerializer(objectType)
            Using reader As System.Xml.XmlReader = System.Xml.XmlReader.Create(New System.IO.StringReader(xml))
                If serializer.CanDeserialize(reader) OrElse Not GetType(DRALENIA.BPDS.BusinessObjectCollection).IsAssignableFrom(objectType) Then Return serializer.Deserialize(reader)
            End Using
            Dim collection As DRALENIA.BPDS.BusinessObjectCollection = CType(Activator.CreateInstance(objectType), DRALENIA.BPDS.BusinessObjectCollection)
            Call New DRALENIA.BPDS.DataAccess.Translator().fromXML(xml, collection)
            Return collection
        End Function

        ''' <summary>
        ''' A stored 24-hour time "HHmm" as clock text, e.g. "0930" gives "9:30 AM" and "1415"
        ''' gives "2:15 PM". Spaces around the value and a colon are ignored.
        ''' </summary>
        Public Shared Function ConvertStringToTime(ByVal value As String) As String
            Dim digits As String = value.Trim().Replace(":", "").PadLeft(4, "0"c)
            Dim time As New DateTime(1, 1, 1, CInt(digits.Substring(0, 2)), CInt(digits.Substring(2, 2)), 0)
            Return time.ToString("h:mm tt", System.Globalization.CultureInfo.InvariantCulture)
        End Function

        ''' <summary>
        ''' A vendor owner's name as "First MI Last", leaving out the parts that are blank or
        ''' Nothing, e.g. ("Ann", "B", "Lee") gives "Ann B Lee" and ("Ann", "", "Lee") gives "Ann Lee".
        ''' </summary>
        Public Shared Function BuildVendorName(ByVal firstName As String, ByVal middleInitial As String, ByVal lastName As String) As String
            Dim parts As New System.Collections.Generic.List(Of String)
            For Each part As String In New String() {firstName, middleInitial, lastName}
                If part IsNot Nothing AndAlso part.Trim.Length > 0 Then parts.Add(part.Trim)
            Next
            Return String.Join(" ", parts.ToArray)
        End Function

    End Class

End Namespace
