' Stores one agency's eligible-population figures for a fiscal year. These are counts of pregnant
' women, postpartum women, infants and children, three priority counts, and create and modify user
' ids with their dates. The constructor runs InitObject, which loads the
' AgencyEligiblesItemMapping field mappings into FieldValues and then resets every field.
' AgencyEligiblesItems is the typed collection for these items.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Mapping

Public Class AgencyEligiblesItem
    Inherits BusinessObject

#Region " Fields "

    ''' <summary>
    ''' The fiscal year is held as a String, so any ordering or comparison on it is a text
    ''' comparison, not a numeric one.
    ''' </summary>
    Private mFiscalYearId As String
    Private mAgencyId As String
    Private mPregnantWomanCount As Integer
    Private mPostPartumWomanCount As Integer
    Private mInfantCount As Integer
    Private mChildrenCount As Integer
    ''' <summary>
    ''' Priority1 to Priority3 are three separate integer counts. Nothing here ties them to the four
    ''' population counts, and no total is derived from either group.
    ''' </summary>
    Private mPriority1 As Integer
    Private mPriority2 As Integer
    Private mPriority3 As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
#End Region

#Region " Properties "

    Public Property FiscalYearId() As String
        Get
            Return mFiscalYearId
        End Get
        Set(ByVal Value As String)
            mFiscalYearId = Value
        End Set
    End Property

    Public Property AgencyId() As String
        Get
            Return mAgencyId
        End Get
        Set(ByVal Value As String)
            mAgencyId = Value
        End Set
    End Property

    Public Property PregnantWomanCount() As Integer
        Get
            Return mPregnantWomanCount
        End Get
        Set(ByVal Value As Integer)
            mPregnantWomanCount = Value
        End Set
    End Property

    Public Property PostPartumWomanCount() As Integer
        Get
            Return mPostPartumWomanCount
        End Get
        Set(ByVal Value As Integer)
            mPostPartumWomanCount = Value
        End Set
    End Property

    Public Property InfantCount() As Integer
        Get
            Return mInfantCount
        End Get
        Set(ByVal Value As Integer)
            mInfantCount = Value
        End Set
    End Property

    Public Property ChildrenCount() As Integer
        Get
            Return mChildrenCount
        End Get
        Set(ByVal Value As Integer)
            mChildrenCount = Value
        End Set
    End Property

    Public Property Priority1() As Integer
        Get
            Return mPriority1
        End Get
        Set(ByVal Value As Integer)
            mPriority1 = Value
        End Set
    End Property

    Public Property Priority2() As Integer
        Get
            Return mPriority2
        End Get
        Set(ByVal Value As Integer)
            mPriority2 = Value
        End Set
    End Property

    Public Property Priority3() As Integer
        Get
            Return mPriority3
        End Get
        Set(ByVal Value As Integer)
            mPriority3 = Value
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

#End Region

#Region " Construction "

    ''' <summary>
    ''' Calling InitObject here means a new item has its mappings loaded and every field reset
    ''' before a caller touches it.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Public Methods "

    Protected Overrides Sub InitObject()

        ' FieldMappings is set first because FieldValues.Load receives it.
        FieldMappings = AgencyEligiblesItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mFiscalYearId = ""
        mAgencyId = ""
        mPregnantWomanCount = 0
        mPostPartumWomanCount = 0
        mInfantCount = 0
        mChildrenCount = 0
        mPriority1 = 0
        mPriority2 = 0
        mPriority3 = 0
        mCreateUserId = ""
        ' Assigning Nothing to a Date stores Date.MinValue, so an unset create or modify date
        ' reads as that value, not as an absent one. Code testing for a missing date must compare
        ' against Date.MinValue.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
