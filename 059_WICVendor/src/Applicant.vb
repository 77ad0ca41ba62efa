' Declares the Applicant business object in WIC.Common rather than alongside the other vendor
' objects, and the Global prefix makes the namespace WIC.Common whatever the project's root
' namespace is. InitObject takes its field mappings from WIC.Vendor.Mapping.ApplicantMapping and
' loads FieldValues from them. It then resets every member to 0, an empty string or Nothing.
' Verify makes no checks, so the object carries whatever values are set on it.
Namespace Global.WIC.Common

    ''' <summary>
    ''' A store that applied to become a vendor. ApplicantId is the id of the applicant event;
    ''' WaitingListDate or ApplicationSentDate tells where the application stands.
    ''' </summary>
    Public Class Applicant
        Inherits DRALENIA.BPDS.BusinessObject

    #Region " Class Member Declarations "
        Private mApplicantId As Integer
        Private mVendorId As String
        ''' <summary>
        ''' Both dates start as Nothing, that is DateTime.MinValue, so a date not yet reached reads
        ''' as that value rather than as null.
        ''' </summary>
        Private mWaitingListDate As DateTime
        Private mApplicationSentDate As DateTime
        ''' <summary>
        ''' UpdateRecord is a plain string that starts empty, and nothing here limits its values.
        ''' </summary>
        Private mUpdateRecord As String
        ''' <summary>
        ''' This field is spelled CreatedUserId, unlike CreateUserId on Abuse and Appeal, so code
        ''' that reads the creating user must use this name.
        ''' </summary>
        Private mCreatedUserId As String
        Private mCreateDate As DateTime
        Private mModifyUserId As String
        Private mModifyDate As DateTime
    #End Region

    #Region " Public Properties "

        Public Property ApplicantId() As Integer
            Get
                Return mApplicantId
            End Get
            Set(ByVal Value As Integer)
                mApplicantId = Value
            End Set
        End Property

        Public Property VendorId() As String
            Get
                Return mVendorId
            End Get
            Set(ByVal Value As String)
                mVendorId = Value
            End Set
        End Property

        Public Property WaitingListDate() As DateTime
            Get
                Return mWaitingListDate
            End Get
            Set(ByVal Value As DateTime)
                mWaitingListDate = Value
            End Set
        End Property

        Public Property ApplicationSentDate() As DateTime
            Get
                Return mApplicationSentDate
            End Get
            Set(ByVal Value As DateTime)
                mApplicationSentDate = Value
            End Set
        End Property

        Public Property UpdateRecord() As String
            Get
                Return mUpdateRecord
            End Get
            Set(ByVal Value As String)
                mUpdateRecord = Value
            End Set
        End Property

        Public Property CreatedUserId() As String
            Get
                Return mCreatedUserId
            End Get
            Set(ByVal Value As String)
                mCreatedUserId = Value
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

    #Region " Object Constructor "

        Protected Overrides Sub InitObject()
            ' The mapping class is named by its full WIC.Vendor path because this class is
            ' declared in WIC.Common.
            FieldMappings = WIC.Vendor.Mapping.ApplicantMapping.GetMappings
            FieldValues.Load(FieldMappings)

            mApplicantId = 0
            mVendorId = String.Empty
            mWaitingListDate = Nothing
            mApplicationSentDate = Nothing
            mUpdateRecord = String.Empty
            mCreatedUserId = String.Empty
            mCreateDate = Nothing
            mModifyUserId = String.Empty
            mModifyDate = Nothing
        End Sub

        ''' <summary>
        ''' Verify is empty, so an applicant with neither date set is accepted.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub

    #End Region

    End Class

End Namespace
