' Typed collection of AnthropContact measurements. Its lookups find the latest usable entry, the
' latest entry of any kind, the second latest usable entry, a same-day entry and an entry matching
' a certification start date. It also offers copying and date-range filtering. Each lookup first
' sorts the collection in place by MeasurementDate descending, so callers see the items reordered
' afterwards. An entry counts as usable only when both WeightPounds and LengthInches are nonzero.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Public Class AnthropContacts
    Inherits BusinessObjectCollection
    Default Public Shadows Property Item(ByVal index As Integer) As AnthropContact
        Set(ByVal Value As AnthropContact)
            MyBase.Item(index) = Value
        End Set
        Get
            Return CType(MyBase.Item(index), AnthropContact)
        End Get
    End Property

    ' Purpose:  compare anthropometric measurement
    ' date fields to to find most recent. 
    Public Function GetRecentAnthropcontact() As AnthropContact
        If Me.Count > 0 Then
            Me.Sort("MeasurementDate", SortDirection.Descending)
            For index As Integer = 0 To Me.Count - 1
                ' Comparing an Integer with Nothing compares it with 0, so an entry with 0 pounds
                ' or 0 inches is skipped. Given the 5th with 0 pounds and the 3rd with 12 pounds
                ' and 30 inches, the 3rd is returned.
                If Me.Item(index).WeightPounds <> Nothing AndAlso Me.Item(index).LengthInches <> Nothing Then
                    Return Me.Item(index)
                End If
            Next
            Return Nothing
        End If

        Return Nothing
    End Function

    ' Purpose:  compare anthropometric measurement
    ' date fields to to find most recent including unknown measurements
    Public Function GetRecentAnthropcontactIncUnknown() As AnthropContact
        If Me.Count > 0 Then
            Me.Sort("MeasurementDate", SortDirection.Descending)
            ' After the descending sort the first item is the latest, even if its length or weight
            ' is zero.
            Return Me.Item(0)
        End If

        Return Nothing
    End Function

    Public Function HasMeasurementExistsForToday() As Boolean
        If Me.Count > 0 Then
            Me.Sort("MeasurementDate", SortDirection.Descending)
            For index As Integer = 0 To Me.Count - 1
                Dim measurementDate As Date = Me.Item(index).MeasurementDate
                ' Converting both values through their short date strings drops the time of day,
                ' so a measurement taken at 9:00 this morning matches now.
                If CDate(measurementDate.ToShortDateString) = CDate(Now.ToShortDateString) Then
                    Return True
                End If
            Next
            Return False
        End If
        Return False
    End Function

    ' Purpose:  Returns the second recent anthroprate plot
    Public Function GetSecondMostRecentAnthropcontact() As AnthropContact
        If Me.Count > 1 Then
            Me.Sort("MeasurementDate", SortDirection.Descending)
            Dim counter As Integer = 0 
            For index As Integer = 0 To Me.Count - 1
                If Me.Item(index).WeightPounds <> Nothing AndAlso Me.Item(index).LengthInches <> Nothing Then
                    ' Only usable entries advance the counter. If the entries from newest to
                    ' oldest are usable, unknown, usable, the third one is returned as the second
                    ' most recent.
                    counter += 1   
                End If
                If counter = 2 Then
                    Return Me.Item(index)
                End If
            Next
            Return Nothing
        End If
        Return Nothing
    End Function

    ' Purpose:  Get an antrhopcontact for the last certifications 
    Public Function GetRecentAnthropcontactForCertification(ByVal certStartDate As Date) As AnthropContact
        If Me.Count > 0 Then
            Me.Sort("MeasurementDate", SortDirection.Descending)

            For Each theAnthroData As AnthropContact In Me
                ' After the descending sort, the first entry whose CertificationStartDate equals
                ' the given date is the latest measurement for that certification.
                If certStartDate = theAnthroData.CertificationStartDate Then

                    Return theAnthroData
                End If
            Next

            Return Nothing
        End If

        Return Nothing
    End Function


    Public Function Copy() As AnthropContacts
        Dim objFrom As AnthropContact
        Dim objTo As New AnthropContacts
        Try
            For Each objFrom In Me
                Dim newAnthropContact As New AnthropContact
                newAnthropContact = objFrom.Copy()
                objTo.Add(newAnthropContact)
            Next
        Catch ex As Exception
            Throw (ex)
        End Try

        Return objTo

    End Function

      Public Function GetAnthropContactsInDateRange(ByVal fromDate As Date, ByVal toDate As Date) As AnthropContacts
        Dim objFrom As AnthropContact
        Dim objTo As New AnthropContacts
        Try
            For Each objFrom In Me
                ' Both bounds are inclusive and are compared as full Date values. Each matching
                ' entry is added as the result of its Copy call rather than as the original
                ' object.
                If objFrom.MeasurementDate >= fromDate And objFrom.MeasurementDate <= toDate Then
                    Dim newAnthropContact As New AnthropContact
                    newAnthropContact = objFrom.Copy()
                    objTo.Add(newAnthropContact)
                End If
            Next
        Catch ex As Exception
            Throw (ex)
        End Try

        Return objTo

    End Function


End Class
