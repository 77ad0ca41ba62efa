' Holds one summary row of certifications due: agency, service site, due date and WIC status.
' InitObject first installs this type's field mappings and loads FieldValues from them, then
' blanks the backing fields.
Option Explicit On
Option Strict On

Public Class CertificationDueSummaryListItem
       Inherits DRALENIA.BPDS.BusinessObject

#Region " Fields "

       Private mAgencyId As String
       Private mServiceSiteId As String
       Private mServiceSiteName As String
       Private mCertificationDueDate As Date
       Private mWicStatus As String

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


       ''' <summary>
       ''' Unlike the due-detail item, this setter keeps any time of day that comes with the date.
       ''' </summary>
       Public Property CertificationDueDate() As Date
           Get
               Return mCertificationDueDate
           End Get
           Set(ByVal Value As Date)
               mCertificationDueDate = Value
           End Set
       End Property


       Public Property WicStatus() As String
           Get
               Return mWicStatus
           End Get
           Set(ByVal Value As String)
               mWicStatus = Value
           End Set
       End Property

#End Region

#Region " Constructors "

	Public Sub New()
		MyBase.New()
	End Sub

#End Region

#Region " Public Overridable Methods "

	Protected Overrides Sub InitObject()
		' The mappings must be assigned before FieldValues.Load, because Load is handed
		' Me.FieldMappings. With the two lines reversed, Load would read whatever mappings were
		' there before.
		MyBase.FieldMappings = Mapping.CertificationDueSummaryListItemMapping.GetMappings()
           Me.FieldValues.Load(Me.FieldMappings)

		mAgencyId = String.Empty
		mServiceSiteId = String.Empty
		mServiceSiteName = String.Empty
		' Nothing for a Date means 1/1/0001 at midnight, the same as Date.MinValue.
		mCertificationDueDate = Nothing
		mWicStatus = String.Empty

	End Sub

#End Region

#Region " Base Verification Function "

	''' <summary>
	''' Adds no checks for this item.
	''' </summary>
	Public Overrides Sub Verify()

	End Sub

#End Region

End Class
