''' <summary>
''' Holds a vendor's id and name together with a WIC contact's title, first name, last name and
''' salutation, all as strings, and is open to inheritance. InitObject sets every one of these
''' fields to an empty string, so a reset object never returns Nothing from them. Unlike the list
''' item classes, its InitObject loads no field mappings into FieldValues, and the class declares no
''' constructor of its own that calls InitObject. Verify is empty, so the object adds no checks of
''' its own.
''' </summary>
Public Class VendorReportObjectBase
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Property Declarations "

    Private mVendorId As String
    Private mVendorName As String

    Private mWicContactTitle As String
    Private mWicContactFirstName As String
    Private mWicContactLastName As String
    Private mWicContactSalutation As String

#End Region

#Region " Property Accessors "

    Public Property VendorId() As String
        Get
            Return mVendorId
        End Get
        Set(ByVal value As String)
            mVendorId = value
        End Set
    End Property
    Public Property VendorName() As String
        Get
            Return mVendorName
        End Get
        Set(ByVal value As String)
            mVendorName = value
        End Set
    End Property

    Public Property WicContactTitle() As String
        Get
            Return mWicContactTitle
        End Get
        Set(ByVal value As String)
            mWicContactTitle = value
        End Set
    End Property
    Public Property WicContactFirstName() As String
        Get
            Return mWicContactFirstName
        End Get
        Set(ByVal value As String)
            mWicContactFirstName = value
        End Set
    End Property
    Public Property WicContactLastName() As String
        Get
            Return mWicContactLastName
        End Get
        Set(ByVal value As String)
            mWicContactLastName = value
        End Set
    End Property
    Public Property WicContactSalutation() As String
        Get
            Return mWicContactSalutation
        End Get
        Set(ByVal value As String)
            mWicContactSalutation = value
        End Set
    End Property

#End Region

    Protected Overrides Sub InitObject()
        mVendorId = ""
        mVendorName = ""

        mWicContactTitle = ""
        mWicContactFirstName = ""
        mWicContactLastName = ""
        mWicContactSalutation = ""
    End Sub

    Public Overrides Sub Verify()

    End Sub

End Class
