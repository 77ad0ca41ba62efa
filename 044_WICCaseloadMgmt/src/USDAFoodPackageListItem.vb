' Holds one row pairing a FoodInstrumentTypeCode and StateWicId with a ParticipationDate, plus a
' typed collection of such rows. The constructor calls InitObject, which attaches this type's
' field mappings, loads FieldValues from them, then resets both strings to empty and the Date to
' its default.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' FoodPackage data Item
''' </summary>
Public Class USDAFoodPackageListItem
    Inherits BusinessObject

#Region "Fields"
    Private mFoodInstrumentTypeCode As String
    Private mStateWicId As String
    ''' <summary>
    ''' A Date value type, so an unset ParticipationDate reads Date.MinValue, never Nothing.
    ''' </summary>
    Private mParticipationDate As Date
#End Region

#Region "Properties"
    Public Property FoodInstrumentTypeCode() As String
        Get
            Return mFoodInstrumentTypeCode
        End Get
        Set(ByVal Value As String)
            mFoodInstrumentTypeCode = Value
        End Set
    End Property

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property ParticipationDate() As Date
        Get
            Return mParticipationDate
        End Get
        Set(ByVal Value As Date)
            mParticipationDate = Value
        End Set
    End Property
#End Region

#Region "Public Methods"
    ''' <summary>
    ''' Constructor
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' Initialize an object
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings are assigned before Load, which receives them. Reversing the order would load
        ' from the earlier value.
        Me.FieldMappings = Mapping.USDAFoodPackageListItemMapping.GetMappings
        Me.FieldValues.Load(Me.FieldMappings)

        mFoodInstrumentTypeCode = String.Empty
        mStateWicId = String.Empty
        mParticipationDate = Nothing
    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

End Class

Public Class USDAFoodPackageListItems
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Default indexer that casts with CType. It throws InvalidCastException if the stored element
    ''' is another type.
    ''' </summary>
    Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As USDAFoodPackageListItem
        Get
            Return CType(MyBase.Item(index), USDAFoodPackageListItem)
        End Get
    End Property

End Class
