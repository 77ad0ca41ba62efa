''' <summary>
''' Typed collection of CountyCityByZip objects, with the distinct cities, counties and states
''' they hold (key = code, value = name).
''' </summary>
Public Class CountyCityByZipItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Public Overloads Default ReadOnly Property Item(ByVal index As Integer) As CountyCityByZip
        Get
            Return DirectCast(MyBase.Item(index), CountyCityByZip)
        End Get
    End Property

    ''' <summary>
    ''' Cities (local municipality id, city name) of the given county; "" gives every city.
    ''' </summary>
    Public Function UniqueCities(ByVal countyCode As String) As Dictionary(Of String, String)
        Dim cities As New Dictionary(Of String, String)

        For Each zip As CountyCityByZip In Me
            If (countyCode = "" OrElse zip.CountyCode = countyCode) AndAlso zip.City IsNot Nothing AndAlso Not cities.ContainsKey(zip.City) Then
                cities.Add(zip.City, zip.CityName)
            End If
        Next

        Return cities
    End Function

    ''' <summary>
    ''' Counties (county code, county name) of the given state; "" gives every county.
    ''' </summary>
    Public Function UniqueCounties(ByVal stateCode As String) As Dictionary(Of String, String)
        Dim counties As New Dictionary(Of String, String)

        For Each zip As CountyCityByZip In Me
            If (stateCode = "" OrElse zip.StateCode = stateCode) AndAlso zip.CountyCode IsNot Nothing AndAlso Not counties.ContainsKey(zip.CountyCode) Then
                counties.Add(zip.CountyCode, zip.CountyName)
            End If
        Next

        Return counties
    End Function

    ''' <summary>
    ''' The state codes found (key and value are both the code; there is no state name here).
    ''' </summary>
    Public Function UniqueStates() As Dictionary(Of String, String)
        Dim states As New Dictionary(Of String, String)

        For Each zip As CountyCityByZip In Me
            If zip.StateCode IsNot Nothing AndAlso Not states.ContainsKey(zip.StateCode) Then
                states.Add(zip.StateCode, zip.StateCode)
            End If
        Next

        Return states
    End Function
End Class
