' Holds the collections used for food instrument sets and their signatures, along with the
' signature record itself. Most of the logic lives in FoodInstrumentSetListItems. Its methods scan
' every item and filter by StateWicId to find, count or compare printed, first-use and last-use
' dates, and a few of them change one item or deep-copy the whole collection. The min/max date
' searches return Date.MinValue, or sometimes the given date, when nothing matches.
' IsFirstSetOfBenefits and GetTotalDaysOfBenefitsForMember are built on those searches.
' FoodInstrumentSignature gets its storage mapping in InitObject, which must load the mappings
' before the field values.
Imports System
Imports System.Collections.Generic
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Validation
Imports DRALENIA.BPDS.DataAccess
Imports System.Windows.Forms
Imports Wic.LocalCache


''' <summary>
''' Typed collection of FoodInstrumentSetListItem objects. Each query walks every item by index and
''' assumes no ordering, except for the tracker logic in
''' GetDistinctCountOfParticipationMonthsForMember. In the optional-parameter searches, an empty
''' stateWicId means items of every member are considered.
''' </summary>
Public Class FoodInstrumentSetListItems
    Inherits BusinessObjectCollection

    Public Structure DateRange
        Dim StartDate As Date
        Dim EndDate As Date
    End Structure

    ''' <summary>
    ''' Default indexer, so callers can write sets(i). The cast throws if the base collection holds
    ''' an object of another type.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentSetListItem
        Get
            Return CType(MyBase.Item(index), FoodInstrumentSetListItem)
        End Get
    End Property

    ''' <summary>
    ''' Finds the first set of the member whose PrintedFDTU and LastUseDate match pfdtu and ldtu
    ''' with a DateDiff of zero days rather than exact equality, then moves only that set's
    ''' first-use date to newFDTU. If nothing matches, the collection is left unchanged.
    ''' </summary>
    Public Sub UpdateFDTUofSetWithPFDTUandLDTU(ByVal newFDTU As DateTime, ByVal forStateWicId As String, ByVal pfdtu As Date, ByVal ldtu As Date)
        Dim indexOfSetToUpdate As Integer = -1
        For i As Integer = 0 To Me.Count - 1
            If forStateWicId = Me.Item(i).StateWicId AndAlso DateDiff(DateInterval.Day, Me.Item(i).PrintedFDTU, pfdtu) = 0 AndAlso DateDiff(DateInterval.Day, Me.Item(i).LastUseDate, ldtu) = 0 Then
                indexOfSetToUpdate = i
                Exit For
            End If
        Next

        ' The index stays at -1 when no set matched.
        If indexOfSetToUpdate > -1 Then
            Me.Item(indexOfSetToUpdate).FirstUseDate = newFDTU
            ' The FDTU text copy is written in month/day/year form together with FirstUseDate, so
            ' code that reads either one sees the same value.
            Me.Item(indexOfSetToUpdate).FDTU = newFDTU.ToString("MM/dd/yyyy")
        End If
    End Sub

    ''' <summary>
    ''' Uses the same day-level match rule as UpdateFDTUofSetWithPFDTUandLDTU, so a True result
    ''' means that method would find a set to update. An empty collection returns False.
    ''' </summary>
    Public Function HasSetAlready(ByVal forStateWicId As String, ByVal pfdtu As Date, ByVal ldtu As Date) As Boolean
        Dim ret As Boolean = False
        For i As Integer = 0 To Me.Count - 1
            If forStateWicId = Me.Item(i).StateWicId AndAlso DateDiff(DateInterval.Day, Me.Item(i).PrintedFDTU, pfdtu) = 0 AndAlso DateDiff(DateInterval.Day, Me.Item(i).LastUseDate, ldtu) = 0 Then
                Return True
            End If
        Next
        Return ret
    End Function


    ''' <summary>
    ''' Counts the member's sets whose FirstUseDate is on or after givenDate, including the time of
    ''' day, so a set starting exactly at givenDate is counted.
    ''' </summary>
    Public Function GetCountOfFiSetsForCert(ByVal stateWicId As String, ByVal givenDate As Date) As Integer
        Dim ret As Integer = 0
        For idx As Integer = 0 To Me.Count - 1
            If stateWicId = Me.Item(idx).StateWicId AndAlso Me.Item(idx).FirstUseDate >= givenDate Then
                ret += 1
            End If
        Next
        Return ret
    End Function


