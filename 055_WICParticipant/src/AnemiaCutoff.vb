' Holds one anemia cutoff row: hematocrit and hemoglobin threshold values keyed by WIC status
' code, age category, altitude and smoking amount, plus audit fields. InitObject loads the
' AnemiaCutoffMapping field mappings and resets each field. The properties are direct reads and
' writes of those fields. Verify is empty, so these rows never report broken rules.
Imports System.Data.SqlClient
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Base

Public Class AnemiaCutoff
    Inherits BusinessObject

#Region " Local Variables and Properties "


    ''' <summary>
    ''' Three of the keys (status code, age category and altitude) are strings, while the smoking
    ''' amount key is an Integer.
    ''' </summary>
    Private mWicStatusCode As String
    Private mAgecategoryId As String
    Private mAltitudeId As String
    Private mSmokingAmountId As Integer
    Private mHematocritThresholdValue As Decimal
    Private mHemoglobinThresholdValue As Decimal
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    Public Property AgecategoryId() As String
        Get
            Return mAgecategoryId
        End Get
        Set(ByVal Value As String)
            mAgecategoryId = Value
        End Set
    End Property

    Public Property AltitudeId() As String
        Get
            Return mAltitudeId
        End Get
        Set(ByVal Value As String)
            mAltitudeId = Value
        End Set
    End Property


    Public Property SmokingAmountId() As Integer
        Get
            Return mSmokingAmountId
        End Get
        Set(ByVal Value As Integer)
            mSmokingAmountId = Value
        End Set
    End Property


    Public Property HematocritThresholdValue() As Decimal
        Get
            Return mHematocritThresholdValue
        End Get
        Set(ByVal Value As Decimal)
            mHematocritThresholdValue = Value
        End Set
    End Property

    Public Property HemoglobinThresholdValue() As Decimal
        Get
            Return mHemoglobinThresholdValue
        End Get
        Set(ByVal Value As Decimal)
            mHemoglobinThresholdValue = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property


#End Region

#Region " Construction "

    Public Sub New()
    End Sub

    Protected Overrides Sub InitObject()

        ' Mappings are loaded first so FieldValues is built from the AnemiaCutoff field list
        ' before the fields are reset.
        FieldMappings = Mapping.AnemiaCutoffMapping.GetMappings()
        Me.FieldValues.Load(FieldMappings)

        Me.mWicStatusCode = ""
        Me.mAgecategoryId = ""
        Me.mAltitudeId = ""
        ' Nothing sets the Integer and Decimal fields to 0, so a fresh cutoff has zero thresholds
        ' until real values are assigned. The dates become Date.MinValue.
        Me.mSmokingAmountId = Nothing
        Me.mHematocritThresholdValue = Nothing
        Me.mHemoglobinThresholdValue = Nothing
        Me.mCreateUserId = ""
        Me.mCreateDate = Nothing
        Me.mModifyUserId = ""
        Me.mModifyDate = Nothing

    End Sub

#End Region

    ''' <summary>
    ''' No rules are checked here, so any combination of keys and thresholds passes validation.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
