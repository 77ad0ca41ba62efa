' Models each infant on a postpartum record, with measurements, gender and breastfeeding details,
' plus a collection that answers questions across all of a record's infants. PostPartumInfant
' stores raw codes and numbers and derives display text and a numeric breastfeeding rank from
' them. PostPartumInfants finds infants by position or by infant number, picks the highest and
' second-highest breastfeeding code by sorting on that rank, and counts infants to decide whether
' there are multiples. InitObject binds the object to PostPartumInfantMapping and resets the
' fields that the derived properties later read.
Imports  DRALENIA.BPDS.Base 
Imports System.Text
Public Class PostPartumInfant
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private "
    Private mPostPartumId, mInfantNumber As Integer
    Private mGenderCode, mStatusPostPartumVisitCode As String
    ''' <summary>
    ''' Height and weight are each held as two whole-number parts, inches plus eighths and pounds
    ''' plus ounces, which FormattedHeight and FormattedWeight join into text.
    ''' </summary>
    Private mWeightOunces, mWeightPounds, mLengthEighths, mLengthInches As Integer
    Private mHasEverBeenBreastfed As String
    Private mIsEverBeenBreastfed As Boolean
    Private mIsCurrentlyBreastfed As Boolean
    Private mAmountBreastfeedingCode As String
    Private mBreastfeedingEndDate As Date
    Private mStoppedBreastfeedingReasonCode As String
    Private mAgeIntroducedToFormulaCode As String
    Private mDescriptiveAge As String
    Private mBreastfeedingVerifiedDate As Date
    Private mSupplementalFeedBeganDate As Date
    Private mUpdateRecordCode As String
    Private mCreateDate As DateTime
    Private mCreateUserId As String
    Private mModifyDate As DateTime
    Private mModifyUserId As String
    ''' <summary>
    ''' Shared scratch builder for FormattedHeight and FormattedWeight; each getter replaces it with
    ''' a new StringBuilder before appending.
    ''' </summary>
    Private mConcatenateString As StringBuilder
    Private mStatewicID As String
    Private mGenderDescription As String
    Private mAmountBreastfeedingDescription As String

    Private mStatusPostPartumVisitDescription As String
    Private mBreastfeedingBeganDate As Date
    Private mIsInfantInFosterCare As Boolean

    ''' <summary>
    ''' The properties below store any Integer without checking these bounds. UnknownValue has the
    ''' same value, 99, as MaximumIns.
    ''' </summary>
    Private Const MinimumIns As Integer = 1
    Private Const MaximumIns As Integer = 99
    Private Const MinimumEigths As Integer = 0
    Private Const MaximumEigths As Integer = 7
    Private Const UnknownValue As Integer = 99
    Private Const RefusedAnswer As Integer = 98
    Private Const MinimumLbs As Integer = 1
    Private Const MaximumLbs As Integer = 40
    Private Const MinimumOzs As Integer = 0
    Private Const MaximumOzs As Integer = 15
