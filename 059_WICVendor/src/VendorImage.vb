' Holds one document image stored for a vendor: its raw bytes, a hash kept alongside them, a type
' code, description, file extension, comments, an occurrence id and create and modify audit
' fields. The constructor calls InitObject, which loads the VendorImageMapping column mappings
' into FieldValues and resets each field, and Verify checks nothing. The class is marked
' Serializable and maps to the XML root VendorImage, with both byte arrays written as base64 text.
Imports WIC.Vendor.Mapping
Imports Wic.Common


Imports System
Imports DRALENIA.BPDS.Base
Imports System.Xml.Serialization

<Serializable(), XmlRoot("VendorImage", DataType:="VendorImage")>
Public Class VendorImage
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Attributes"

    Private mVendorId As String
    Private mAddedDate As Date
    Private mDocumentImageTypeCd As String
    Private mComments As String
    Private mContents As Byte()
    Private mSHA512Hash As Byte()
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mDescription As String
    Private mDocFileExtension As String
    Private mOccurenceId As Integer


#End Region ' Attributes

#Region "Properties"

    Public Property OccurenceId() As Integer
        Get
            Return Me.mOccurenceId
        End Get
        Set(ByVal Value As Integer)
            Me.mOccurenceId = Value
        End Set
    End Property

    Public Property DocFileExtension() As String
        Get
            Return Me.mDocFileExtension
        End Get
        Set(ByVal Value As String)
            Me.mDocFileExtension = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            Me.mDescription = Value
        End Set
    End Property


    Public Property VendorId() As String
        Get
            Return Me.mVendorId
        End Get
        Set(ByVal Value As String)
            Me.mVendorId = Value
        End Set
    End Property

    Public Property AddedDate() As Date
        Get
            Return Me.mAddedDate
        End Get
        Set(ByVal Value As Date)
            Me.mAddedDate = Value
        End Set
    End Property

    Public Property DocumentImageTypeCd() As String
        Get
            Return Me.mDocumentImageTypeCd
        End Get
        Set(ByVal Value As String)
            Me.mDocumentImageTypeCd = Value
        End Set
    End Property

    Public Property Comments() As String
        Get
            Return Me.mComments
        End Get
        Set(ByVal Value As String)
            Me.mComments = Value
        End Set
    End Property

    ''' <summary>
    ''' Serialised as base64Binary. It starts as Nothing, and nothing in this class checks its size
    ''' or content.
    ''' </summary>
    <XmlElement(DataType:="base64Binary", Type:=GetType(Byte()))>
    Public Property Contents() As Byte()
        Get
            Return Me.mContents
        End Get
        Set(ByVal Value As Byte())
            Me.mContents = Value
        End Set
    End Property

    ''' <summary>
    ''' Stored and serialised as given; this class neither computes it from Contents nor compares
    ''' the two.
    ''' </summary>
    <XmlElement(DataType:="base64Binary", Type:=GetType(Byte()))>
    Public Property SHA512Hash() As Byte()
        Get
            Return Me.mSHA512Hash
        End Get
        Set(ByVal Value As Byte())
            Me.mSHA512Hash = Value
        End Set
    End Property


    Public Property CreateUserId() As String
        Get
            Return Me.mCreateUserId
        End Get
        Set(ByVal Value As String)
            Me.mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return Me.mCreateDate
        End Get
        Set(ByVal Value As Date)
            Me.mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return Me.mModifyUserId
        End Get
        Set(ByVal Value As String)
            Me.mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return Me.mModifyDate
        End Get
        Set(ByVal Value As Date)
            Me.mModifyDate = Value
        End Set
    End Property


#End Region

#Region "Object Constructor"


    Public Sub New()
        MyBase.New()
        Me.InitObject()
    End Sub

#End Region ' Object Constructor

#Region "InitObject"

    ''' <summary>
    ''' Mappings are assigned before FieldValues.Load, which is passed them. Byte arrays then start
    ''' as Nothing, dates as Date.MinValue, most text as "" and OccurenceId as 0.
    ''' </summary>
    Protected Overrides Sub InitObject()

        Me.FieldMappings = VendorImageMapping.GetMappings()

        Me.FieldValues.Load(Me.FieldMappings)

        Me.mVendorId = ""
        Me.mAddedDate = Date.MinValue
        ' The type code starts as "0", not as an empty string.
        Me.mDocumentImageTypeCd = CStr(0)
        Me.mComments = ""
        Me.mContents = Nothing
        Me.mSHA512Hash = Nothing
        Me.mCreateUserId = ""
        Me.mCreateDate = Date.MinValue
        Me.mModifyUserId = ""
        Me.mModifyDate = Date.MinValue
        Me.mDescription = ""
        Me.mOccurenceId = 0
        Me.mDocFileExtension = ""

    End Sub

#End Region

#Region "Base Class Overrides"

    ''' <summary>
    ''' Left empty: any VendorImage passes verification.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

End Class
