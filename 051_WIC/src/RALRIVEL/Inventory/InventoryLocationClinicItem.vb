' A two-field business object pairing a LocationId with a Description string, built through the
' same InitObject path as the other inventory types with mappings from
' InventoryLocationClinicItemMapping; Verify adds no rules.
Option Explicit On
Option Strict On

Imports RALRIVEL.Inventory.Mapping

Namespace WIC.Inventory

    ''' <summary>
    ''' It has no id of its own and no audit stamps; LocationId is its only integer.
    ''' </summary>
    Public Class InventoryLocationClinicItem
        Inherits DRALENIA.BPDS.BusinessObject

#Region "  Declarations  "

        Private mLocationId As Integer
        Private mDescription As String

#End Region

#Region "  Properties  "

        Public Property LocationId() As Integer
            Get
                Return mLocationId
            End Get
            Set(ByVal Value As Integer)
                mLocationId = Value
            End Set
        End Property

        Public Property Description() As String
            Get
                Return mDescription
            End Get
            Set(ByVal Value As String)
                mDescription = Value
            End Set
        End Property

#End Region

#Region "  Constructors  "

        Public Sub New()
            MyBase.New()

            ' InitObject runs after the base constructor, applying the mappings before the
            ' defaults.
            InitObject()

        End Sub

#End Region

#Region "  Public Methods  "

        '-----------------------------------------------------------------------
        Protected Overrides Sub InitObject()
            ' This sub initializes the object.

            MyBase.FieldMappings = InventoryLocationClinicItemMapping.GetMappings()

            'Load the fieldvalues collection with the mappings
            FieldValues.Load(FieldMappings)

            ' Both fields are reset after FieldValues is loaded, to 0 and an empty string.
            mLocationId = 0
            mDescription = ""

        End Sub

        '-----------------------------------------------------------------------
        Public Overrides Sub Verify()
            'called by the BusinessList.Add method
            'called by the BusinessList.Insert method
            'called by the ValidationScheme.Check

        End Sub

#End Region

    End Class

End Namespace
