' Holds one row of a formula report, keyed by WIC status, agency and service site. Its integer
' counts are grouped under the Cont and NCont prefixes, each split into Milk and Soy and then into
' Con, Pow or Ready, and it also carries ParticipationCYM. Every property is a plain get/set over
' its field, and Verify does no checking, so any value a caller or mapper writes is kept as is.
' InitObject resets the fields to empty strings and zeros but, unlike the subclass
' FormulaComplianceListItem, sets no field mappings. This class declares no constructor of its
' own. FormulaContNContReportListItems gives typed access to a collection of these rows.
Imports WIC.CaseloadMgmt.UtilityManager

Public Class FormulaContNContReportListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Class Member Declarations "


    ''' <summary>
    ''' These identify the row. All five are Strings, so agency and site IDs keep any leading zeros
    ''' or letters the source supplies.
    ''' </summary>
    Dim mWicStatus, mAgencyId, mAgencyName, mServiceSiteId, mServiceSiteName As String
    ''' <summary>
    ''' These are the Cont counts in Con and Pow forms; the Ready counts for the same group are
    ''' declared separately below.
    ''' </summary>
    Dim mCountContMilkCon, mCountContMilkPow As Integer
    Dim mCountContSoyCon, mCountContSoyPow As Integer
    Dim mCountNContMilkCon, mCountNContMilkPow As Integer
    Dim mCountNContReadyMilk As Integer
    Dim mCountNContSoyCon, mCountNContSoyPow As Integer
    Dim mCountNContReadySoy As Integer
    ''' <summary>
    ''' This is an Integer like the counts, so it holds whole numbers only.
    ''' </summary>
    Dim mParticipationCYM As Integer
    ''' <summary>
    ''' These are the Cont group's Ready counts. Their properties, CountContReadyMilk and
    ''' CountContReadySoy, appear after the NCont properties.
    ''' </summary>
    Dim mCountContReadySoy, mCountContReadyMilk As Integer


#End Region

#Region " Public Properties "

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal Value As String)
            mWicStatus = Value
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
    Public Property AgencyName() As String
        Get
            Return mAgencyName
        End Get
        Set(ByVal Value As String)
            mAgencyName = Value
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
    Public Property ServiceSiteName() As String
        Get
            Return mServiceSiteName
        End Get
        Set(ByVal Value As String)
            mServiceSiteName = Value
        End Set
    End Property
    Public Property CountContMilkCon() As Integer
        Get
            Return mCountContMilkCon
        End Get
        Set(ByVal Value As Integer)
            mCountContMilkCon = Value
        End Set
    End Property
    Public Property CountContMilkPow() As Integer
        Get
            Return mCountContMilkPow
        End Get
        Set(ByVal Value As Integer)
            mCountContMilkPow = Value
        End Set
    End Property
    Public Property CountContSoyCon() As Integer
        Get
            Return mCountContSoyCon
        End Get
        Set(ByVal Value As Integer)
            mCountContSoyCon = Value
        End Set
    End Property
    Public Property CountContSoyPow() As Integer
        Get
            Return mCountContSoyPow
        End Get
        Set(ByVal Value As Integer)
            mCountContSoyPow = Value
        End Set
    End Property
    Public Property CountNContMilkCon() As Integer
        Get
            Return mCountNContMilkCon
        End Get
        Set(ByVal Value As Integer)
            mCountNContMilkCon = Value
        End Set
    End Property
    Public Property CountNContMilkPow() As Integer
        Get
            Return mCountNContMilkPow
        End Get
        Set(ByVal Value As Integer)
            mCountNContMilkPow = Value
        End Set
    End Property
    Public Property CountNContReadyMilk() As Integer
        Get
            Return mCountNContReadyMilk
        End Get
        Set(ByVal Value As Integer)
            mCountNContReadyMilk = Value
        End Set
    End Property
    Public Property CountNContSoyCon() As Integer
        Get
            Return mCountNContSoyCon
        End Get
        Set(ByVal Value As Integer)
            mCountNContSoyCon = Value
        End Set
    End Property
    Public Property CountNContSoyPow() As Integer
        Get
            Return mCountNContSoyPow
        End Get
        Set(ByVal Value As Integer)
            mCountNContSoyPow = Value
        End Set
    End Property
    Public Property CountNContReadySoy() As Integer
        Get
            Return mCountNContReadySoy
        End Get
        Set(ByVal Value As Integer)
            mCountNContReadySoy = Value
        End Set
    End Property
    Public Property CountContReadyMilk() As Integer
        Get
            Return mCountContReadyMilk
        End Get
        Set(ByVal Value As Integer)
            mCountContReadyMilk = Value
        End Set
    End Property

    Public Property CountContReadySoy() As Integer
        Get
            Return mCountContReadySoy
        End Get
        Set(ByVal Value As Integer)
            mCountContReadySoy = Value
        End Set
    End Property

    Public Property ParticipationCYM() As Integer
        Get
            Return mParticipationCYM
        End Get
        Set(ByVal Value As Integer)
            mParticipationCYM = Value
        End Set
    End Property
#End Region



    ''' <summary>
    ''' Sets strings to "" rather than leaving them Nothing, so a reset row returns empty strings.
    ''' It zeroes all twelve counts and ParticipationCYM. No constructor in this class calls it, and
    ''' FormulaComplianceListItem's override does not chain to it, so for that subclass these resets
    ''' do not run from its constructor.
    ''' </summary>
    Protected Overrides Sub InitObject()

        mWicStatus = ""
        mAgencyId = ""
        mAgencyName = ""
        mServiceSiteId = ""
        mServiceSiteName = ""
        mCountContMilkCon = 0
        mCountContMilkPow = 0
        mCountContSoyCon = 0
        mCountContSoyPow = 0
        mCountNContMilkCon = 0
        mCountNContMilkPow = 0
        mCountNContReadyMilk = 0
        mCountNContSoyCon = 0
        mCountNContSoyPow = 0
        mCountNContReadySoy = 0
        mCountContReadyMilk = 0
        mCountContReadySoy = 0
        mParticipationCYM = 0

    End Sub

#Region " Public Methods "

    'implements the abstract method of the base definition
    Public Overrides Sub Verify()
    End Sub


#End Region


End Class

Public Class FormulaContNContReportListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Methods "

    Public Overloads ReadOnly Property Item(ByVal index As Integer) As FormulaContNContReportListItem
        Get
            ' CType throws InvalidCastException if the entry is not this type. A
            ' FormulaComplianceListItem passes the cast because it derives from this class.
            Return CType(MyBase.Item(index), FormulaContNContReportListItem)
        End Get
    End Property

#End Region

End Class
