' Holds one food instrument set's issue history: its dates, flags, package size, WIC status,
' agency and clinic, plus the linked Certifications. The constructor runs InitObject, which loads
' the field mappings into the base object's field values and then resets the backing fields.
' FormattedDescription turns the stored values into a two-line display text the first time it is
' read and returns that same text afterwards. FISetHistoryItems is the matching collection, giving
' typed access to its items by position.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common

Public Class FISetHistoryItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Variables "

    ''' <summary>
    ''' InitObject resets these fields: assigning Nothing leaves the Date ones at Date.MinValue, the
    ''' numbers at 0 and the flags False; mStateWicID is not assigned there and stays Nothing until
    ''' StateWicID is set.
    ''' </summary>
    Private mFoodInstrumentSetID As Int32
    Private mStateWicID As String
    Private mParticipationDate As String
    Private mIssuedDate As Date
    Private mPFDTU As Date
    Private mFDTU As Date
    Private mLDTU As Date
    Private mCycleAdjust As Boolean
    Private mAdded As Boolean
    Private mReplacement As Boolean
    Private mPackageSize As Int32
    Private mWicStatus As String
    Private mAgencyID As String
    Private mClinicID As String
    Private mIsMailed As Boolean
    ''' <summary>
    ''' Cache for FormattedDescription; an empty string means the text has not been built yet.
    ''' </summary>
    Private mFormattedDescription As String

    Private mCertifications As Certifications

#End Region

#Region " Public Properties "

    Public Property StateWicID As String
        Get
            Return mStateWicID
        End Get
        Set(Value As String)
            mStateWicID = Value
        End Set
    End Property

    Public Property FoodInstrumentSetID As Int32
        Get
            Return mFoodInstrumentSetID
        End Get
        Set(Value As Int32)
            mFoodInstrumentSetID = Value
        End Set
    End Property

    Public Property ParticipationDate As String
        Get
            Return mParticipationDate
        End Get
        Set(Value As String)
            mParticipationDate = Value
        End Set
    End Property

    Public Property IssuedDate As Date
        Get
            Return mIssuedDate
        End Get
        Set(Value As Date)
            mIssuedDate = Value
        End Set
    End Property

    Public Property PFDTU As Date
        Get
            Return mPFDTU
        End Get
        Set(Value As Date)
            mPFDTU = Value
        End Set
    End Property

    Public Property FDTU As Date
        Get
            Return mFDTU
        End Get
        Set(Value As Date)
            mFDTU = Value
        End Set
    End Property

    Public Property LDTU As Date
        Get
            Return mLDTU
        End Get
        Set(Value As Date)
            mLDTU = Value
        End Set
    End Property

    Public Property CycleAdjust As Boolean
        Get
            Return mCycleAdjust
        End Get
        Set(Value As Boolean)
            mCycleAdjust = Value
        End Set
    End Property

    Public Property Added As Boolean
        Get
            Return mAdded
        End Get
        Set(Value As Boolean)
            mAdded = Value
        End Set
    End Property

    Public Property Replacement As Boolean
        Get
            Return mReplacement
        End Get
        Set(Value As Boolean)
            mReplacement = Value
        End Set
    End Property

    Public Property PackageSize As Int32
        Get
            Return mPackageSize
        End Get
        Set(Value As Int32)
            mPackageSize = Value
        End Set
    End Property

    Public Property WicStatus As String
        Get
            Return mWicStatus
        End Get
        Set(Value As String)
            mWicStatus = Value
        End Set
    End Property

    Public Property AgencyID As String
        Get
            Return mAgencyID
        End Get
        Set(Value As String)
            mAgencyID = Value
        End Set
    End Property

    Public Property ClinicID As String
        Get
            Return mClinicID
        End Get
        Set(Value As String)
            mClinicID = Value
        End Set
    End Property

    Public Property IsMailed As Boolean
        Get
            Return mIsMailed
        End Get
        Set(Value As Boolean)
            mIsMailed = Value
        End Set
    End Property

    Public Property Certifications As Certifications
        Get
            Return mCertifications
        End Get
        Set(value As Certifications)
            mCertifications = value
        End Set
    End Property

    ''' <summary>
    ''' The text is built only while the cache is empty; once built, later reads return the stored
    ''' string, and changing properties afterwards does not rebuild it.
    ''' </summary>
    Public ReadOnly Property FormattedDescription As String
        Get
            If mFormattedDescription.Length = 0 Then

                Dim result As New Text.StringBuilder
                ' dates
                If mPFDTU <> mFDTU And mPFDTU <> Nothing Then
                    result.Append("<" + mPFDTU.ToString("MM/dd/yyyy") + "> ")
                End If
                result.Append(mFDTU.ToString("MM/dd/yyyy") + " - ")
                result.Append(mLDTU.ToString("MM/dd/yyyy"))
                ' cycle adjust
                If mCycleAdjust Then
                    ' Each set flag adds its own "  |  " segment, always in the order cycle
                    ' adjusted, added, replacement.
                    result.Append("  |  Cycle Adjusted")
                End If
                ' added
                If mAdded Then
                    result.Append("  |  Added")
                End If
                ' replacement
                If mReplacement Then
                    result.Append("  |  Replacement")
                End If
                ' package size
                Dim packageSize As String = ""
                Dim enumValue As Enums.PackageSize

                ' mPackageSize is matched against the Enums.PackageSize values through the
                ' enumValue variable; only Half, Quarter and ThreeFourth get a label, so any other
                ' size adds no segment.
                Select Case mPackageSize
                    Case enumValue.Half
                        packageSize = "Half"
                    Case enumValue.Quarter
                        packageSize = "Quarter"
                    Case enumValue.ThreeFourth
                        packageSize = "Three Fourth"
                End Select

                If packageSize <> "" Then
                    result.Append("  |  " + packageSize)
                End If

                Dim wicStatusText As String = ""

                ' The status code maps to its display text; an empty code or one outside these
                ' five leaves wicStatusText empty, and no segment is added.
                Select Case mWicStatus
                    Case Enums.WicStatusCode.Child
                        wicStatusText = Enums.WicStatusCodeText.Child
                    Case Enums.WicStatusCode.Infant
                        wicStatusText = Enums.WicStatusCodeText.Infant
                    Case Enums.WicStatusCode.Pregnant
                        wicStatusText = Enums.WicStatusCodeText.Pregnant
                    Case Enums.WicStatusCode.BreastFeeding
                        wicStatusText = Enums.WicStatusCodeText.BreastFeeding
                    Case Enums.WicStatusCode.NonBreastFeeding
                        wicStatusText = Enums.WicStatusCodeText.NonBreastFeeding
                End Select

                If wicStatusText <> "" Then
                    result.Append("  |  " + wicStatusText)
                End If

                ' end of line
                result.Append(vbCrLf)

                ' agency
                result.Append("Agency " + mAgencyID)
                ' clinic
                result.Append("  |  Clinic " + mClinicID)

                ' Stores the two-line result: the dates and flags line, a CRLF, then "Agency <id>
                ' |  Clinic <id>", where both ids read 0 under the InitObject defaults.
                mFormattedDescription = result.ToString
            End If

            Return mFormattedDescription
        End Get
    End Property



