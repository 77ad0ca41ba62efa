' Holds immunization dose items and keeps them in ReceivedDate order, because every AddItem
' re-sorts the whole collection. FilterBySeriesId builds a new collection of the doses whose
' trimmed SeriesId matches. Both next-dose functions start from that subset, take the highest dose
' number found and add one. The two Contains overloads scan linearly: one matches by
' ImmunizationDoseId, the other by series, vaccine, onsite flag and received date.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class ImmunizationDoseItems
    Inherits BusinessObjectCollection
#Region "Properties"
    ''' <summary>
    ''' Casts the stored object on read, so a slot holding any other type raises
    ''' InvalidCastException.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As ImmunizationDoseItem
        Get
            Return CType(MyBase.Item(index), ImmunizationDoseItem)
        End Get
        Set(ByVal Value As ImmunizationDoseItem)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

#Region "Add Collections"

    Public Sub AddItem(ByVal immunizationDoseItem As ImmunizationDoseItem)
        Me.Add(immunizationDoseItem)
        ' Sorting after each single add keeps the oldest dose first, at the cost of a full sort
        ' per insert.
        Sort("ReceivedDate", SortDirection.Ascending)
    End Sub

#End Region

#Region "Filter Collections"

    ''' <summary>
    ''' Builds the result through AddItem, so the subset is also in ReceivedDate order. A Nothing
    ''' SeriesId on the argument or on an item makes Trim throw, and the Catch rethrows it.
    ''' </summary>
    Public Function FilterBySeriesId(ByVal seriesId As String) As ImmunizationDoseItems
        Dim myObject As ImmunizationDoseItem

        Try
            FilterBySeriesId = New ImmunizationDoseItems
            For Each myObject In Me
                If myObject.SeriesId.Trim = seriesId.Trim Then
                    FilterBySeriesId.AddItem(myObject)
                End If
            Next
        Catch myException As System.Exception
            Throw myException
        Finally
            myObject = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Returns 1 when no dose matches the series, because the running maximum starts at 0. Example:
    ''' series doses 1, 2 and 3 give 4. If every SeriesDose is 0 or less, the result is still 1.
    ''' </summary>
    Public Function GetNextSeriesDose(ByVal seriesId As String) As Integer
        Dim myObject As ImmunizationDoseItem
        Dim myFilteredItems As ImmunizationDoseItems
        Dim maxSeriesDose As Integer

        Try
            myFilteredItems = FilterBySeriesId(seriesId)
            For Each myObject In myFilteredItems
                If myObject.SeriesDose > maxSeriesDose Then
                    maxSeriesDose = myObject.SeriesDose
                End If
            Next
        Catch myException As System.Exception
            Throw myException
        Finally
            myObject = Nothing
            myFilteredItems = Nothing
        End Try

        Return maxSeriesDose + 1
    End Function

    ''' <summary>
    ''' Filters by the vaccine's SeriesId first, then keeps only doses with the same VaccineId whose
    ''' VaccineDose passes IsNumeric. Example: VaccineDose values "1", "2" and "B" give 3, and no
    ''' usable dose gives 1.
    ''' </summary>
    Public Function GetNextVaccineDose(ByVal vaccine As Vaccine) As Integer
        Dim myObject As ImmunizationDoseItem
        Dim myFilteredItems As ImmunizationDoseItems
        Dim maxVaccineDose As Integer

        Try
            myFilteredItems = FilterBySeriesId(vaccine.SeriesId)
            For Each myObject In myFilteredItems
                ' CInt runs on VaccineDose only for doses of this vaccine whose dose number is
                ' numeric.
                If myObject.VaccineId = vaccine.VaccineId AndAlso _
                        IsNumeric(myObject.VaccineDose) AndAlso _
                        CInt(myObject.VaccineDose) > maxVaccineDose Then
                    maxVaccineDose = CInt(myObject.VaccineDose)
                End If
            Next
        Catch myException As System.Exception
            Throw myException
        Finally
            myObject = Nothing
            myFilteredItems = Nothing
        End Try

        Return maxVaccineDose + 1
    End Function

#End Region

#Region "Contains Methods"

    ''' <summary>
    ''' Returns False when nothing matches, because the function-name result is never assigned in
    ''' that case.
    ''' </summary>
    Public Overloads Function Contains(ByVal immunizationDoseId As Integer) As Boolean
        Dim myObject As ImmunizationDoseItem

        Try
            For Each myObject In Me
                If myObject.ImmunizationDoseId = immunizationDoseId Then
                    Contains = True
                    Exit For
                End If
            Next
        Catch myException As System.Exception
            Throw myException
        Finally
            myObject = Nothing
        End Try
    End Function

    ''' <summary>
    ''' Compares four fields rather than ImmunizationDoseId, so it can find a duplicate of an item
    ''' that has no id yet. ReceivedDate must be equal to the tick, so a different time of day on
    ''' the same date counts as no match.
    ''' </summary>
    Public Overloads Function Contains(ByVal immunzationDoseItem As ImmunizationDoseItem) As Boolean
        Dim myObject As ImmunizationDoseItem

        Try
            For Each myObject In Me
                If myObject.SeriesId = immunzationDoseItem.SeriesId And _
                        myObject.VaccineId = immunzationDoseItem.VaccineId And _
                        myObject.IsReceivedOnsite = immunzationDoseItem.IsReceivedOnsite And _
                        myObject.ReceivedDate = immunzationDoseItem.ReceivedDate Then
                    Contains = True
                    Exit For
                End If
            Next
        Catch myException As System.Exception
            Throw myException
        Finally
            myObject = Nothing
        End Try
    End Function

#End Region

End Class
