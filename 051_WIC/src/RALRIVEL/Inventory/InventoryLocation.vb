' Represents one inventory location with its own id, a separate LocationId, a name, a clinic flag
' and audit stamps. The constructor calls InitObject, which binds InventoryLocationMapping, loads
' FieldValues and resets every backing field; Verify adds no rules. InventoryLocations holds a
' list of these and, unlike the other typed lists, lets callers replace an entry by index.
Option Strict On
Option Explicit On

Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory

    ''' <summary>
    ''' Properties are plain pass-throughs with no checks, so a duplicate or empty Name is accepted.
    ''' </summary>
    Public Class InventoryLocation
        Inherits DRALENIA.BPDS.BusinessObject

#Region "  Declarations  "
        'These are private variables that the class uses to hold the property value.
        'The values of these variables are not directly exposed to the client:

        Private mInventoryLocationId As Integer
        ''' <summary>
        ''' LocationId is a second integer id, distinct from InventoryLocationId; both start at 0
        ''' and nothing here ties them together.
        ''' </summary>
        Private mLocationId As Integer
        Private mName As String
        Private mLocationIsClinic As Boolean
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
#End Region

#Region "  Properties  "

        Public Property InventoryLocationId() As Integer
            Get
                Return mInventoryLocationId
            End Get
            Set(ByVal Value As Integer)
                mInventoryLocationId = Value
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

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal Value As String)
                mName = Value
            End Set
        End Property


        Public Property LocationIsClinic() As Boolean
            Get
                Return mLocationIsClinic
            End Get
            Set(ByVal Value As Boolean)
                mLocationIsClinic = Value
            End Set
        End Property


        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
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

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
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

#End Region

#Region "  Constructors  "

        Public Sub New()
            MyBase.New()

            ' The base constructor finishes before InitObject applies mappings and defaults.
            InitObject()

        End Sub

#End Region

#Region "  Public Methods  "

        ''' <summary>
        ''' Mappings are assigned before FieldValues.Load, which is passed them.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' This sub initializes the object. 

            MyBase.FieldMappings = InventoryLocationMapping.GetMappings()

            'Load the fieldvalues collection with the mappings
            FieldValues.Load(FieldMappings)

            mInventoryLocationId = 0
            mLocationId = 0
            mName = String.Empty
            ' A new location reads as not a clinic until LocationIsClinic is set True.
            mLocationIsClinic = False
            ' The midnight literal equals Date.MinValue, so both audit dates start there.
            mCreateDate = #12:00:00 AM#
            mCreateUserId = String.Empty
            mModifyDate = #12:00:00 AM#
            mModifyUserId = String.Empty
        End Sub

        ''' <summary>
        ''' No rules are added, so a location with zero ids or an empty Name passes this check.
        ''' </summary>
        Public Overrides Sub Verify()
            'called by the BusinessList.Add method
            'called by the BusinessList.Insert method
            'called by the ValidationScheme.Check

        End Sub
#End Region

    End Class

End Namespace