#Region " Get Methods "


    ''' <summary>
    ''' Used to retrieve earliest date for PrintedFDTU that is after given date
    ''' </summary>
    ''' <param name="stateWicId">optional parameter used to limit the search to an individual participant</param>
    ''' <returns>date</returns>
    Public Function GetEarliestPrintedFDTUAfterGivenDate(ByVal givenDate As Date, Optional ByVal stateWicId As String = "") As Date
        'start with the largest possible date
        'so that any date in our list will be less than it
        Dim d As Date = Date.MaxValue
        ' The strict greater-than excludes a set dated exactly at givenDate. The member filter is
        ' checked after the comparison with d, but d only changes for matching sets, so other
        ' members' dates never affect the result.
        For idx As Integer = 0 To Me.Count - 1
            If Me.Item(idx).PrintedFDTU > givenDate AndAlso Me.Item(idx).PrintedFDTU < d Then
                If stateWicId = "" Then
                    d = Me.Item(idx).PrintedFDTU
                ElseIf stateWicId = Me.Item(idx).StateWicId Then
                    d = Me.Item(idx).PrintedFDTU
                End If
            End If
        Next
        ' The Date.MaxValue start value is turned into Date.MinValue, which callers treat as none
        ' found. For example, with sets printed on the 5th and 20th and givenDate on the 10th, d
        ' goes from MaxValue to the 20th; with givenDate after the 20th, MinValue is returned.
        If d = Date.MaxValue Then d = Date.MinValue
        Return d
    End Function

    ''' <summary>
    ''' The mirror search: it returns the latest PrintedFDTU strictly before givenDate. Because it
    ''' starts at Date.MinValue, it also returns Date.MinValue when nothing qualifies.
    ''' </summary>
    Public Function GetLatestPrintedFDTUBeforeGivenDate(ByVal givenDate As Date, Optional ByVal stateWicId As String = "") As Date
        'start with a date that is as small as possible so that any date in our
        'list will be greater than it
        Dim d As Date = Date.MinValue
        For idx As Integer = 0 To Me.Count - 1
            If Me.Item(idx).PrintedFDTU < givenDate AndAlso Me.Item(idx).PrintedFDTU > d Then
                If stateWicId = "" Then
                    d = Me.Item(idx).PrintedFDTU
                ElseIf stateWicId = Me.Item(idx).StateWicId Then
                    d = Me.Item(idx).PrintedFDTU
                End If
            End If
        Next
        If d = Date.MaxValue Then d = Date.MinValue
        Return d
    End Function

#Region " First Used Dates "

    ''' <summary>
    ''' Used to retrieve earliest date for FDTU that is after given date
    ''' </summary>
    ''' <param name="stateWicId">optional parameter used to limit the search to an individual participant</param>
    ''' <returns>date</returns>
    Public Function GetEarliestFDTUAfterGivenDate(ByVal givenDate As Date, Optional ByVal stateWicId As String = "") As Date
        'start with the largest possible date
        'so that any date in our list will be less than it
        Dim d As Date = Date.MaxValue
        ' Same scan on FirstUseDate. Passing Date.MinValue as givenDate gives the member's
        ' earliest first-use date overall, which IsFirstSetOfBenefits and
        ' GetTotalDaysOfBenefitsForMember rely on.
        For idx As Integer = 0 To Me.Count - 1
            If Me.Item(idx).FirstUseDate > givenDate AndAlso Me.Item(idx).FirstUseDate < d Then
                If stateWicId = "" Then
                    d = Me.Item(idx).FirstUseDate
                ElseIf stateWicId = Me.Item(idx).StateWicId Then
                    d = Me.Item(idx).FirstUseDate
                End If
            End If
        Next
        If d = Date.MaxValue Then d = Date.MinValue
        Return d
    End Function

    ''' <summary>
    ''' Like GetEarliestLDTUAfterGivenDate, except that sets whose CanHave is False are skipped
    ''' before any date comparison.
    ''' </summary>
    Public Function GetEarliestValidLDTUAfterGivenDate(ByVal givenDate As Date, Optional ByVal stateWicId As String = "") As Date
        'start with the largest possible date
        'so that any date in our list will be less than it
        Dim d As Date = Date.MaxValue
        For idx As Integer = 0 To Me.Count - 1
            If Not Me.Item(idx).CanHave Then
                Continue For
            End If
            If Me.Item(idx).LastUseDate > givenDate AndAlso Me.Item(idx).LastUseDate < d Then
                If stateWicId = "" Then
                    d = Me.Item(idx).LastUseDate
                ElseIf stateWicId = Me.Item(idx).StateWicId Then
                    d = Me.Item(idx).LastUseDate
                End If
            End If
        Next
        If d = Date.MaxValue Then d = Date.MinValue
        Return d
    End Function

