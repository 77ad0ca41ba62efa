' Holds one location row (agency and clinic ids plus create and modify audit fields) and a typed
' collection of such rows. The constructor runs InitObject itself, so a new item already has its
' field mappings loaded and every field at a defined default.
Option Strict On
Imports DRALENIA.BPDS

Namespace WIC.Security
    ''' <summary>
    ''' Unlike Location, the ids are stored as given, without trimming.
    ''' </summary>
    Public Class LocationListItem : Inherits BusinessObject

#Region "Instance Variables"
        Private mLocationId As Integer
        Private mAgencyId As String
        Private mClinicId As String
        Private mCreateUserId As String
        Private mCreateDate As DateTime
        Private mModifyUserId As String
        Private mModifyDate As DateTime
#End Region

#Region "Constructors"
        ''' <summary>
        ''' Calling InitObject here means every field starts at an explicit default instead of
        ''' Nothing.
        ''' </summary>
        Public Sub New()
            InitObject()
        End Sub
#End Region

#Region "Properties"
        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get

            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get

            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property

        Public Property LocationId() As Integer
            Get
                Return mLocationId
            End Get

            Set(ByVal Value As Integer)
                mLocationId = Value
            End Set
        End Property

        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get

            Set(ByVal Value As String)
                mCreateUserId = Value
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

#Region "Overrides"
        ''' <summary>
        ''' Strings default to empty, LocationId to 0, and dates to Date.MinValue, so an unset audit
        ''' date reads as MinValue.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = Mapping.LocationListItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)
            'Set the default property value(s)
            mLocationId = 0
            mAgencyId = ""
            mClinicId = ""
            mCreateUserId = ""
            mCreateDate = Date.MinValue
            mModifyUserId = ""
            mModifyDate = Date.MinValue
        End Sub

        Public Overrides Sub Verify()

        End Sub
#End Region
    End Class

    ''' <summary>
    ''' Typed wrapper whose indexer casts the base item to LocationListItem; an item of another type
    ''' at that index throws InvalidCastException.
    ''' </summary>
    Public Class LocationListItems : Inherits BusinessObjectCollection

        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As LocationListItem
            Get
                Return CType(MyBase.Item(index), LocationListItem)
            End Get
        End Property
    End Class
End Namespace
