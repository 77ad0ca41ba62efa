' Holds one row of infant risk-factor-at-certification data: agency and state identifiers, the
' certification effective date, a risk code and per-race counts, each kept in a private field
' behind a plain property. The constructor calls the overridable InitObject, which loads the
' mapping set into FieldValues and then resets every field. A subclass that overrides InitObject,
' such as the child row, has its version run from this constructor instead of this one, so the
' resets here only happen for this exact type or when an override calls them.
Imports System

Imports WIC.CaseloadMgmt.Mapping
Imports DRALENIA.BPDS

Public Class RiskFactorAtCertInfantListItem
   Inherits BusinessObject

   Private mAgencyId As String
   Private mAgencyName As String
   Private mStateCode As String
   Private mCertEffectiveDate As Date
   Private mRiskCode As String
   ''' <summary>
   ''' Per-race counts for the row's risk code; the set of five is fixed here, so adding a category
   ''' needs a new field, property and reset.
   ''' </summary>
   Private mWhiteCnt As Integer
   Private mBlackCnt As Integer
   Private mHispanicCnt As Integer
   Private mAsianCnt As Integer
   Private mOtherCnt As Integer

#Region " Public Properties " 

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

   Public Property StateCode() As String
      Get
         Return mStateCode
      End Get
      Set(ByVal value As String)
         mStateCode = value
      End Set
   End Property

   Public Property CertEffectiveDate() As Date
      Get
         Return mCertEffectiveDate
      End Get
      Set(ByVal value As Date)
         mCertEffectiveDate = value
      End Set
   End Property

   Public Property RiskCode() As String
      Get
         Return mRiskCode
      End Get
      Set(ByVal value As String)
         mRiskCode = value
      End Set
   End Property

   Public Property WhiteCnt() As Integer
      Get
         Return mWhiteCnt
      End Get
      Set(ByVal value As Integer)
         mWhiteCnt = value
      End Set
   End Property

   Public Property BlackCnt() As Integer
      Get
         Return mBlackCnt
      End Get
      Set(ByVal value As Integer)
         mBlackCnt = value
      End Set
   End Property

   Public Property HispanicCnt() As Integer
      Get
         Return mHispanicCnt
      End Get
      Set(ByVal value As Integer)
         mHispanicCnt = value
      End Set
   End Property

   Public Property AsianCnt() As Integer
      Get
         Return mAsianCnt
      End Get
      Set(ByVal value As Integer)
         mAsianCnt = value
      End Set
   End Property

   Public Property OtherCnt() As Integer
      Get
         Return mOtherCnt
      End Get
      Set(ByVal value As Integer)
         mOtherCnt = value
      End Set
   End Property

#End Region


#Region "Constructor "

   ''' <summary>
   ''' InitObject is overridable, so a derived class's override runs here, before the derived
   ''' class's own constructor body.
   ''' </summary>
   Public Sub New()
      InitObject()
   End Sub

#End Region

#Region " Public Methods "

   ''' <summary>
   ''' Loads FieldValues from this class's mapping list first, then puts every field back to a blank
   ''' value so a new row never carries leftover data.
   ''' </summary>
   Protected Overrides Sub InitObject()

      FieldMappings = RiskFactorAtCertInfantListItemMapping.GetMappings()
      FieldValues.Load(FieldMappings)
      ' Strings start as empty strings rather than Nothing, so callers can read them without a
      ' null check.
      mAgencyId = ""
      mAgencyName = ""
      mStateCode = ""
      ' Date.MinValue stands for no certification date, since a Date field cannot hold null.
      mCertEffectiveDate = Date.MinValue
      mRiskCode = ""
      mWhiteCnt = 0
      mBlackCnt = 0
      mHispanicCnt = 0
      mAsianCnt = 0
      mOtherCnt = 0

   End Sub

   Public Overrides Sub Verify()
   End Sub

#End Region

End Class