#End Region

#Region " Last Used Dates "

    ''' <summary>
    ''' Used to retrieve earliest date for LDTU that is after given date
    ''' </summary>
    ''' <param name="stateWicId">optional parameter used to limit the search to an individual participant</param>
    ''' <returns>date</returns>
    Public Function GetEarliestLDTUAfterGivenDate(ByVal givenDate As Date, Optional ByVal stateWicId As String = "") As Date
        'start with the largest possible date
        'so that any date in our list will be less than it
        Dim d As Date = Date.MaxValue
        ' With Date.MinValue as givenDate, this gives the member's earliest LastUseDate, which
        ' IsFirstSetOfBenefits compares against ldtu.
        For idx As Integer = 0 To Me.Count - 1
            If Me.Item(idx).LastUseDate > givenDate AndAlso Me.Item(idx).LastUseDate < d Then
                If stateWicId = "" Then
                    d = Me.Item(idx).LastUseDate
                ElseIf stateWicId = Me.Item(idx).StateWicId Then
                    d = Me.Item(idx).LastUseDate
                End If
            End If
        Next
        If d = Date.MaxValue Then d = Date.MinValue
        Return d
    End Function

    ''' <summary>
    ''' Finds the largest LastUseDate strictly after givenDate. d starts at Date.MinValue, so no
    ''' match already returns MinValue without a sentinel check.
    ''' </summary>
    Public Function GetLatestLDTUAfterGivenDate(ByVal givenDate As Date, Optional ByVal stateWicId As String = "") As Date
        'start with a date that is as small as possible so that any date in our
        'list will be greater than it
        Dim d As Date = Date.MinValue
        For idx As Integer = 0 To Me.Count - 1
            If Me.Item(idx).LastUseDate > givenDate AndAlso Me.Item(idx).LastUseDate > d Then
                If stateWicId = "" Then
                    d = Me.Item(idx).LastUseDate
                ElseIf stateWicId = Me.Item(idx).StateWicId Then
                    d = Me.Item(idx).LastUseDate
                End If
            End If
        Next
        Return d
    End Function

#End Region

    ''' <summary>
    ''' Latest FirstUseDate strictly before givenDate. When none is found it returns givenDate
    ''' itself rather than Date.MinValue, so callers always get a usable date.
    ''' </summary>
    Public Function GetLastFDTUBeforeGivenDate(ByVal givenDate As Date, Optional ByVal stateWicId As String = "") As Date
        Dim d As Date = Date.MinValue
        For idx As Integer = 0 To Me.Count - 1
            If Me.Item(idx).FirstUseDate < givenDate AndAlso Me.Item(idx).FirstUseDate > d Then
                If stateWicId = "" Then
                    d = Me.Item(idx).FirstUseDate
                ElseIf stateWicId = Me.Item(idx).StateWicId Then
                    d = Me.Item(idx).FirstUseDate
                End If
            End If
        Next
        If d = Date.MinValue Then d = givenDate
        Return d
    End Function

    ''' <summary>
    ''' Same as GetLastFDTUBeforeGivenDate but on LastUseDate, with the same fallback to givenDate.
    ''' </summary>
    Public Function GetLastLDTUBeforeGivenDate(ByVal givenDate As Date, Optional ByVal stateWicId As String = "") As Date
        Dim d As Date = Date.MinValue
        For idx As Integer = 0 To Me.Count - 1
            If Me.Item(idx).LastUseDate < givenDate AndAlso Me.Item(idx).LastUseDate > d Then
                If stateWicId = "" Then
                    d = Me.Item(idx).LastUseDate
                ElseIf stateWicId = Me.Item(idx).StateWicId Then
                    d = Me.Item(idx).LastUseDate
                End If
            End If
        Next
        If d = Date.MinValue Then d = givenDate
        Return d
    End Function

    ''' <summary>
    ''' Builds a new collection of the member's sets whose LastUseDate is on or after the given
    ''' date. The receiver is not modified, and the result is empty when nothing qualifies.
    ''' </summary>
    Public Function GetOutstandingSets(ByVal forStateWicId As String, ByVal onOrAfterGivenDate As Date) As FoodInstrumentSetListItems
        Dim theListOfOutstandingSets As New FoodInstrumentSetListItems
        For sList As Integer = 0 To Me.Count - 1
            If Me.Item(sList).LastUseDate >= onOrAfterGivenDate AndAlso Me.Item(sList).StateWicId = forStateWicId Then
                theListOfOutstandingSets.Add(Me.Item(sList))
            End If
        Next
        Return theListOfOutstandingSets
    End Function

    ''' <summary>
    ''' Passes when the member has no set with a FirstUseDate after Date.MinValue. Otherwise it
    ''' passes only when fdtu and ldtu are zero days from the member's earliest FirstUseDate and
    ''' earliest LastUseDate. Those two earliest dates are looked up separately, so they can come
    ''' from different sets.
    ''' </summary>
    Public Function IsFirstSetOfBenefits(ByVal forStateWicId As String, ByVal fdtu As Date, ByVal ldtu As Date) As Boolean
        Dim validationPassed As Boolean = False

        If Me.GetEarliestFDTUAfterGivenDate(Date.MinValue, forStateWicId) <> Date.MinValue Then
            If DateDiff(DateInterval.Day, Me.GetEarliestFDTUAfterGivenDate(Date.MinValue, forStateWicId), fdtu) = 0 _
            AndAlso DateDiff(DateInterval.Day, Me.GetEarliestLDTUAfterGivenDate(Date.MinValue, forStateWicId), ldtu) = 0 Then
                validationPassed = True
            End If
        Else
            validationPassed = True
        End If

        Return validationPassed
    End Function

  ''' <summary>
  ''' Counts the distinct year-and-month values of PrintedFDTU among the member's sets, leaving out
  ''' sets that meet the skip test below. The rule flags are read from Wic.LocalCache.BusinessRules,
  ''' and because they are joined with And rather than AndAlso, both getters run on every pass.
  ''' </summary>
  Public Function GetDistinctCountOfParticipationMonthsForMember(ByVal forStateWicId As String, ByVal countFutureBenefitsOnly As Boolean, ByVal certEffectiveDate As Date, ByVal FirstBenefitFDTU As Date) As Integer
    Dim dateList As New List(Of Integer)
    Dim previousPrintedFDTU As Date = Date.MinValue
    Dim PrintedFDTULastDayOfMonth As Date = Date.MinValue
    Dim currentLUD As Date = Date.MinValue
    For j As Integer = 0 To Me.Count - 1
      If Me.Item(j).StateWicId = forStateWicId Then
        Dim firstBenefitIsThisMonth As Boolean = False
        Dim twoFisForFirstBenefitMonth As Boolean = False
        ' Month and year are compared, so only a set printed in the certification month itself is
        ' treated as the certification month.
        If Month(Me.Item(j).PrintedFDTU) = Month(certEffectiveDate) AndAlso Year(Me.Item(j).PrintedFDTU) = Year(certEffectiveDate) Then
          firstBenefitIsThisMonth = True
        End If
        ' currentLUD and previousPrintedFDTU are captured from the first member set seen at the
        ' start or after a skip. They are only reset by a skip, so later sets are tested against
        ' the captured values rather than their own.
        If currentLUD = Date.MinValue Then
          currentLUD = Me.Item(j).LastUseDate
        End If
        If previousPrintedFDTU = Date.MinValue Then
          previousPrintedFDTU = Me.Item(j).PrintedFDTU
          ' Midnight on the last day of the captured set's print month. For example, a set printed
          ' on the 29th of a 31-day month gives the 31st; if the captured LastUseDate is exactly
          ' that moment, the second skip clause holds.
          PrintedFDTULastDayOfMonth = New Date(previousPrintedFDTU.Year, previousPrintedFDTU.Month, Date.DaysInMonth(previousPrintedFDTU.Year, previousPrintedFDTU.Month))
        End If


        ' A set is skipped in two cases. The first is when both month-to-month and first-day rules
        ' are on and the set is printed in the certification month or exactly at FirstBenefitFDTU.
        ' The second is when the first-day rule is off and the captured set was printed after day
        ' 28 and ends on its month's last day. A skip clears the trackers so the next member set
        ' recaptures them.
        If (Wic.LocalCache.BusinessRules.GetCreateInitialMonthToMonthBenefit And Wic.LocalCache.BusinessRules.GetBenefitsStartOnFirstDayOfMonth And _
          (firstBenefitIsThisMonth Or Me.Item(j).PrintedFDTU = FirstBenefitFDTU)) _
          OrElse (previousPrintedFDTU.Day > 28 AndAlso PrintedFDTULastDayOfMonth = currentLUD _
            AndAlso Not Wic.LocalCache.BusinessRules.GetBenefitsStartOnFirstDayOfMonth) Then
          currentLUD = Date.MinValue
          previousPrintedFDTU = Date.MinValue
        Else
          ' Date.Today is midnight, so with countFutureBenefitsOnly a set printed at midnight
          ' today is not counted.
          If countFutureBenefitsOnly Then
            If Me.Item(j).PrintedFDTU > Date.Today Then
              ' The key is year*100+month, so consecutive months of one year differ by 1 and
              ' December to January steps by 89, giving each month its own integer.
              dateList.Add(Me.Item(j).PrintedFDTU.Year * 100 + Me.Item(j).PrintedFDTU.Month)
            End If
          Else
            dateList.Add(Me.Item(j).PrintedFDTU.Year * 100 + Me.Item(j).PrintedFDTU.Month)
          End If
        End If
      End If
    Next
    ' Distinct collapses several sets printed in the same month into one counted month.
    Return (From p In dateList Distinct).Count
  End Function

  ''' <summary>
  ''' Same algorithm as the overload above, but the two rule flags come from the caller instead of
  ''' Wic.LocalCache.BusinessRules. Any change to the skip test must be made in both overloads to
  ''' keep them in step.
  ''' </summary>
  Public Function GetDistinctCountOfParticipationMonthsForMember(ByVal forStateWicId As String, ByVal countFutureBenefitsOnly As Boolean, ByVal certEffectiveDate As Date, ByVal FirstBenefitFDTU As Date, ByVal GetCreateInitialMonthToMonthBenefit As Boolean, ByVal GetBenefitsStartOnFirstDayOfMonth As Boolean) As Integer
    Dim dateList As New List(Of Integer)
    Dim previousPrintedFDTU As Date = Date.MinValue
    Dim PrintedFDTULastDayOfMonth As Date = Date.MinValue
    Dim currentLUD As Date = Date.MinValue
    For j As Integer = 0 To Me.Count - 1
      If Me.Item(j).StateWicId = forStateWicId Then
        Dim firstBenefitIsThisMonth As Boolean = False
        Dim twoFisForFirstBenefitMonth As Boolean = False
        If Month(Me.Item(j).PrintedFDTU) = Month(certEffectiveDate) AndAlso Year(Me.Item(j).PrintedFDTU) = Year(certEffectiveDate) Then
          firstBenefitIsThisMonth = True
        End If
        If currentLUD = Date.MinValue Then
          currentLUD = Me.Item(j).LastUseDate
        End If
        If previousPrintedFDTU = Date.MinValue Then
          previousPrintedFDTU = Me.Item(j).PrintedFDTU
          PrintedFDTULastDayOfMonth = New Date(previousPrintedFDTU.Year, previousPrintedFDTU.Month, Date.DaysInMonth(previousPrintedFDTU.Year, previousPrintedFDTU.Month))
        End If


        If (GetCreateInitialMonthToMonthBenefit And GetBenefitsStartOnFirstDayOfMonth And _
          (firstBenefitIsThisMonth Or Me.Item(j).PrintedFDTU = FirstBenefitFDTU)) _
          OrElse (previousPrintedFDTU.Day > 28 AndAlso PrintedFDTULastDayOfMonth = currentLUD _
            AndAlso Not GetBenefitsStartOnFirstDayOfMonth) Then
          currentLUD = Date.MinValue
          previousPrintedFDTU = Date.MinValue
        Else
          If countFutureBenefitsOnly Then
            If Me.Item(j).PrintedFDTU > Date.Today Then
              dateList.Add(Me.Item(j).PrintedFDTU.Year * 100 + Me.Item(j).PrintedFDTU.Month)
            End If
          Else
            dateList.Add(Me.Item(j).PrintedFDTU.Year * 100 + Me.Item(j).PrintedFDTU.Month)
          End If
        End If
      End If
    Next
    Return (From p In dateList Distinct).Count
  End Function

    ''' <summary>
    ''' Whole days from the member's earliest FirstUseDate to their latest LastUseDate. When the
    ''' member has no sets, both helpers return Date.MinValue and the result is 0.
    ''' </summary>
    Public Function GetTotalDaysOfBenefitsForMember(ByVal forStateWicId As String) As Integer
        Return CInt(DateDiff(DateInterval.Day, Me.GetEarliestFDTUAfterGivenDate(Date.MinValue, forStateWicId), Me.GetLatestLDTUAfterGivenDate(Date.MinValue, forStateWicId)))
    End Function

    ''' <summary>
    ''' Requires exact equality of all three dates including time of day, which is stricter than the
    ''' DateDiff-by-day match in HasSetAlready.
    ''' </summary>
    Public Function ListContainsMatchingSetWithDates(ByVal theStateWidId As String, ByVal thePrintedFDTU As Date, ByVal theFDTU As Date, ByVal theLDTU As Date) As Boolean
        For sCount As Integer = 0 To Me.Count - 1
            If Me.Item(sCount).StateWicId = theStateWidId AndAlso Me.Item(sCount).PrintedFDTU = thePrintedFDTU AndAlso Me.Item(sCount).FirstUseDate = theFDTU AndAlso Me.Item(sCount).LastUseDate = theLDTU Then
                Return True
            End If
        Next
        Return False
    End Function

