' Loads the vendor table from the vendor service, flips a vendor's Above50PercentVendor flag
' between Y and N, sends changed rows back, and narrows the table for display with a DataView row
' filter built from a DataCriteria. ToggleAbove50Percent edits rows in place, and Edit later sends
' each row that GetChanges reports as one XML-serialized Data structure per EditVendor call. The
' Filter*List functions turn a pair of columns into a key/text dictionary headed by an "<All>"
' entry, and the Populate*List subs bind such a dictionary to a combo box. All members are shared.
Imports DRALENIA.BPDS.DataAccess
Imports System.Xml.Serialization
Imports WIC.Vendor
Imports WIC.LocalCache
Imports WIC.Windows.Common

Public Class Above50PercentVendor

    ''' <summary>
    ''' Private, so the class is used only through its shared members.
    ''' </summary>
    Private Sub New()
    End Sub

#Region " PUBLIC SHARED FUNCTIONS "

    Public Shared Function GetVendorData() As DataTable
        Dim ds As DataSet

        ' Only the first table of the returned DataSet is used.
        ds = ServiceAgents.ServiceInstance.VendorServices().GetVendorData()

        Return ds.Tables(0)
    End Function

    Public Shared Sub Edit(ByVal data As DataTable)
        ' GetChanges returns Nothing when no row has been added, changed or deleted since loading
        ' or the last AcceptChanges, and the loop is then skipped.
        Dim changes As DataTable = data.GetChanges
        Dim vData As Data
        Dim row As DataRow

        If changes IsNot Nothing Then
            For Each row In changes.Rows
                vData = New Data()
                vData.VendorID = CStr(row(Col.VendorID))
                vData.Above50PercentVendor = CStr(row(Col.Above50PercentVendor))

                ' Only VendorID and the flag are set; the create and modify fields keep their
                ' default values in the XML.
                ServiceAgents.ServiceInstance.VendorServices().EditVendor(Serialize(vData))
            Next
        End If
    End Sub

    Public Shared Sub ToggleAbove50Percent(ByVal data As DataTable, ByVal vendorID As String)
        ' Both sides are trimmed and upper-cased, so " p123 " matches "P123". The query is
        ' deferred and is run again by Count, ElementAt and the indexer.
        Dim result = From row In data
                     Where row.Field(Of String)(Col.VendorID).Trim.ToUpper = vendorID.Trim.ToUpper

        ' Nothing changes when no row or more than one row matches.
        If result.Count = 1 Then
            ' A flag other than Y or N, after trimming and upper-casing, is left as it is.
            ' Changing the value marks the row as modified, which is what lets Edit send it.
            If result.ElementAt(0).Field(Of String)(Col.Above50PercentVendor).Trim.ToUpper = "Y" Then
                result(0)(Col.Above50PercentVendor) = "N"
            ElseIf result.ElementAt(0).Field(Of String)(Col.Above50PercentVendor).Trim.ToUpper = "N" Then
                result(0)(Col.Above50PercentVendor) = "Y"
            End If
        End If

    End Sub

    ''' <summary>
    ''' Each criterion that is set adds one clause, and the clauses are joined with AND in the order
    ''' below.
    ''' </summary>
    Public Shared Function FilterVendorData(ByVal data As DataTable, ByVal criteria As DataCriteria) As DataView
        Dim result = From row In data
                     Select row
        Dim View As DataView
        Dim invalidPart As String

        View = New DataView()
        View = New DataView(data)

        ' Above50PercentVendor is a plain Boolean, so the filter always starts with either the Y
        ' clause or the N clause.
        If criteria.Above50PercentVendor Then
            View.RowFilter = "Above50PercentVendor = 'Y'"
        Else
            View.RowFilter = "Above50PercentVendor = 'N'"
        End If

        ' Nothing counts as False. The clause keeps rows whose WIC sales are more than half of all
        ' food sales: 600 of 1000 passes, and 500 of 1000 does not.
        If criteria.CalculatedAbove50PercentVendor.GetValueOrDefault() Then
            If View.RowFilter.Trim.Length > 0 Then
                View.RowFilter = View.RowFilter + " AND AnnualWicFoodSales > AnnualFoodSales * 0.5"
            Else
                View.RowFilter = "AnnualWicFoodSales > AnnualFoodSales * 0.5"
            End If
        End If

        If criteria.VendorID IsNot Nothing AndAlso criteria.VendorID.Length > 0 Then
            ' Only the exact value "P" becomes a prefix match. Any other value goes through
            ' GetVendorIDFilterString, and its result is placed inside IN (...).
            If criteria.VendorID = "P" Then 'NOTE: this criteria specifies a partial vendor id value
                If View.RowFilter.Trim.Length > 0 Then
                    View.RowFilter = View.RowFilter + " AND VendorID Like 'P%'"
                Else
                    View.RowFilter = View.RowFilter + "VendorID Like 'P%'"
                End If
            Else
                If View.RowFilter.Trim.Length > 0 Then
                    View.RowFilter = View.RowFilter + " AND VendorID IN (" + WIC.LocalCache.BusinessRules.GetVendorIDFilterString(criteria.VendorID.Trim) + ")"
                Else
                    View.RowFilter = "VendorID IN (" + WIC.LocalCache.BusinessRules.GetVendorIDFilterString(criteria.VendorID.Trim) + ")"
                End If
            End If
        End If

        ' The stamp number text is matched against the StampID column.
        If criteria.StampNbr IsNot Nothing AndAlso criteria.StampNbr.Length > 0 Then
            If View.RowFilter.Trim.Length > 0 Then
                View.RowFilter = View.RowFilter + " AND StampID IN (" + WIC.LocalCache.BusinessRules.GetStampNumberFilterString(criteria.StampNbr.Trim) + ")"
            Else
                View.RowFilter = "StampID IN (" + WIC.LocalCache.BusinessRules.GetStampNumberFilterString(criteria.StampNbr.Trim) + ")"
            End If
        End If

        If criteria.VendorName IsNot Nothing Then
            ' The listed characters are removed, and single quotes are doubled
            ' so the name stays inside the quoted literal. The % on both sides matches the
            ' text anywhere in the name. An empty string still adds a clause.
            invalidPart = "!@#$%^&*(){}[]""_+<>?/"
            For Each c As Char In invalidPart.ToCharArray
                ' DataCriteria is a structure passed ByVal, so these edits change only this
                ' method's copy, not the caller's.
                criteria.VendorName = criteria.VendorName.Replace(c.ToString, "")
            Next
            criteria.VendorName = criteria.VendorName.Replace("'", "''")
            If View.RowFilter.Trim.Length > 0 Then
                View.RowFilter = View.RowFilter + " AND VendorName Like '%" + criteria.VendorName + "%'"
            Else
                View.RowFilter = "VendorName Like '%" + criteria.VendorName + "%'"
            End If
        End If

        ' The ID is inserted without quotes, so "12" gives CountyID = 12. A blank or
        ' whitespace-only ID, such as the empty key of the "<All>" entry, adds no clause.
        If criteria.CountyID IsNot Nothing AndAlso criteria.CountyID.Trim.Length > 0 Then
            If View.RowFilter.Trim.Length > 0 Then
                View.RowFilter = View.RowFilter + " AND CountyID = " + criteria.CountyID
            Else
                View.RowFilter = "CountyID = " + criteria.CountyID
            End If
        End If

        ' Same rule as CountyID: unquoted, and skipped when blank.
        If criteria.CityID IsNot Nothing AndAlso criteria.CityID.Trim.Length > 0 Then
            If View.RowFilter.Trim.Length > 0 Then
                View.RowFilter = View.RowFilter + " AND CityID = " + criteria.CityID
            Else
                View.RowFilter = "CityID = " + criteria.CityID
            End If
        End If

        ' After the listed characters are removed, a dash is inserted when a sixth character
        ' exists and is not a dash, so "123456789" becomes "12345-6789". A dash already typed is
        ' kept because it is not in the list. The trailing % makes this a prefix match, and an
        ' empty Zip still adds ZIP Like '%'.
        If criteria.Zip IsNot Nothing Then
            invalidPart = "!@#$%^&*(){}[]""_+<>?/"
            For Each c As Char In invalidPart.ToCharArray
                criteria.Zip = criteria.Zip.Replace(c.ToString, "")
            Next
            If Len(criteria.Zip) > 5 AndAlso Mid(criteria.Zip, 6, 1) <> "-" Then
                criteria.Zip = Mid(criteria.Zip, 1, 5) + "-" + Mid(criteria.Zip, 6, Len(criteria.Zip) - 5)
            End If
            criteria.Zip = criteria.Zip.Replace("'", "''")
            If View.RowFilter.Trim.Length > 0 Then
                View.RowFilter = View.RowFilter + " AND ZIP Like '" + criteria.Zip + "%'"
            Else
                View.RowFilter = "ZIP Like '" + criteria.Zip + "%'"
            End If
        End If

        ' For a Decimal? the comparison with Nothing yields Nothing, which If treats as False, so
        ' both Nothing and 0 add no clause. A value of 3 gives StoreTypeID = 3.
        If criteria.StoreTypeID <> 0 Then
            If View.RowFilter.Trim.Length > 0 Then
                View.RowFilter = View.RowFilter + " AND StoreTypeID = " & criteria.StoreTypeID
            Else
                View.RowFilter = "StoreTypeID = " & criteria.StoreTypeID
            End If
        End If

        ' Same Nothing-or-zero rule as StoreTypeID.
        If criteria.PeerGroupID <> 0 Then
            If View.RowFilter.Trim.Length > 0 Then
                View.RowFilter = View.RowFilter + " AND PeerGroupID = " & criteria.PeerGroupID
            Else
                View.RowFilter = "PeerGroupID = " & criteria.PeerGroupID
            End If
        End If

        ' Same Nothing-or-zero rule as StoreTypeID.
        If criteria.CorporateParentID <> 0 Then
            If View.RowFilter.Trim.Length > 0 Then
                View.RowFilter = View.RowFilter + " AND CorporateParentID = " & criteria.CorporateParentID
            Else
                View.RowFilter = "CorporateParentID = " & criteria.CorporateParentID
            End If
        End If

        Return View

    End Function

    ''' <summary>
    ''' Each Populate*List sub binds a dictionary, usually one returned by the matching Filter*List
    ''' function.
    ''' </summary>
    Public Shared Sub PopulateCountyList(ByVal list As ComboBox, _
        ByVal listData As Dictionary(Of Object, String))
        PopulateList(list, listData, "CountyID", "CountyName")
    End Sub

    Public Shared Sub PopulateCityList(ByVal list As ComboBox, _
        ByVal listData As Dictionary(Of Object, String))
        PopulateList(list, listData, "CityID", "CityName")
    End Sub

    Public Shared Sub PopulateStoreTypeList(ByVal list As ComboBox, _
        ByVal listData As Dictionary(Of Object, String))
        PopulateList(list, listData, "StoreTypeID", "StoreTypeDescription")
    End Sub

    Public Shared Sub PopulatePeerGroupList(ByVal list As ComboBox, _
        ByVal listData As Dictionary(Of Object, String))
        PopulateList(list, listData, "PeerGroupID", "PeerGroupDescription")
    End Sub

    Public Shared Sub PopulateCorporateParentList(ByVal list As ComboBox, _
        ByVal listData As Dictionary(Of Object, String))
        PopulateList(list, listData, "CorporateParentID", "CorporateParentName")
    End Sub

    Public Shared Function FilterCountyList(ByVal data As DataTable) As Dictionary(Of Object, String)
        Return FilterList(data, "CountyID", "CountyName")
    End Function

    Public Shared Function FilterCityList(ByVal data As DataTable) As Dictionary(Of Object, String)
        Return FilterList(data, "CityID", "CityName")
    End Function

    Public Shared Function FilterStoreTypeList(ByVal data As DataTable) As Dictionary(Of Object, String)
        Return FilterList(data, "StoreTypeID", "StoreTypeDescription")
    End Function

    Public Shared Function FilterPeerGroupList(ByVal data As DataTable) As Dictionary(Of Object, String)
        Return FilterList(data, "PeerGroupID", "PeerGroupDescription")
    End Function

    Public Shared Function FilterCorporateParentList(ByVal data As DataTable) As Dictionary(Of Object, String)
        Return FilterList(data, "CorporateParentID", "CorporateParentName")
    End Function

#End Region

#Region " PRIVATE SHARED FUNCTIONS "

    ''' <summary>
    ''' The combo binds to each dictionary entry's Key and Value properties through the
    ''' BindingSource. SelectedIndex 0 selects the first entry, which is "&lt;All&gt;" when the
    ''' dictionary comes from FilterList.
    ''' </summary>
    Private Shared Sub PopulateList(ByVal list As ComboBox, _
        ByVal listData As Dictionary(Of Object, String), _
        ByVal valueMember As String, ByVal displayMember As String)

        With list
            .ValueMember = "Key"
            .DisplayMember = "Value"
            .DataSource = New BindingSource(listData, Nothing)
            .SelectedIndex = 0
        End With

    End Sub

    Private Shared Function FilterList(ByVal data As DataTable, _
        ByVal valueMember As String, ByVal displayMember As String) _
        As Dictionary(Of Object, String)
        ' Rows are projected to key/text pairs and sorted by display text before Distinct is
        ' applied.
        Dim result = (From row In data
                      Select [Key] = row.Field(Of Object)(valueMember), Value = row.Field(Of String)(displayMember)
                      Order By Value).Distinct
        Dim list As Dictionary(Of Object, String) = New Dictionary(Of Object, String)

        ' The empty key stands for no choice. Dictionary.Add throws if the same key arrives twice,
        ' for example one CountyID with two different names, so each ID is expected to carry a
        ' single name.
        list.Add("", AllText)
        For Each item In result
            ' DBNull fields come back as Nothing, so rows with no ID, or with no text or empty
            ' text, are left out.
            If item.Key IsNot Nothing AndAlso item.Value IsNot Nothing AndAlso item.Value <> "" Then
                list.Add(item.Key, item.Value)
            End If
        Next

        Return list
    End Function

    ''' <summary>
    ''' The serializer is built from the runtime type of the object. Because a StringWriter is used,
    ''' the XML declaration names UTF-16.
    ''' </summary>
    Private Shared Function Serialize(ByVal obj As Object) As String
        Dim str As String
        Dim xmlSerializer As XmlSerializer

        xmlSerializer = New XmlSerializer(obj.GetType)
        Using stringWriter As New System.IO.StringWriter
            xmlSerializer.Serialize(stringWriter, obj)
            str = stringWriter.GetStringBuilder().ToString
        End Using

        Return str
    End Function

