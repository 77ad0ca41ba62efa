''' <summary>
''' Business class for the listing of NonParticipation Reason.
''' </summary>
Public Class NonParticipationReasonListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
    ''' <summary>
    ''' Identity and reason text for a row are held as strings. Each is reset to an empty string by
    ''' InitObject, so once InitObject has run a fresh item never returns Nothing for them.
    ''' </summary>
    Private mAgencyId As String
    Private mAgencyName As String
    Private mStateCode As String
    Private mCertTermReasonCode As String
    Private mCertTermReasonDesc As String
    ''' <summary>
    ''' Five headcounts, one per participant group named by its property, are held as plain Integer
    ''' values. Nothing checks that they are zero or more.
    ''' </summary>
    Private mCountWomenPregnant As Integer
    Private mCountWomenBreastFeeding As Integer
    Private mCountWomenNonBreastfeeding As Integer
    Private mCountInfants As Integer
    Private mCountChildren As Integer
    ''' <summary>
    ''' Holds the date a certification ended for this row. A Date cannot be Nothing, so an unset
    ''' value reads as Date.MinValue.
    ''' </summary>
    Private mCertTermDate As Date
#End Region

#Region " Public Properties "
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
        End Set
    End Property

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    Public Property CertTermReasonCode() As String
        Get
            Return mCertTermReasonCode
        End Get
        Set(ByVal Value As String)
            mCertTermReasonCode = Value
        End Set
    End Property

    Public Property CertTermReasonDesc() As String
        Get
            Return mCertTermReasonDesc
        End Get
        Set(ByVal Value As String)
            mCertTermReasonDesc = Value
        End Set
    End Property

    Public Property CountWomenPregnant() As Integer
        Get
            Return mCountWomenPregnant
        End Get
        Set(ByVal Value As Integer)
            mCountWomenPregnant = Value
        End Set
    End Property

    Public Property CountWomenBreastFeeding() As Integer
        Get
            Return mCountWomenBreastFeeding
        End Get
        Set(ByVal Value As Integer)
            mCountWomenBreastFeeding = Value
        End Set
    End Property

    Public Property CountWomenNonBreastfeeding() As Integer
        Get
            Return mCountWomenNonBreastfeeding
        End Get
        Set(ByVal Value As Integer)
            mCountWomenNonBreastfeeding = Value
        End Set
    End Property

    Public Property CountInfants() As Integer
        Get
            Return mCountInfants
        End Get
        Set(ByVal Value As Integer)
            mCountInfants = Value
        End Set
    End Property

    Public Property CountChildren() As Integer
        Get
            Return mCountChildren
        End Get
        Set(ByVal Value As Integer)
            mCountChildren = Value
        End Set
    End Property

    Public Property CertTermDate() As Date
        Get
            Return mCertTermDate
        End Get
        Set(ByVal Value As Date)
            mCertTermDate = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new NonParticipationReasonList.
    ''' </summary>
    Public Sub New()
        ' Calls the override below rather than the base version, so a new item starts with empty
        ' strings, zero counts and Date.MinValue.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Strings are set to empty rather than left as Nothing, so callers can compare or
        ' concatenate them without a null check. No FieldMappings are assigned here and
        ' FieldValues is not loaded.
        mAgencyId = ""
        mAgencyName = ""
        mStateCode = ""
        mCertTermReasonCode = ""
        mCertTermReasonDesc = ""

        ' Counts start at zero, so a row the loader never fills adds nothing to any total built
        ' from it.
        mCountWomenPregnant = 0
        mCountWomenBreastFeeding = 0
        mCountWomenNonBreastfeeding = 0
        mCountInfants = 0
        mCountChildren = 0

        ' Assigning Nothing to a Date stores its default, Date.MinValue, not a null; test against
        ' Date.MinValue to detect an unset date.
        mCertTermDate = Nothing
    End Sub 'InitObject
    ''' <summary>
    ''' Performs no checks, so every combination of property values, including negative counts, is
    ''' accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
