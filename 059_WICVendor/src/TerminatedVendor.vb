' Extends VendorAddressReportListItem with a termination date and an agency name. Its InitObject
' replaces the inherited FieldMappings with the TerminatedVendorMapping field list before loading
' FieldValues. The constructor runs InitObject, so both added fields start at DateTime.MinValue
' and an empty string.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.ExceptionHelper

Public Class TerminatedVendor
    Inherits VendorAddressReportListItem

#Region "Class members"

    Private mTerminatedDate As DateTime
    Private mAgencyName As String

#End Region

#Region "Class properties"

#Region "Mapped fields"

    Public Property TerminatedDate() As DateTime
        Get
            Return mTerminatedDate
        End Get
        Set(ByVal Value As DateTime)
            mTerminatedDate = Value
        End Set
    End Property
    Public Property AgencyName As String
        Get
            Return mAgencyName
        End Get
        Set(value As String)
            mAgencyName = value
        End Set
    End Property


#End Region

#End Region


    Public Sub New()

        InitObject()
    End Sub
    ''' <summary>
    ''' This override does not call MyBase.InitObject. It assigns FieldMappings itself and defaults
    ''' only the two fields declared in this class.
    ''' </summary>
    Protected Overrides Sub InitObject()

        ' Set field mappings
        MyBase.FieldMappings = Vendor.Mapping.TerminatedVendorMapping.GetMappings
        ' Load field values list with mapped fields
        MyBase.FieldValues.Load(MyBase.FieldMappings)
        ' Set the default values for all the class objects
        mTerminatedDate = DateTime.MinValue
        mAgencyName = ""
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class
