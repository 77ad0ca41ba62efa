''' <summary>
''' This class obtains participant information.
''' </summary>

Public Class ParticipantSummaryInfo

    ''' <summary>
    ''' None of these collections is created here; each stays Nothing until a caller sets it.
    ''' </summary>
    Private mParticipantSummaryListItems As ParticipantSummaryListItems

    ''' <summary>
    ''' The getter returns whatever was last assigned, including Nothing, and the setter accepts any
    ''' value without checking it.
    ''' </summary>
    Public Property ParticipantSummaryListItems() As ParticipantSummaryListItems
        Get
            Return mParticipantSummaryListItems
        End Get
        Set(ByVal Value As ParticipantSummaryListItems)

            mParticipantSummaryListItems = Value

        End Set

    End Property

    Private mBloodWorkListItems As HtWtBloodWorkListItems

    ''' <summary>
    ''' Held as HtWtBloodWorkListItems, which ConvertBloodWorkToHtWtBwLi copies into
    ''' HeightWeightBloodWorkListItems; set this before calling that function.
    ''' </summary>
    Public Property BloodWorkListItems() As HtWtBloodWorkListItems
        Get
            Return mBloodWorkListItems
        End Get
        Set(ByVal Value As HtWtBloodWorkListItems)

            mBloodWorkListItems = Value

        End Set

    End Property
    ''' <summary>
    ''' BloodWorkCollection requires a specific type of collection (HeightWeightBloodWorkListItems). This function
    ''' is used to convert the old type into the required one.
    ''' </summary>
    Public Function ConvertBloodWorkToHtWtBwLi() As HeightWeightBloodWorkListItems

        ' Each call builds a new collection, so adding to or removing from the result leaves
        ' mBloodWorkListItems as it was, and later changes to BloodWorkListItems do not show up in
        ' results returned earlier.
        Dim htWtBwLi As New HeightWeightBloodWorkListItems

        ' If BloodWorkListItems was never set, this loop throws NullReferenceException; otherwise
        ' each element is converted to HeightWeightBloodWorkListItem as it is read and added in
        ' enumeration order, so three source items give a three-item result.
        For Each item As HeightWeightBloodWorkListItem In mBloodWorkListItems
            htWtBwLi.Add(item)
        Next

        ' An empty source gives an empty collection, not Nothing.
        Return htWtBwLi
    End Function

    Private mHeightWeightListItems As HeightWeightBloodWorkListItems

    ''' <summary>
    ''' Uses the same type as the conversion result but has its own field, which
    ''' ConvertBloodWorkToHtWtBwLi neither reads nor fills.
    ''' </summary>
    Public Property HeightWeightListItems() As HeightWeightBloodWorkListItems
        Get
            Return mHeightWeightListItems
        End Get
        Set(ByVal Value As HeightWeightBloodWorkListItems)

            mHeightWeightListItems = Value

        End Set

    End Property

    Private mPrtRiskFactorListItems As PrtRiskFactorListItems

    Public Property PrtRiskFactorListItems() As PrtRiskFactorListItems
        Get
            Return mPrtRiskFactorListItems
        End Get
        Set(ByVal Value As PrtRiskFactorListItems)

            mPrtRiskFactorListItems = Value

        End Set

    End Property
    Private mPrtFoodPackageListItems As PrtFoodPackageListItems

    Public Property PrtFoodPackageListItems() As PrtFoodPackageListItems
        Get
            Return mPrtFoodPackageListItems
        End Get
        Set(ByVal Value As PrtFoodPackageListItems)

            mPrtFoodPackageListItems = Value

        End Set

    End Property

    Private mPrtGeTopicListItems As PrtGeTopicListItems

    Public Property PrtGeTopicListItems() As PrtGeTopicListItems
        Get
            Return mPrtGeTopicListItems
        End Get
        Set(ByVal Value As PrtGeTopicListItems)

            mPrtGeTopicListItems = Value

        End Set

    End Property

    ''' <summary>
    ''' Like every property here, this only passes the value through, with no validation.
    ''' </summary>
    Private mPrtFoodInstrumentListItems As PrtFoodInstrumentListItems

    Public Property PrtFoodInstrumentListItems() As PrtFoodInstrumentListItems
        Get
            Return mPrtFoodInstrumentListItems
        End Get
        Set(ByVal Value As PrtFoodInstrumentListItems)

            mPrtFoodInstrumentListItems = Value

        End Set

    End Property



End Class
