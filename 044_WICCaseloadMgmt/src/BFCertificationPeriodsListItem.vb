' Holds one row of breastfeeding counts per agency and service site. A row has the agency id and
' name, a state code, a certification effective date, and four counts that split the first and
' second six months into on-WIC and not-on-WIC. The constructor runs InitObject, which loads
' BFCertificationPeriodsListItemMapping into FieldValues and resets every field.
' BFCertificationPeriodsListItems is the typed collection for these items.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Mapping

Public Class BFCertificationPeriodsListItem
    Inherits BusinessObject

#Region " Fields "
    Dim mAgencyId As String
    Dim mAgencyName As String
    Dim mStateCode As String
    Dim mCertEffectiveDate As Date
    Dim mServiceSiteId As String
    ''' <summary>
    ''' The four counts are independent and no property sums them. A caller wanting a total for the
    ''' first six months must add CountBF1stSixMonthsOnWIC and CountBF1stSixMonthsNotOnWIC itself.
    ''' </summary>
    Dim mCountBF1stSixMonthsOnWIC As Integer
    Dim mCountBF1stSixMonthsNotOnWIC As Integer
    Dim mCountBF2ndSixMonthsOnWIC As Integer
    Dim mCountBF2ndSixMonthsNotOnWIC As Integer

#End Region

#Region " Properties "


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


    Public Property CertEffectiveDate() As Date
        Get
            Return mCertEffectiveDate
        End Get
        Set(ByVal Value As Date)
            mCertEffectiveDate = Value
        End Set
    End Property


    Public Property ServiceSiteId() As String
        Get
            Return mServiceSiteId
        End Get
        Set(ByVal Value As String)
            mServiceSiteId = Value
        End Set
    End Property


    Public Property CountBF1stSixMonthsOnWIC() As Integer
        Get
            Return mCountBF1stSixMonthsOnWIC
        End Get
        Set(ByVal Value As Integer)
            mCountBF1stSixMonthsOnWIC = Value
        End Set
    End Property


    Public Property CountBF1stSixMonthsNotOnWIC() As Integer
        Get
            Return mCountBF1stSixMonthsNotOnWIC
        End Get
        Set(ByVal Value As Integer)
            mCountBF1stSixMonthsNotOnWIC = Value
        End Set
    End Property


    Public Property CountBF2ndSixMonthsOnWIC() As Integer
        Get
            Return mCountBF2ndSixMonthsOnWIC
        End Get
        Set(ByVal Value As Integer)
            mCountBF2ndSixMonthsOnWIC = Value
        End Set
    End Property


    Public Property CountBF2ndSixMonthsNotOnWIC() As Integer
        Get
            Return mCountBF2ndSixMonthsNotOnWIC
        End Get
        Set(ByVal Value As Integer)
            mCountBF2ndSixMonthsNotOnWIC = Value
        End Set
    End Property


#End Region

#Region " Construction "

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Public Methods "

    Protected Overrides Sub InitObject()
        ' FieldMappings is assigned before FieldValues.Load, which takes it as its argument.
        FieldMappings = BFCertificationPeriodsListItemMapping.GetMappings
        FieldValues.Load(FieldMappings)

        mAgencyId = ""
        mAgencyName = ""
        mStateCode = ""
        ' Nothing assigned to a Date gives Date.MinValue, so an unset effective date reads as that
        ' value rather than as missing.
        mCertEffectiveDate = Nothing
        mServiceSiteId = ""
        mCountBF1stSixMonthsOnWIC = 0
        mCountBF1stSixMonthsNotOnWIC = 0
        mCountBF2ndSixMonthsOnWIC = 0
        mCountBF2ndSixMonthsNotOnWIC = 0

    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
