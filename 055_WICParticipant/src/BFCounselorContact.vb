' Holds one counselor contact: agency and service site ids with names, the counselor's id and
' name, and the contact date. The fields are Protected, so subclasses can set them directly as
' well as through the properties. Unlike the other business objects here, InitObject loads no
' field mappings and resets nothing, and Verify checks nothing. A new instance therefore starts
' with Nothing strings, a zero counselor id and Date.MinValue.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient

Public Class BFCounselorContact
    Inherits BusinessObject

#Region " Local Variables and Properties "

    Protected mAgencyId As String
    Protected mAgencyName As String
    Protected mServiceSiteId As String
    Protected mServiceSiteName As String
    Protected mBFCounselorName As String
    Protected mBFCounselorContactDate As Date
    Protected mBFCounselorId As Integer

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal value As String)
            mAgencyId = value
        End Set
    End Property

    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal value As String)
            mAgencyName = value
        End Set
    End Property

    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal value As String)
            mServiceSiteId = value
        End Set
    End Property
    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal value As String)
            mServiceSiteName = value
        End Set
    End Property

    Public Property BFCounselorContactDate() As Date
        Get
            Return mBFCounselorContactDate
        End Get
        Set(ByVal value As Date)
            mBFCounselorContactDate = value
        End Set
    End Property

    Public Property BFCounselorId() As Integer
        Get
            Return mBFCounselorId
        End Get
        Set(ByVal value As Integer)
            mBFCounselorId = value
        End Set
    End Property

    Public Property BFCounselorName() As String
        Get
            Return mBFCounselorName
        End Get
        Set(ByVal value As String)
            mBFCounselorName = value
        End Set
    End Property

#End Region

#Region " Construction "

    ''' <summary>
    ''' Left empty, so no FieldMappings are assigned and FieldValues is not loaded for this type.
    ''' </summary>
    Protected Overrides Sub InitObject()

    End Sub

#End Region

#Region " Public Methods "

    ''' <summary>
    ''' No validation rules are checked, so every contact passes.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

#End Region

    Public Sub New()

    End Sub

End Class
