' Holds the data for one batch issue letter in private fields behind plain get/set properties,
' built either with defaults only or from the current row of a SqlDataReader. Both constructors
' call InitObject first, so each reader column overwrites its default only when the column is not
' DBNull. No property converts or checks its value, so whatever a caller or the row supplies is
' kept as is. The Serializable attribute lets an instance's fields be serialized together as one
' object.
Imports DRALENIA.BPDS
Imports Wic.Utilities

<Serializable()> _
Public Class BatchIssueLetter
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Declarations"

    ''' <summary>
    ''' Kept as text even though InitObject seeds it from the number 0, so a numeric key from the
    ''' database arrives as its string form.
    ''' </summary>
    Private mBatchIssueID As String
    Private mClinicName As String
    Private mClinicMailingAddress As String
    Private mHouseholdMailingAddress As String
    Private mAuthRepName As String
    Private mAltRep1Name As String
    Private mAltRep2Name As String
    ''' <summary>
    ''' One string rather than a list; CStr copies the column value whole, so any separators between
    ''' serial numbers stay inside the text.
    ''' </summary>
    Private mBenefitSerialNumbers As String
    Private mAgencyName As String
    ''' <summary>
    ''' Date is a value type and cannot hold Nothing, so a missing issue date shows up only as
    ''' Date.MinValue and must be tested by comparison with it.
    ''' </summary>
    Private mIssueDate As Date
    Private mHouseholdID As String

#End Region

#Region "Properties"

    ''' <summary>
    ''' Every property below passes straight through to its field, so assigning Nothing stores
    ''' Nothing even though InitObject starts the strings as empty text.
    ''' </summary>
    Public Property BatchIssueID() As String
        Get
            Return mBatchIssueID
        End Get
        Set(ByVal Value As String)
            mBatchIssueID = Value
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

    Public Property ClinicMailingAddress() As String
        Get
            Return mClinicMailingAddress
        End Get
        Set(ByVal Value As String)
            mClinicMailingAddress = Value
        End Set
    End Property

    Public Property HouseholdMailingAddress() As String
        Get
            Return mHouseholdMailingAddress
        End Get
        Set(ByVal Value As String)
            mHouseholdMailingAddress = Value
        End Set
    End Property

    Public Property AuthRepName() As String
        Get
            Return mAuthRepName
        End Get
        Set(ByVal Value As String)
            mAuthRepName = Value
        End Set
    End Property

    Public Property AltRep1Name() As String
        Get
            Return mAltRep1Name
        End Get
        Set(ByVal Value As String)
            mAltRep1Name = Value
        End Set
    End Property

    Public Property AltRep2Name() As String
        Get
            Return mAltRep2Name
        End Get
        Set(ByVal Value As String)
            mAltRep2Name = Value
        End Set
    End Property

    Public Property BenefitSerialNumbers() As String
        Get
            Return mBenefitSerialNumbers
        End Get
        Set(ByVal Value As String)
            mBenefitSerialNumbers = Value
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

    Public Property IssueDate() As Date
        Get
            Return mIssueDate
        End Get
        Set(ByVal Value As Date)
            mIssueDate = Value
        End Set
    End Property

    Public Property HouseholdID() As String
        Get
            Return mHouseholdID
        End Get
        Set(ByVal Value As String)
            mHouseholdID = Value
        End Set
    End Property

#End Region

#Region "Constructor"

    ''' <summary>
    ''' Produces a letter holding only InitObject's defaults; callers fill the fields through the
    ''' properties afterwards.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' Every one of the eleven columns must exist in the reader or the lookup by name throws; a
    ''' DBNull column keeps its InitObject default.
    ''' </summary>
    Public Sub New(ByRef dr As System.Data.SqlClient.SqlDataReader)
        ' Defaults go in before any column is read, so a DBNull column leaves a known value rather
        ' than whatever the field held before.
        InitObject()
        ' Each column is looked up twice, once for the DBNull test and once for the value; CStr
        ' turns a numeric column into text, so an id of 42 becomes "42".
        If Not IsDBNull(dr("BatchIssueID")) Then
            mBatchIssueID = CStr(dr("BatchIssueID"))
        End If
        If Not IsDBNull(dr("ClinicName")) Then
            mClinicName = CStr(dr("ClinicName"))
        End If
        If Not IsDBNull(dr("ClinicMailingAddress")) Then
            mClinicMailingAddress = CStr(dr("ClinicMailingAddress"))
        End If
        If Not IsDBNull(dr("HouseholdMailingAddress")) Then
            mHouseholdMailingAddress = CStr(dr("HouseholdMailingAddress"))
        End If
        If Not IsDBNull(dr("AuthRepName")) Then
            mAuthRepName = CStr(dr("AuthRepName"))
        End If
        If Not IsDBNull(dr("AltRep1Name")) Then
            mAltRep1Name = CStr(dr("AltRep1Name"))
        End If
        If Not IsDBNull(dr("AltRep2Name")) Then
            mAltRep2Name = CStr(dr("AltRep2Name"))
        End If
        If Not IsDBNull(dr("BenefitSerialNumbers")) Then
            mBenefitSerialNumbers = CStr(dr("BenefitSerialNumbers"))
        End If
        If Not IsDBNull(dr("AgencyName")) Then
            mAgencyName = CStr(dr("AgencyName"))
        End If
        If Not IsDBNull(dr("IssueDate")) Then
            ' CDate throws InvalidCastException when the column holds a value that does not
            ' convert to a date.
            mIssueDate = CDate(dr("IssueDate"))
        End If
        ' Unlike the other string fields, a DBNull here leaves the field as Nothing, because
        ' InitObject gives it no empty-text default to fall back on.
        If Not IsDBNull(dr("HouseholdID")) Then
            mHouseholdID = CStr(dr("HouseholdID"))
        End If
    End Sub

#End Region

#Region "Methods"

    ''' <summary>
    ''' mHouseholdID is not set here, so it stays Nothing until a reader fills it, and the export
    ''' then writes an empty quoted field.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The batch id starts as the text "0", not empty, so a letter built without a reader
        ' exports "0".
        mBatchIssueID = CStr(0)
        mClinicName = ""
        mClinicMailingAddress = ""
        mHouseholdMailingAddress = ""
        mAuthRepName = ""
        mAltRep1Name = ""
        mAltRep2Name = ""
        mBenefitSerialNumbers = ""
        mAgencyName = ""
        ' Nothing gives Date.MinValue, which the mail merge export writes as the first day of year
        ' 1.
        mIssueDate = Nothing
    End Sub

    ''' <summary>
    ''' Runs no checks, so an instance with every field still at its default raises no error here.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