#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Maps the HasEverBeenBreastfed code to display text. After InitObject the field is an empty
    ''' string rather than Nothing, so the first branch is skipped and the result is "Unknown" until
    ''' "Y" or "N" is set.
    ''' </summary>
    Public ReadOnly Property EverBreastfedDescription() As String
        Get
            Dim everBreastfedReturnString As String

            If HasEverBeenBreastfed Is Nothing Then
                everBreastfedReturnString = ""
            ElseIf HasEverBeenBreastfed = "Y" Then
                everBreastfedReturnString = "Yes"
            ElseIf HasEverBeenBreastfed = "N" Then
                everBreastfedReturnString = "No"
            Else
                everBreastfedReturnString = "Unknown"
            End If

            Return everBreastfedReturnString

        End Get
    End Property
    ''' <summary>
    ''' DescriptiveAge is not among the fields InitObject resets.
    ''' </summary>
    Public Property DescriptiveAge() As String
        Get
            Return mDescriptiveAge
        End Get
        Set(ByVal Value As String)
            mDescriptiveAge = Value
        End Set
    End Property
    Public Property PostPartumId() As Integer
        Get
            Return mPostPartumId
        End Get
        Set(ByVal Value As Integer)
            mPostPartumId = Value
        End Set
    End Property
    Public Property BreastfeedingVerifiedDate() As Date
        Get
            Return mBreastfeedingVerifiedDate
        End Get
        Set(ByVal Value As Date)
            mBreastfeedingVerifiedDate = Value
        End Set
    End Property
    Public Property SupplementalFeedBeganDate() As Date
        Get
            Return mSupplementalFeedBeganDate
        End Get
        Set(ByVal Value As Date)
            mSupplementalFeedBeganDate = Value
        End Set
    End Property
    Public Property AgeIntroducedToFormulaCode() As String
        Get
            Return mAgeIntroducedToFormulaCode
        End Get
        Set(ByVal Value As String)
            mAgeIntroducedToFormulaCode = Value
        End Set
    End Property
    Public Property AmountBreastfeedingCode() As String
        Get
            Return mAmountBreastfeedingCode
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeedingCode = Value
        End Set
    End Property
    Public Property BreastfeedingEndDate() As Date
        Get
            Return mBreastfeedingEndDate
        End Get
        Set(ByVal Value As Date)
            mBreastfeedingEndDate = Value
        End Set
    End Property
    Public Property BreastfeedingBeganDate As Date
        Get
            Return mBreastfeedingBeganDate
        End Get
        Set(value As Date)
            mBreastfeedingBeganDate = value
        End Set
    End Property
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property
    Public Property GenderCode() As String
        Get
            Return mGenderCode
        End Get
        Set(ByVal Value As String)
            mGenderCode = Value
        End Set
    End Property
    Public Property HasEverBeenBreastfed() As String
        Get
            Return mHasEverBeenBreastfed
        End Get
        Set(ByVal Value As String)
            mHasEverBeenBreastfed = Value
        End Set
    End Property
    ''' <summary>
    ''' Derived from HasEverBeenBreastfed, not from a stored flag: it returns True only for exactly
    ''' "Y", and "N", empty text or any other code give False.
    ''' </summary>
    Public ReadOnly Property IsEverBeenBreastfed() As Boolean
        Get
            If mHasEverBeenBreastfed = "Y" Then
                Return True
            Else
                Return False
            End If
        End Get
    End Property
    ''' <summary>
    ''' Rank used by PostPartumInfants to order infants by breastfeeding amount. A higher number
    ''' means more breastfeeding, and 0 means unranked.
    ''' </summary>
    Public ReadOnly Property AmountBreastfeedingRank() As Integer
        Get
            ' A record with no gender, no breastfeeding start date and zero pounds is treated as
            ' blank and ranked 0 whatever its code. Here Nothing compares as the default date for
            ' the date field and as 0 for the Integer.
            If (Me.GenderCode = "") AndAlso
            (mBreastfeedingBeganDate = Nothing) AndAlso
            (mWeightPounds = Nothing) Then
                Return 0
            End If

            ' Code "5" ranks 8, above code "4" at 7, even though it is the larger number. Any
            ' other code, including "3" or an empty string, falls through to 0, level with a blank
            ' record.
            Select Case mAmountBreastfeedingCode
                Case "1"
                    Return 10 'exclusively
                Case "2"
                    Return 9  'mostly
                Case "5"
                    Return 8 'about half/half
                Case "4"
                    Return 7 'mostly formula
            End Select

            Return 0

        End Get

    End Property
    Public Property InfantNumber() As Integer
        Get
            Return mInfantNumber
        End Get
        Set(ByVal Value As Integer)
            mInfantNumber = Value
        End Set
    End Property
    Public Property IsCurrentlyBreastfed() As Boolean
        Get
            Return mIsCurrentlyBreastfed
        End Get
        Set(ByVal Value As Boolean)
            mIsCurrentlyBreastfed = Value
        End Set
    End Property
    Public Property LengthEighths() As Integer
        Get
            Return mLengthEighths
        End Get
        Set(ByVal Value As Integer)
            mLengthEighths = Value
        End Set
    End Property
    Public Property LengthInches() As Integer
        Get
            Return mLengthInches
        End Get
        Set(ByVal Value As Integer)
            mLengthInches = Value
        End Set
    End Property
    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property
    Public Property StatusPostPartumVisitCode() As String
        Get
            Return mStatusPostPartumVisitCode
        End Get
        Set(ByVal Value As String)
            mStatusPostPartumVisitCode = Value
        End Set
    End Property
    Public Property StoppedBreastfeedingReasonCode() As String
        Get
            Return mStoppedBreastfeedingReasonCode
        End Get
        Set(ByVal Value As String)
            mStoppedBreastfeedingReasonCode = Value
        End Set
    End Property
    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode
        End Get
        Set(ByVal Value As String)
            mUpdateRecordCode = Value
        End Set
    End Property
    Public Property WeightOunces() As Integer
        Get
            Return mWeightOunces
        End Get
        Set(ByVal Value As Integer)
            mWeightOunces = Value
        End Set
    End Property
    Public Property WeightPounds() As Integer
        Get
            Return mWeightPounds
        End Get
        Set(ByVal Value As Integer)
            mWeightPounds = Value
        End Set
    End Property
    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Parts equal to zero are left out, so 20 inches and 3 eighths gives "20 Inches 3 Eights", 20
    ''' inches and 0 eighths gives "20 Inches " with its trailing space, and both zero gives an
    ''' empty string.
    ''' </summary>
    Public ReadOnly Property FormattedHeight() As String
        Get
            'Member is in inches and eighths form
            mConcatenateString = New StringBuilder

            'No need to build any string if all values are zero
            If mLengthInches <> 0 Then
                mConcatenateString.Append(CStr(mLengthInches))
                mConcatenateString.Append(" Inches ")
            End If

            If mLengthEighths <> 0 Then
                mConcatenateString.Append(CStr(mLengthEighths))
                mConcatenateString.Append(" Eights")
            End If

            Return (mConcatenateString.ToString)
        End Get
    End Property

    ''' <summary>
    ''' Works the same way as FormattedHeight: 7 pounds 4 ounces gives "7 Lbs 4 Ozs", 0 pounds 4
    ''' ounces gives "4 Ozs", and both zero gives an empty string.
    ''' </summary>
    Public ReadOnly Property FormattedWeight() As String
        Get
            mConcatenateString = New StringBuilder
            ' Member is in lbs and ozs
            If mWeightPounds <> 0 Then
                mConcatenateString.Append(CStr(mWeightPounds))
                mConcatenateString.Append(" Lbs ")
            End If

            If mWeightOunces <> 0 Then
                mConcatenateString.Append(CStr(mWeightOunces))
                mConcatenateString.Append(" Ozs")
            End If

            Return mConcatenateString.ToString
        End Get
    End Property

    Public Property StateWicId() As String
        Get
            Return mStatewicID
        End Get
        Set(ByVal Value As String)
            mStatewicID = Value
        End Set
    End Property

    ''' <summary>
    ''' False only when StateWicId is empty; because InitObject sets it to an empty string, a new
    ''' infant reads as not on WIC until an id is assigned.
    ''' </summary>
    Public ReadOnly Property IsOnWIc() As Boolean
        Get
            If mStatewicID.Length = 0 Then
                Return False
            Else
                Return True
            End If
        End Get
    End Property

    Public Property GenderDescription() As String
        Get
            Return mGenderDescription
        End Get
        Set(ByVal Value As String)
            mGenderDescription = Value
        End Set
    End Property
    Public Property AmountBreastfeedingDescription() As String
        Get
            Return mAmountBreastfeedingDescription
        End Get
        Set(ByVal Value As String)
            mAmountBreastfeedingDescription = Value
        End Set
    End Property

    Public Property StatusPostPartumVisitDescription() As String
        Get
            Return mStatusPostPartumVisitDescription
        End Get
        Set(ByVal Value As String)
            mStatusPostPartumVisitDescription = Value
        End Set
    End Property


    Public Property IsInfantInFosterCare() As Boolean
        Get
            Return mIsInfantInFosterCare
        End Get
        Set(ByVal Value As Boolean)
            mIsInfantInFosterCare = Value
        End Set
    End Property
#End Region

#Region " Constructor "
    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings are assigned before FieldValues.Load, which receives the same collection.
        FieldMappings = WIC.FoodInstruments.Mapping.PostPartumInfantMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mStatewicID = ""
        mPostPartumId = 0
        mInfantNumber = 0
        mWeightPounds = 0
        mWeightOunces = 0
        mLengthInches = 0
        mLengthEighths = 0
        mIsCurrentlyBreastfed = False
        mBreastfeedingEndDate = Nothing
        mBreastfeedingBeganDate = Nothing
        mCreateDate = Nothing
        mModifyDate = Nothing

        mBreastfeedingVerifiedDate = Nothing
        mSupplementalFeedBeganDate = Nothing
        mAmountBreastfeedingCode = ""
        mStatusPostPartumVisitDescription = ""
        mUpdateRecordCode = ""
        mModifyUserId = ""
        mStoppedBreastfeedingReasonCode = ""
        mAgeIntroducedToFormulaCode = ""
        mCreateUserId = ""
        mHasEverBeenBreastfed = ""
        mGenderCode = ""
        mStatusPostPartumVisitCode = ""
        mAmountBreastfeedingDescription = ""
        mGenderDescription = ""
        mIsInfantInFosterCare = False
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
''' <summary>
''' Typed collection of infants that also computes values across all of them for breastfeeding and
''' multiples decisions.
''' </summary>
Public Class PostPartumInfants
    Inherits DRALENIA.BPDS.BusinessObjectCollection


    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As PostPartumInfant
        Get
            Return CType(MyBase.Item(index), PostPartumInfant)
        End Get
    End Property

    ''' <summary>
    ''' Looks an infant up by InfantNumber, not by position. The text Id is converted with CType,
    ''' which raises InvalidCastException for non-numeric text. The scan returns the first match, so
    ''' with duplicate numbers the later ones are never found, and it returns Nothing when none
    ''' matches.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal Id As String) As PostPartumInfant
        Get
            Dim i As Integer

            For i = 0 To Me.Count - 1
                If CType(MyBase.Item(i), PostPartumInfant).InfantNumber = CType(Id, Integer) Then
                    Return CType(MyBase.Item(i), PostPartumInfant)
                End If
            Next
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Sorts codes by AmountBreastfeedingRank, highest first, and returns the top one. For codes
    ''' "4","1","5" the ranks are 7, 10 and 8, so the result is "1". An empty collection returns
    ''' "4". If the top rank is 0, the result is whatever code that infant holds, such as "3" or an
    ''' empty string.
    ''' </summary>
    Public Function GetMaximumBreastfeedingAmount() As String
        'Get the breastfeeding amount for infants
        Dim maxBFCode As String = "4"

        ' Returns the breastfeeding amount for current infants
        Dim bfInfants = (From infant As PostPartumInfant In Me
                        Order By infant.AmountBreastfeedingRank Descending
                        Select infant.AmountBreastfeedingCode).ToList()

        If bfInfants.Count > 0 Then
            maxBFCode = bfInfants(0)
        End If

        Return maxBFCode
    End Function

    ''' <summary>
    ''' Uses the same descending sort as GetMaximumBreastfeedingAmount but takes the second element,
    ''' so codes "4","1","5" give "5". With fewer than two infants the result is "4". Equal ranks
    ''' keep their collection order, because LINQ ordering is stable.
    ''' </summary>
    Public Function GetSecondHighestBreastfeedingAmountOfAllInfants() As String
        'Get the breastfeeding amount for infants
        Dim secondHighestBF As String = "4"

        ' Returns the breastfeeding amount for current infants
        Dim bfInfants = (From infant As PostPartumInfant In Me
                        Order By infant.AmountBreastfeedingRank Descending
                        Select infant.AmountBreastfeedingCode).ToList()

        If bfInfants.Count > 1 Then
            secondHighestBF = bfInfants(1)
        End If

        Return secondHighestBF
    End Function


    ''' <summary>
    ''' Returns True when more than one infant is both currently breastfed and coded "1" or "2".
    ''' Code "5" matches a case that adds nothing, so two current infants coded "1" and "5" count 1
    ''' and give False.
    ''' </summary>
    Public Function GetMotherOfMultiplesBF() As Boolean
        'Count the infants currently breastfed
        Dim countCurrentlyBreastfed As Integer = 0

        For index As Integer = 0 To Me.Count - 1
            Dim i As PostPartumInfant
            i = Me.Item(index)
            If i.IsCurrentlyBreastfed Then
                Select Case i.AmountBreastfeedingCode
                    Case "1" 'exclusively
                        countCurrentlyBreastfed += 1
                    Case "2"  'mostly
                        countCurrentlyBreastfed += 1
                    Case "5"
                End Select
            End If
        Next

        Return countCurrentlyBreastfed > 1

    End Function


    ''' <summary>
    ''' Every item is counted with no condition, so the result equals Count &gt; 1, meaning two or
    ''' more infants on the record.
    ''' </summary>
    Public Function GetMotherOfMultiplesP() As Boolean
        'Get the infant count
        Dim infantCount As Integer = 0

        For index As Integer = 0 To Me.Count - 1
            Dim i As PostPartumInfant
            i = Me.Item(index)
            infantCount += 1
        Next

        Return infantCount > 1

    End Function

End Class
