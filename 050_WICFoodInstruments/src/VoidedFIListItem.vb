' Carries one voided entry's agency id, agency name, void reason code and void date as plain
' properties of a business object whose field mappings are loaded in InitObject.
Option Explicit On
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.FoodInstruments.Mapping
Imports WIC.LocalCache
Public Class VoidedFIListItem
    Inherits BusinessObject

#Region "Private Attributes"
    Private mAgencyId As String
    Private mAgencyName As String
    Private mVoidedReasonCode As String
    Private mVoIdedDate As Date

#End Region

#Region "Public Properties"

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


    Public Property VoidedReasonCode() As String
        Get
            Return mVoidedReasonCode
        End Get
        Set(ByVal Value As String)
            mVoidedReasonCode = Value
        End Set
    End Property

    Public Property VoIdedDate() As Date
        Get
            Return mVoIdedDate
        End Get
        Set(ByVal Value As Date)
            mVoIdedDate = Value
        End Set
    End Property


#End Region


    Public Sub New()

    End Sub
    Protected Overrides Sub InitObject()
        ' Mappings are assigned first because FieldValues is loaded from them on the next line.
        Me.FieldMappings = WIC.FoodInstruments.Mapping.VoidedFIListItemMapping.GetMappings()
        Me.FieldValues.Load(Me.FieldMappings)

        ' Fields start as empty strings and Date.MinValue rather than Nothing, which stand for no
        ' value in this object.
        mAgencyId = ""
        mAgencyName = ""
        mVoidedReasonCode = ""
        mVoIdedDate = Date.MinValue
    End Sub

    ''' <summary>
    ''' Performs no checks, so any combination of values passes verification.
    ''' </summary>
    Public Overrides Sub Verify()


    End Sub
End Class