#End Region

#Region " NESTED CLASSES "

    ''' <summary>
    ''' Fields left at Nothing, empty or zero add no clause in FilterVendorData. The exceptions are
    ''' Above50PercentVendor, which always adds one, and VendorName and Zip, where an empty string
    ''' still adds one.
    ''' </summary>
    Public Structure DataCriteria

#Region " FIELDS "

        Public Above50PercentVendor As Boolean
        Public CalculatedAbove50PercentVendor As Boolean?
        Public VendorID As String
        Public StampNbr As String
        Public VendorName As String
        Public CountyID As String
        Public CityID As String
        Public Zip As String
        Public StoreTypeID As Decimal?
        Public PeerGroupID As Decimal?
        Public CorporateParentID As Decimal?

#End Region

#Region " CONSTRUCTOR "

        Public Sub New(ByVal isAbove50PercentVendor As Boolean)
            Me.Above50PercentVendor = isAbove50PercentVendor
        End Sub
#End Region

    End Structure

    ''' <summary>
    ''' Column names used by Edit and ToggleAbove50Percent. FilterVendorData writes its column names
    ''' directly into the filter text instead.
    ''' </summary>
    Private Class Col

        Public Shared Above50PercentVendor As String = "Above50PercentVendor"
        Public Shared AnnualWicFoodSales As String = "AnnualWicFoodSales"
        Public Shared AnnualFoodSales As String = "AnnualFoodSales"
        Public Shared VendorID As String = "VendorID"
        Public Shared StampID As String = "StampID"
        Public Shared CountyID As String = "CountyID"
        Public Shared CityID As String = "CityID"
        Public Shared StoreTypeID As String = "StoreTypeID"
        Public Shared PeerGroupID As String = "PeerGroupID"
        Public Shared CorporateParentID As String = "CorporateParentID"
        Public Shared VendorName As String = "VendorName"
        Public Shared CountyName As String = "CountyName"
        Public Shared CityName As String = "CityName"
        Public Shared ZIP As String = "ZIP"
        Public Shared StoreTypeDescription As String = "StoreTypeDescription"
        Public Shared PeerGroupDescription As String = "PeerGroupDescription"
        Public Shared CorporateParentName As String = "CorporateParentName"

    End Class

    ''' <summary>
    ''' Payload that Edit serializes and passes to EditVendor.
    ''' </summary>
    Public Structure Data

#Region " FIELDS "

        Public VendorID As String
        Public Above50PercentVendor As String
        Public CreateUserID As String
        Public CreateDttm As DateTime
        Public ModifyUserID As String
        Public ModifyDttm As DateTime

#End Region

    End Structure

#End Region

#Region " CONSTANTS "

    ''' <summary>
    ''' Display text of the first entry that FilterList adds, under an empty key.
    ''' </summary>
    Private Const AllText As String = "<All>"

#End Region

End Class
