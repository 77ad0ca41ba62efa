' Holds one vaccine row (series id, vaccine id, description and audit fields) as a business object
' with no derived properties. InitObject supplies its own field mappings from
' Mapping.VaccineMapping before loading field values, then resets every member to an empty string
' or Nothing; Verify performs no checks.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class Vaccine
    Inherits BusinessObject

#Region " Class Member Declarations "
    Private mSeriesId As String
    Private mVaccineId As String
    Private mDescription As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region "New Methods"
    Public Property SeriesId() As String
        Get
            Return mSeriesId
        End Get
        Set(ByVal Value As String)
            mSeriesId = Value
        End Set
    End Property

    Public Property VaccineId() As String
        Get
            Return mVaccineId
        End Get
        Set(ByVal Value As String)
            mVaccineId = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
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

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property


    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()
        ' The mappings must be assigned before the next line, because FieldValues.Load reads them
        ' from FieldMappings.
        MyBase.FieldMappings = Mapping.VaccineMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)
        mSeriesId = ""
        mVaccineId = ""
        mDescription = ""
        mCreateUserId = ""
        ' Nothing here is DateTime.MinValue, which is what an audit date reads as until one is
        ' set.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()

    End Sub
#End Region

End Class
