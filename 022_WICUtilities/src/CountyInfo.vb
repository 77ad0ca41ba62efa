'-----------------------------------------------------------------------------
' Project	 : WIC.Utilities
' Class		 : CountyInfo
' 
' Namespace: WIC.Utilities
'
' <summary>
'     BO object - the counties with their local and legal municipalities
' </summary>
'-----------------------------------------------------------------------------
Public Class CountyInfo
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' All three collections stay Nothing until a caller assigns them through the setters; nothing
    ''' in this class loads them, so readers must allow for Nothing.
    ''' </summary>
    Private mCounties As Counties
    Private mLocalMunicipalities As LocalMunicipalities
    Private mLegalMunicipalities As LegalMunicipalities

    Public Property Counties() As Counties
        Get
            Return mCounties
        End Get
        Set(ByVal Value As Counties)
            mCounties = Value
        End Set
    End Property

    Public Property LocalMunicipalities() As LocalMunicipalities
        Get
            Return mLocalMunicipalities
        End Get
        Set(ByVal Value As LocalMunicipalities)
            mLocalMunicipalities = Value
        End Set
    End Property

    Public Property LegalMunicipalities() As LegalMunicipalities
        Get
            Return mLegalMunicipalities
        End Get
        Set(ByVal Value As LegalMunicipalities)
            mLegalMunicipalities = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()

        InitObject()
    End Sub

    ''' <summary>
    ''' Runs from the constructor after the base constructor and resets all three collections to
    ''' Nothing, so a new CountyInfo carries no data.
    ''' </summary>
    Protected Overloads Overrides Sub InitObject()
        ' No field mappings are loaded for this object, as for AgencyInfo.
        mCounties = Nothing
        mLocalMunicipalities = Nothing
        mLegalMunicipalities = Nothing
    End Sub

    ''' <summary>
    ''' This override checks nothing, so none of the three collections has to be set for
    ''' verification.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
