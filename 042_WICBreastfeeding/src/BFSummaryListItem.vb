''' <summary>
''' One clinic's row of the breastfeeding summary report, filled by
''' BreastFeedingManager.GetBFSummaryReportItems from the dbo.GetBFSummary procedure: the infant
''' counts and the breastfeeding percentages the procedure works out.
''' </summary>
<Serializable()> Public Class BFSummaryListItem
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Agency and clinic identify the row. All four fields are text and reset to "".
    ''' </summary>
    Private mAgencyId As String
    Private mAgencyName As String
    Private mClinicId As String
    Private mClinicName As String
    ''' <summary>
    ''' Head counts for the clinic. InitObject sets each one to 0 through Nothing.
    ''' </summary>
    Private mTotalInfants As Integer
    Private mTotalBFInfants As Integer
    Private mTotalExclusivelyBFInfants As Integer
    ''' <summary>
    ''' The percentages are held as Decimal exactly as set. Nothing in this class derives them from
    ''' the counts, so changing TotalInfants through its setter leaves all three percentages as they
    ''' were.
    ''' </summary>
    Private mInfantsExclusivelyBreastfedPercent As Decimal
    Private mBFInfantsExclusivelyBreastfedPercent As Decimal
    Private mBFInfantsPercent As Decimal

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

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal Value As String)
            mClinicId = Value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal Value As String)
            mClinicName = Value
        End Set
    End Property

    Public Property TotalInfants() As Integer
        Get
            Return mTotalInfants
        End Get
        Set(ByVal Value As Integer)
            mTotalInfants = Value
        End Set
    End Property

    Public Property TotalBFInfants() As Integer
        Get
            Return mTotalBFInfants
        End Get
        Set(ByVal Value As Integer)
            mTotalBFInfants = Value
        End Set
    End Property

    Public Property TotalExclusivelyBFInfants() As Integer
        Get
            Return mTotalExclusivelyBFInfants
        End Get
        Set(ByVal Value As Integer)
            mTotalExclusivelyBFInfants = Value
        End Set
    End Property

    Public Property InfantsExclusivelyBreastfedPercent() As Decimal
        Get
            Return mInfantsExclusivelyBreastfedPercent
        End Get
        Set(ByVal Value As Decimal)
            mInfantsExclusivelyBreastfedPercent = Value
        End Set
    End Property

    Public Property BFInfantsExclusivelyBreastfedPercent() As Decimal
        Get
            Return mBFInfantsExclusivelyBreastfedPercent
        End Get
        Set(ByVal Value As Decimal)
            mBFInfantsExclusivelyBreastfedPercent = Value
        End Set
    End Property

    Public Property BFInfantsPercent() As Decimal
        Get
            Return mBFInfantsPercent
        End Get
        Set(ByVal Value As Decimal)
            mBFInfantsPercent = Value
        End Set
    End Property

    ''' <summary>
    ''' Only resets the fields. It assigns no field mappings, unlike the mapped list items, and
    ''' calls no base InitObject.
    ''' </summary>
    Protected Overrides Sub InitObject()
        mAgencyId = ""
        mAgencyName = ""
        mClinicId = ""
        mClinicName = ""
        ' Nothing on an Integer or a Decimal gives 0, so a fresh row reads as zero infants and 0
        ' percent rather than as unknown.
        mTotalInfants = Nothing
        mTotalBFInfants = Nothing
        mTotalExclusivelyBFInfants = Nothing
        mInfantsExclusivelyBreastfedPercent = Nothing
        mBFInfantsExclusivelyBreastfedPercent = Nothing
        mBFInfantsPercent = Nothing
    End Sub

    ''' <summary>
    ''' Performs no checks, so the counts and percentages are never compared. For example, a
    ''' TotalBFInfants of 12 with a TotalInfants of 10 is accepted.
    ''' </summary>
    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BFSummaryListItem