#End Region

#Region " NotImplemented Methods "

#End Region

#Region " NotOverridable Methods "

#End Region

#Region " Overridable Methods "

#End Region

#Region " Constructor "
    Public Sub New()
        InitObject()
    End Sub
#End Region

#Region " Create, Save, Delete "

    ''' <summary>
    ''' initialize private variables 
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load, which reads the mappings just
        ' set.
        MyBase.FieldMappings = (New Mapping.FISetHistoryItemMapping()).GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)
        mFoodInstrumentSetID = Nothing
        mParticipationDate = ""
        mIssuedDate = Nothing
        mPFDTU = Nothing
        mFDTU = Nothing
        mLDTU = Nothing
        mCycleAdjust = Nothing
        mAdded = Nothing
        mReplacement = Nothing
        mPackageSize = Nothing
        mWicStatus = ""
        ' Agency and clinic ids default to the text "0".
        mAgencyID = CStr(0)
        mClinicID = CStr(0)
        mIsMailed = Nothing
        ' Must be an empty string and not Nothing, because FormattedDescription reads its Length
        ' to decide whether to build the text.
        mFormattedDescription = ""
        mCertifications = Nothing
    End Sub

    ''' <summary>
    ''' verify objects are correct
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Verify()
    End Sub

#End Region

#Region " Private/Protected Methods "

#End Region

End Class

''' <summary>
''' Its indexer shadows the base collection's so callers get a FISetHistoryItem by position without
''' casting.
''' </summary>
Public Class FISetHistoryItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    Default Public Shadows ReadOnly Property Item(ByVal index As Int32) As FISetHistoryItem
        Get
            Return MyBase.Item(index)
        End Get
    End Property
End Class
