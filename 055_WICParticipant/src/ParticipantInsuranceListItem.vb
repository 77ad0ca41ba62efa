' Holds one row of a participant insurance summary, plus a typed list of such rows. Each row
' carries agency, clinic, county and insurance type text, certification start and end dates, and
' five integer totals. InitObject first takes the field mappings from
' Mapping.ParticipantInsuranceListItemMapping and loads them into FieldValues, then resets the
' private fields. The properties are direct get/set pairs over those fields, and Verify does
' nothing.
Imports System
Imports DRALENIA.BPDS

Public Class ParticipantInsuranceListItem
    Inherits BusinessObject

#Region "Class Member Declarations"
    Private mAgencyId As String
    Private mClinicId As String
    Private mClinicName As String
    Private mCounty As String
    Private mInsuranceType As String
    Private mCertStartDate As Date
    Private mCertEndDate As Date
    ''' <summary>
    ''' InitObject assigns Nothing to each of these five counters, which stores 0 for an Integer.
    ''' </summary>
    Private mTotalP As Integer
    Private mTotalB As Integer
    Private mTotalN As Integer
    Private mTotalI As Integer
    Private mTotalC As Integer
#End Region

#Region "Properties"
    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property ClinicId() As String
        Get
            Return mClinicId
        End Get
        Set(ByVal value As String)
            mClinicId = value
        End Set
    End Property

    Public Property ClinicName() As String
        Get
            Return mClinicName
        End Get
        Set(ByVal value As String)
            mClinicName = value
        End Set
    End Property

    Public Property County() As String
        Get
            Return mCounty
        End Get
        Set(ByVal value As String)
            mCounty = value
        End Set
    End Property

    Public Property InsuranceType() As String
        Get
            Return mInsuranceType
        End Get
        Set(ByVal value As String)
            mInsuranceType = value
        End Set
    End Property

    Public Property CertStartDate() As Date
        Get
            Return mCertStartDate
        End Get
        Set(ByVal value As Date)
            mCertStartDate = value
        End Set
    End Property

    Public Property CertEndDate() As Date
        Get
            Return mCertEndDate
        End Get
        Set(ByVal value As Date)
            mCertEndDate = value
        End Set
    End Property

    Public Property TotalP() As Integer
        Get
            Return mTotalP
        End Get
        Set(ByVal value As Integer)
            mTotalP = value
        End Set
    End Property


    Public Property TotalB() As Integer
        Get
            Return mTotalB
        End Get
        Set(ByVal value As Integer)
            mTotalB = value
        End Set
    End Property

    Public Property TotalN() As Integer
        Get
            Return mTotalN
        End Get
        Set(ByVal value As Integer)
            mTotalN = value
        End Set
    End Property


    Public Property TotalI() As Integer
        Get
            Return mTotalI
        End Get
        Set(ByVal value As Integer)
            mTotalI = value
        End Set
    End Property

    Public Property TotalC() As Integer
        Get
            Return mTotalC
        End Get
        Set(ByVal value As Integer)
            mTotalC = value
        End Set
    End Property
#End Region

#Region "Methods"

    Public Sub New()
        MyBase.New()
    End Sub


    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load reads it on the next line. In the
        ' other order, Load would receive whatever FieldMappings held before.
        FieldMappings = Mapping.ParticipantInsuranceListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        mAgencyId = String.Empty
        mClinicId = String.Empty
        mClinicName = String.Empty
        mCounty = String.Empty
        mInsuranceType = String.Empty
        ' Nothing on a Date stores Date.MinValue. On the Integer totals below it stores 0, so a
        ' total that was never set and a real total of zero look the same.
        mCertStartDate = Nothing
        mCertEndDate = Nothing
        mTotalP = Nothing
        mTotalB = Nothing
        mTotalN = Nothing
        mTotalI = Nothing
        mTotalC = Nothing
    End Sub


    ''' <summary>
    ''' No validation, so every field combination is accepted.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

Public Class ParticipantInsuranceListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer over the base collection. A read throws InvalidCastException when the stored
    ''' element is not a ParticipantInsuranceListItem, and the setter stores the value unchecked.
    ''' </summary>
    Default Public Overloads Property Item(ByVal index As Integer) As ParticipantInsuranceListItem
        Get
            Return CType(MyBase.Item(index), ParticipantInsuranceListItem)
        End Get
        Set(ByVal Value As ParticipantInsuranceListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