#End Region

    ''' <summary>
    ''' Deep-copies the collection by serializing it to XML with Translator and reading that text
    ''' back into a new, empty collection. It returns Object, so callers must cast the result back,
    ''' and any failure from either step is rethrown.
    ''' </summary>
    Public Function Copy() As Object
        Dim xt As New Translator()
        Dim tempXml As String
        Dim retSets As New FoodInstrumentSetListItems

        Try
            tempXml = String.Empty
            xt.toXML(CType(Me, BusinessObjectCollection), tempXml)
            xt.fromXML(tempXml, CType(retSets, Object))
        Catch ex As System.Exception
            Throw ex
        Finally
            xt = Nothing
        End Try

        Return retSets
    End Function

End Class


''' <summary>
''' Typed collection of FoodInstrumentSet objects with a default indexer that casts from the base
''' collection.
''' </summary>
Public Class FoodInstrumentSets
    Inherits BusinessObjectCollection

    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentSet
        Get
            Return CType(MyBase.Item(index), FoodInstrumentSet)
        End Get
    End Property

End Class


''' <summary>
''' Typed collection of signatures. Its Item property is not Default, so callers must write .Item(i)
''' to get the typed result.
''' </summary>
Public Class FoodInstrumentSignatures
    Inherits BusinessObjectCollection

    Public Overloads ReadOnly Property Item(ByVal index As Integer) As FoodInstrumentSignature
        Get
            Return CType(MyBase.Item(index), FoodInstrumentSignature)
        End Get
    End Property
End Class


''' <summary>
''' One signature record, holding the signed time and signature data plus create and modify audit
''' fields, persisted through the field mappings loaded in InitObject.
''' </summary>
Public Class FoodInstrumentSignature
    Inherits BusinessObject

#Region " Protected Members "

    Private mFoodInstrumentSignatureId As Integer
    Private mSignedDttm As Date
    Private mSignatureData As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region " Properties "


    Public Property FoodInstrumentSignatureId() As Integer
        Get
            Return (mFoodInstrumentSignatureId)
        End Get
        Set(ByVal value As Integer)
            mFoodInstrumentSignatureId = value
        End Set
    End Property

    Public Property SignedDttm() As Date
        Get
            Return (mSignedDttm)
        End Get
        Set(ByVal value As Date)
            mSignedDttm = value
        End Set
    End Property

    Public Property SignatureData() As String
        Get
            Return (mSignatureData)
        End Get
        Set(ByVal value As String)
            mSignatureData = value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return (mCreateUserId)
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return (mCreateDate)
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return (mModifyUserId)
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return (mModifyDate)
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, which is given those mappings. The
    ''' fields are then reset: Nothing gives 0 for the id and Date.MinValue for the dates, and the
    ''' strings start empty rather than Nothing.
    ''' </summary>
    Protected Overrides Sub InitObject()


        MyBase.FieldMappings = Mapping.FoodInstrumentSignatureMapping.GetMappings
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        mFoodInstrumentSignatureId = Nothing
        mSignedDttm = Nothing
        mSignatureData = New String("")
        mCreateDate = Nothing
        mCreateUserId = New String("")
        mModifyDate = Nothing
        mModifyUserId = New String("")
    End Sub


    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
