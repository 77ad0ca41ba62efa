Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Vendor.Mapping

''' <summary>
''' VendorInfo is a VendorObject used to help with persistance of the 
''' entire Vendor Object.  This BusinessObject should never be used
''' by the BusinessLayer to perform any tasks.  It is mainly used in the
''' DataAccess classes.  It is tempting to convert this BusinessObject into 
''' a pure Container Class, however because of the fact that NUnit 
''' exists an must be run and to fully test all business logic (BPD) in the
''' BusinessObjects AND the DataAccess objects we need to keep this as a 
''' BusinessObject.
''' TO CONSERVE THIS OBJECTS IT IS YOUR RESPONSIBLE TO ENSURE THAT THE X.VENDOR.APP
''' OBJECT IS POPULATED WITH THE APPLICATION ID IF IT CONTAINS A CHILD OF OWNER AND
''' IS NOT BEING PASSED TO THE VENDOR DATA ACCESS OBJECT.
''' ABOVE! is not necessary if using the VendorDA/ConsolidateApp()
''' </summary>
Public Class VendorInfo
    Implements ICopyable
    Public Const FarmersMarketStoreTypeID As Integer = 11

#Region "Member Variables"

    ''' <summary>
    ''' Most members are created here, so a new VendorInfo returns empty objects rather than
    ''' Nothing until a caller replaces one through its setter.
    ''' </summary>
    Private mVendorEvents As New VendorEvents()
    Private mStoreHours As New StoreHoursItem()
    Private mVendorClinics As New VendorClinicAssociations()
    Private mOtherWicProgramsServed As New OtherWicProgramsServedListItems()
    Private mVendorAgencies As New VendorAgencies()
    Private mCorporateParent As New CorporateParent()
    Private mVendor As New Vendor_App()
    Private mVendorNotes As New VendorNotes()
    ''' <summary>
    ''' These two start as Nothing, unlike the members above. They are still Nothing after Copy
    ''' if they were Nothing in the source, so check them before use.
    ''' </summary>
    Private mVendorPriceListItems As VendorPriceListItems
    Private mVendorContractHistory As VendorContractHistory
#End Region

#Region "Properties"

    Public Property VendorPriceListItems() As VendorPriceListItems
        Get
            Return Me.mVendorPriceListItems
        End Get
        Set(ByVal Value As VendorPriceListItems)
            mVendorPriceListItems = Value
        End Set
    End Property

    Public Property StoreHours() As StoreHoursItem
        Get
            Return Me.mStoreHours
        End Get
        Set(ByVal Value As StoreHoursItem)
            Me.mStoreHours = Value
        End Set
    End Property
    Public Property OtherWicProgramsServedListItems() As OtherWicProgramsServedListItems
        Get
            Return (Me.mOtherWicProgramsServed)
        End Get
        Set(ByVal Value As OtherWicProgramsServedListItems)
            Me.mOtherWicProgramsServed = Value
        End Set
    End Property
    Public Property VendorClinics() As VendorClinicAssociations
        Get
            Return Me.mVendorClinics
        End Get
        Set(ByVal Value As VendorClinicAssociations)
            Me.mVendorClinics = Value
        End Set
    End Property

    ''' <summary>
    ''' Kept out of the XML, so Copy carries owners only as far as Vendor's own serialized state
    ''' does. The value is read from Vendor on every get.
    ''' </summary>
    <Xml.Serialization.XmlIgnore()> _
    Public ReadOnly Property Owners() As Owners
        Get
            Return mVendor.GetOwners()
        End Get
    End Property

    Public Property CorporateParent() As CorporateParent
        Get
            Return Me.mCorporateParent
        End Get
        Set(ByVal Value As CorporateParent)
            Me.mCorporateParent = Value
        End Set
    End Property

    ''' <summary>
    ''' Setting this also changes what Owners returns, because Owners has no storage of its own.
    ''' </summary>
    Public Property Vendor() As Vendor_App
        Get
            Return mVendor
        End Get
        Set(ByVal Value As Vendor_App)
            mVendor = Value
        End Set
    End Property

    Public Property VendorEvents() As VendorEvents
        Get
            Return mVendorEvents
        End Get
        Set(ByVal Value As VendorEvents)
            mVendorEvents = Value
        End Set
    End Property

    Public Property VendorAgencies() As VendorAgencies
        Get
            Return mVendorAgencies
        End Get
        Set(ByVal Value As VendorAgencies)
            mVendorAgencies = Value
        End Set
    End Property

    Public Property VendorNotes() As VendorNotes
        Get
            Return mVendorNotes
        End Get
        Set(ByVal Value As VendorNotes)
            mVendorNotes = Value
        End Set
    End Property
    Public Property VendorContractHistory() As VendorContractHistory
        Get
            Return mVendorContractHistory
        End Get
        Set(ByVal Value As VendorContractHistory)
            mVendorContractHistory = Value
        End Set
    End Property

#End Region


#Region "ICopyable"

    ''' <summary>
    ''' Do None-shallow copy.
    ''' </summary>
    Public Overloads Function Copy() As Object Implements ICopyable.Copy
        ' The copy is a round trip through XML. Only public read/write members that the XML
        ' serializer can handle reach the new object, and every type in the graph needs a
        ' public parameterless constructor.
        Dim newObj As New VendorInfo()
        Try
            Dim xml As String = String.Empty
            ' If any type in the graph cannot be serialized, this throws and the exception
            ' reaches the caller; no partial copy is returned.
            xml = Common.Utilities.FromObjectToXML(Me)
            ' The VendorInfo created above is only used for its type; the object the
            ' serializer builds replaces it.
            newObj = CType(Common.Utilities.FromXMLToObject(xml, newObj.GetType), VendorInfo)

        Catch ex As Exception
            Throw ex
        End Try

        Return newObj

    End Function

#End Region


End Class

''' <summary>
''' A collection of VendorInfo objects
''' </summary>
Public Class VendorInfos
    Inherits System.Collections.ArrayList

    ''' <summary>
    ''' Items added through the untyped ArrayList members are not checked. A non-VendorInfo item
    ''' throws InvalidCastException here when read.
    ''' </summary>
    Public Overloads Default Property Item(ByVal [index] As Int32) As VendorInfo
        Get
            Return CType(MyBase.Item([index]), VendorInfo)
        End Get
        Set(ByVal Value As VendorInfo)
            MyBase.Item([index]) = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    ''' <summary>
    ''' Removes any unchanged members to facilitate better
    ''' SQL relationships.
    ''' </summary>
    Public Sub Compact()
        Dim addressesTemp As New System.Collections.ArrayList()
        For Each obj As Object In Me
            Dim bo As BusinessObject = TryCast(obj, BusinessObject)
            If bo Is Nothing OrElse bo.PropertyValuesHaveChanged OrElse bo.IsNew Then
                addressesTemp.Add(obj)
            End If
        Next
        Me.Clear()
        Me.AddRange(addressesTemp)
        addressesTemp = Nothing
    End Sub

End Class
