' Holds one infant's postpartum data on the BPDS BusinessObject base: gender, weight, length,
' breastfeeding history and visit status, tied to a postpartum record by PostPartumId and
' InfantNumber. InitObject loads the PostPartumInfantMapping field mappings into FieldValues and
' resets the fields to empty strings, zeros, False and Date.MinValue. Besides plain get/set
' properties, read-only properties derive display text, a breastfeeding rank and a WIC flag from
' the stored codes and measurements each time they are read. Verify adds no rules.
Imports dralenia.BPDS.Rule
Imports System.Text
Imports dralenia.BPDS.Base

Public Class PostPartumInfant
    Inherits DRALENIA.BPDS.BusinessObject

    Private mPostPartumId As Integer
    Private mInfantNumber As Integer
    Private mGenderCode As String
    Private mStatusPostPartumVisitCode As String
    Private mWeightOunces As Integer
    Private mWeightPounds As Integer
    Private mLengthEighths As Integer
    Private mLengthInches As Integer

    ''' <summary>
    ''' A Y/N code kept as text; EverBreastfedDescription and IsEverBeenBreastfed derive their
    ''' values from it.
    ''' </summary>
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
    Private mCreateDate As Date
    Private mCreateUserId As String
    Private mModifyDate As Date
    Private mModifyUserId As String
    ''' <summary>
    ''' A scratch builder that FormattedHeight and FormattedWeight each replace with a new one on
    ''' every read.
    ''' </summary>
    Private mConcatenateString As StringBuilder
    Private mStatewicID As String
    Private mGenderDescription As String
    Private mAmountBreastfeedingDescription As String
    Private mStatusPostPartumVisitDescription As String
    Private mBreastfeedingBeganDate As Date
    Private mIsInfantInFosterCare As Boolean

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

    Public ReadOnly Property EverBreastfedDescription() As String
        Get
            ' Nothing gives "". After InitObject the code is "" rather than Nothing, so an
            ' untouched record reads "Unknown", as does any value other than Y or N.
            If HasEverBeenBreastfed IsNot Nothing Then
                If HasEverBeenBreastfed = "Y" Then
                    Return "Yes"
                ElseIf HasEverBeenBreastfed = "N" Then
                    Return "No"
                Else
                    Return "Unknown"
                End If
            Else
                Return ""
            End If
        End Get
    End Property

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

    Public Property BreastfeedingBeganDate() As Date
        Get
            Return mBreastfeedingBeganDate
        End Get
        Set(ByVal Value As Date)
            mBreastfeedingBeganDate = Value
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

    Public ReadOnly Property IsEverBeenBreastfed() As Boolean
        Get
            ' Computed on each read from the string code. Only "Y" gives True; "N", "" and Nothing
            ' all give False.
            Return mHasEverBeenBreastfed = "Y"
        End Get
    End Property

    Public ReadOnly Property AmountBreastfeedingRank() As Integer
        Get

            ' An empty gender, no began date and zero pounds together mark an infant with nothing
            ' entered, which ranks 0 whatever the amount code holds.
            If GenderCode = "" AndAlso mBreastfeedingBeganDate = Date.MinValue AndAlso mWeightPounds = 0 Then
                Return 0
            ElseIf mAmountBreastfeedingCode = "1" Then
                Return 10
            ElseIf mAmountBreastfeedingCode = "2" Then
                Return 9
            ElseIf mAmountBreastfeedingCode = "5" Then
                Return 8
            ElseIf mAmountBreastfeedingCode = "4" Then
                Return 7
            End If
            Return 0
        End Get

    End Property

    Public Property InfantNumber() As Integer
        Get
            Return mInfantNumber

        End Get
        Set(ByVal value As Integer)

            mInfantNumber = value
        End Set
    End Property

    Public Property IsCurrentlyBreastfed() As Boolean
        Get
            Return mIsCurrentlyBreastfed

        End Get
        Set(ByVal value As Boolean)

            mIsCurrentlyBreastfed = value
        End Set
    End Property

    Public Property LengthEighths() As Integer
        Get
            Return mLengthEighths

        End Get
        Set(ByVal value As Integer)
            mLengthEighths = value
        End Set
    End Property

    Public Property LengthInches() As Integer
        Get
            Return mLengthInches

        End Get
        Set(ByVal value As Integer)
            mLengthInches = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate

        End Get
        Set(ByVal value As Date)

            mModifyDate = value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId

        End Get
        Set(ByVal value As String)

            mModifyUserId = value
        End Set
    End Property

    Public Property StatusPostPartumVisitCode() As String
        Get
            Return mStatusPostPartumVisitCode

        End Get
        Set(ByVal value As String)

            mStatusPostPartumVisitCode = value
        End Set
    End Property

    Public Property StoppedBreastfeedingReasonCode() As String
        Get
            Return mStoppedBreastfeedingReasonCode

        End Get
        Set(ByVal value As String)

            mStoppedBreastfeedingReasonCode = value
        End Set
    End Property

    Public Property UpdateRecordCode() As String
        Get
            Return mUpdateRecordCode

        End Get
        Set(ByVal value As String)

            mUpdateRecordCode = value
        End Set
    End Property

    Public Property WeightOunces() As Integer
        Get
            Return mWeightOunces
        End Get
        Set(ByVal value As Integer)

            mWeightOunces = value
        End Set
    End Property

    Public Property WeightPounds() As Integer
        Get
            Return mWeightPounds

        End Get
        Set(ByVal value As Integer)
            mWeightPounds = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate

        End Get
        Set(ByVal value As Date)

            mCreateDate = value
        End Set
    End Property

    Public ReadOnly Property FormattedHeight() As String
        Get
            mConcatenateString = New StringBuilder
            ' For an Integer, Nothing is 0, so a zero part is left out. Inches 20 and eighths 3
            ' give "20 Inches 3 Eights", 20 and 0 give "20 Inches " with a trailing space, and 0
            ' and 0 give "".
            If Not mLengthInches = Nothing Then
                mConcatenateString.Append(CStr(mLengthInches))
                mConcatenateString.Append(" Inches ")
            End If
            If Not mLengthEighths = Nothing Then
                mConcatenateString.Append(CStr(mLengthEighths))
                mConcatenateString.Append(" Eights")
            End If
            Return mConcatenateString.ToString

        End Get

    End Property
    Public ReadOnly Property FormattedWeight() As String
        Get
            mConcatenateString = New StringBuilder
            ' Uses the same zero-skipping as FormattedHeight. For example, 7 and 4 give "7 Lbs 4
            ' Ozs", and 0 and 12 give "12 Ozs".
            If Not mWeightPounds = Nothing Then
                mConcatenateString.Append(CStr(mWeightPounds))
                mConcatenateString.Append(" Lbs ")
            End If
            If Not mWeightOunces = Nothing Then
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
        Set(ByVal value As String)

            mStatewicID = value
        End Set
    End Property

    Public ReadOnly Property IsOnWIc() As Boolean
        Get
            ' True whenever StateWicId is non-empty. Length is read with no Nothing check, so
            ' mStatewicID must hold a string, as InitObject leaves it.
            If Not mStatewicID.Length = 0 Then
                Return True
            Else
                Return False
            End If
        End Get

    End Property

    Public Property GenderDescription() As String
        Get
            Return mGenderDescription

        End Get
        Set(ByVal value As String)

            mGenderDescription = value
        End Set
    End Property

    Public Property AmountBreastfeedingDescription() As String
        Get
            Return mAmountBreastfeedingDescription

        End Get
        Set(ByVal value As String)

            mAmountBreastfeedingDescription = value
        End Set
    End Property

    Public Property StatusPostPartumVisitDescription() As String
        Get
            Return mStatusPostPartumVisitDescription

        End Get
        Set(ByVal value As String)
            mStatusPostPartumVisitDescription = value
        End Set
    End Property

    Public Property IsInfantInFosterCare() As Boolean
        Get
            Return mIsInfantInFosterCare
        End Get
        Set(ByVal value As Boolean)
            mIsInfantInFosterCare = value
        End Set
    End Property

    Public Sub New()


        ' Only the base constructor runs here; the defaults in InitObject apply once InitObject is
        ' called.
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which reads them.
        MyBase.FieldMappings = WIC.Participant.Mapping.PostPartumInfantMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)
        mStatewicID = ""
        mPostPartumId = 0
        mInfantNumber = 0
        mWeightPounds = 0
        mWeightOunces = 0
        mLengthInches = 0
        mLengthEighths = 0
        mIsCurrentlyBreastfed = False
        mBreastfeedingEndDate = Date.MinValue
        mBreastfeedingBeganDate = Date.MinValue
        mCreateDate = Date.MinValue
        mModifyDate = Date.MinValue
        mBreastfeedingVerifiedDate = Date.MinValue
        mSupplementalFeedBeganDate = Date.MinValue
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

        ' Foster-care status starts False, like the breastfeeding flag.
        mIsInfantInFosterCare = False
    End Sub

    ''' <summary>
    ''' This override checks nothing and doesn't call the base Verify.
    ''' </summary>
    Public Overrides Sub Verify()


    End Sub

End Class
