' Holds one row of a food instrument type report as plain settable fields: a type text, a count,
' and twelve item and quantity pairs matched only by their two-digit suffix. The constructor calls
' InitObject, which puts every text field at String.Empty and every number at 0. A row that fills
' only some slots therefore reads empty text and zero for the rest. No property checks its value
' or links it to another. The companion collection class gives indexed access that returns
' elements as FITypeReferenceReportListItem.
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' One row of the food instrument type reference report. It holds a type, its count, and twelve
''' numbered distribution slots. Item NN pairs with Quantity NN.
''' </summary>
Public Class FITypeReferenceReportListItem
    Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Variables "
    ''' <summary>
    ''' Backs Sqltext; this class only stores and returns the text and never builds or runs anything
    ''' from it.
    ''' </summary>
    Private mSqltext As String
    ''' <summary>
    ''' Set only through FoodInstrumentType; InitObject starts it at String.Empty rather than
    ''' Nothing.
    ''' </summary>
    Private mFoodInstrumentType As String
    ''' <summary>
    ''' No member compares this count with the twelve quantities, so each is set on its own and they
    ''' can disagree.
    ''' </summary>
    Private mFoodInstrumentCount As Integer

    ' Distribution Packages Properties
    Private mDistributionItem01 As String
    ''' <summary>
    ''' Slots are positional: a row with two packages would fill slots 01 and 02, leaving items 03
    ''' through 12 at String.Empty and their quantities at 0 from InitObject.
    ''' </summary>
    Private mDistributionItem02 As String
    Private mDistributionItem03 As String
    Private mDistributionItem04 As String
    Private mDistributionItem05 As String
    Private mDistributionItem06 As String
    Private mDistributionItem07 As String
    Private mDistributionItem08 As String
    Private mDistributionItem09 As String
    Private mDistributionItem10 As String
    Private mDistributionItem11 As String
    Private mDistributionItem12 As String

    ' Distribution Packages Quantity Properties
    Private mDistributionQuantity01 As Integer
    ''' <summary>
    ''' A quantity is paired with its item by suffix alone, and nothing stops a quantity from being
    ''' set for a slot whose item is still empty.
    ''' </summary>
    Private mDistributionQuantity02 As Integer
    Private mDistributionQuantity03 As Integer
    Private mDistributionQuantity04 As Integer
    Private mDistributionQuantity05 As Integer
    Private mDistributionQuantity06 As Integer
    Private mDistributionQuantity07 As Integer
    Private mDistributionQuantity08 As Integer
    Private mDistributionQuantity09 As Integer
    Private mDistributionQuantity10 As Integer
    Private mDistributionQuantity11 As Integer
    Private mDistributionQuantity12 As Integer
#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Returns whatever was last assigned, Nothing included if a caller sets it so; the
    ''' String.Empty start holds only until the first assignment.
    ''' </summary>
    Public Property FoodInstrumentType As String
        Get
            Return mFoodInstrumentType
        End Get
        Set(Value As String)
            mFoodInstrumentType = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts at 0; any Integer, negative included, is stored as given.
    ''' </summary>
    Public Property FoodInstrumentCount As Integer
        Get
            Return mFoodInstrumentCount
        End Get
        Set(Value As Integer)
            mFoodInstrumentCount = Value
        End Set
    End Property

    ''' <summary>
    ''' The slot properties are plain field wrappers with no checks. Setting an item does not
    ''' set its matching quantity.
    ''' </summary>
    Public Property DistributionItem01 As String
        Get
            Return mDistributionItem01
        End Get
        Set(Value As String)
            mDistributionItem01 = Value
        End Set
    End Property
    ''' <summary>
    ''' Like every slot property, the getter returns the field and the setter stores the value
    ''' unchanged, with no effect on any other slot.
    ''' </summary>
    Public Property DistributionItem02 As String
        Get
            Return mDistributionItem02
        End Get
        Set(Value As String)
            mDistributionItem02 = Value
        End Set
    End Property
    Public Property DistributionItem03 As String
        Get
            Return mDistributionItem03
        End Get
        Set(Value As String)
            mDistributionItem03 = Value
        End Set
    End Property
    Public Property DistributionItem04 As String
        Get
            Return mDistributionItem04
        End Get
        Set(Value As String)
            mDistributionItem04 = Value
        End Set
    End Property
    Public Property DistributionItem05 As String
        Get
            Return mDistributionItem05
        End Get
        Set(Value As String)
            mDistributionItem05 = Value
        End Set
    End Property
    Public Property DistributionItem06 As String
        Get
            Return mDistributionItem06
        End Get
        Set(Value As String)
            mDistributionItem06 = Value
        End Set
    End Property
    Public Property DistributionItem07 As String
        Get
            Return mDistributionItem07
        End Get
        Set(Value As String)
            mDistributionItem07 = Value
        End Set
    End Property
    Public Property DistributionItem08 As String
        Get
            Return mDistributionItem08
        End Get
        Set(Value As String)
            mDistributionItem08 = Value
        End Set
    End Property
    Public Property DistributionItem09 As String
        Get
            Return mDistributionItem09
        End Get
        Set(Value As String)
            mDistributionItem09 = Value
        End Set
    End Property
    Public Property DistributionItem10 As String
        Get
            Return mDistributionItem10
        End Get
        Set(Value As String)
            mDistributionItem10 = Value
        End Set
    End Property
    Public Property DistributionItem11 As String
        Get
            Return mDistributionItem11
        End Get
        Set(Value As String)
            mDistributionItem11 = Value
        End Set
    End Property
    ''' <summary>
    ''' Slot 12 is the last one the class declares, so at most twelve item and quantity pairs fit in
    ''' one row.
    ''' </summary>
    Public Property DistributionItem12 As String
        Get
            Return mDistributionItem12
        End Get
        Set(Value As String)
            mDistributionItem12 = Value
        End Set
    End Property

    ''' <summary>
    ''' The quantity setters accept any Integer, including zero and negative values.
    ''' </summary>
    Public Property DistributionQuantity01 As Integer
        Get
            Return mDistributionQuantity01
        End Get
        Set(Value As Integer)
            mDistributionQuantity01 = Value
        End Set
    End Property
    Public Property DistributionQuantity02 As Integer
        Get
            Return mDistributionQuantity02
        End Get
        Set(Value As Integer)
            mDistributionQuantity02 = Value
        End Set
    End Property
    Public Property DistributionQuantity03 As Integer
        Get
            Return mDistributionQuantity03
        End Get
        Set(Value As Integer)
            mDistributionQuantity03 = Value
        End Set
    End Property
    Public Property DistributionQuantity04 As Integer
        Get
            Return mDistributionQuantity04
        End Get
        Set(Value As Integer)
            mDistributionQuantity04 = Value
        End Set
    End Property
    Public Property DistributionQuantity05 As Integer
        Get
            Return mDistributionQuantity05
        End Get
        Set(Value As Integer)
            mDistributionQuantity05 = Value
        End Set
    End Property
    Public Property DistributionQuantity06 As Integer
        Get
            Return mDistributionQuantity06
        End Get
        Set(Value As Integer)
            mDistributionQuantity06 = Value
        End Set
    End Property
    Public Property DistributionQuantity07 As Integer
        Get
            Return mDistributionQuantity07
        End Get
        Set(Value As Integer)
            mDistributionQuantity07 = Value
        End Set
    End Property
    Public Property DistributionQuantity08 As Integer
        Get
            Return mDistributionQuantity08
        End Get
        Set(Value As Integer)
            mDistributionQuantity08 = Value
        End Set
    End Property
    Public Property DistributionQuantity09 As Integer
        Get
            Return mDistributionQuantity09
        End Get
        Set(Value As Integer)
            mDistributionQuantity09 = Value
        End Set
    End Property
    Public Property DistributionQuantity10 As Integer
        Get
            Return mDistributionQuantity10
        End Get
        Set(Value As Integer)
            mDistributionQuantity10 = Value
        End Set
    End Property
    Public Property DistributionQuantity11 As Integer
        Get
            Return mDistributionQuantity11
        End Get
        Set(Value As Integer)
            mDistributionQuantity11 = Value
        End Set
    End Property
    Public Property DistributionQuantity12 As Integer
        Get
            Return mDistributionQuantity12
        End Get
        Set(Value As Integer)
            mDistributionQuantity12 = Value
        End Set
    End Property
    ''' <summary>
    ''' Starts at String.Empty like the other text fields; the getter hands back the stored text
    ''' unchanged.
    ''' </summary>
    Public Property Sqltext As String
        Get
            Return mSqltext
        End Get
        Set(Value As String)
            mSqltext = Value
        End Set
    End Property
#End Region


#Region " Not Implemented Methods "
#End Region

#Region " NotOverridable Methods "
#End Region

#Region " Overridable Methods "
#End Region

#Region " Constructor "

    ''' <summary>
    ''' Calling InitObject here gives a new row its empty-text and zero defaults; without the call,
    ''' the string fields would read Nothing.
    ''' </summary>
    Public Sub New()
        InitObject()
    End Sub
#End Region

#Region " Create, Save, Delete "

    ''' <summary>
    ''' initialize private variables 
    ''' </summary>
    ''' <remarks></remarks>
    Protected Sub InitObject()
        ' Strings are set to String.Empty rather than left as Nothing. Reads of unused slots
        ' then return empty text.
        mSqltext = String.Empty

        ' Only private fields are reset here; unlike FoodDistributionItem, this method assigns no
        ' FieldMappings and loads no FieldValues on the base.
        mFoodInstrumentType = String.Empty
        ' Nothing assigned to an Integer gives 0.
        mFoodInstrumentCount = Nothing
        ' Each of the twelve item slots is reset on its own line, so a new slot field would need
        ' its own line here or it would read Nothing.
        mDistributionItem01 = String.Empty
        mDistributionItem02 = String.Empty
        mDistributionItem03 = String.Empty
        mDistributionItem04 = String.Empty
        mDistributionItem05 = String.Empty
        mDistributionItem06 = String.Empty
        mDistributionItem07 = String.Empty
        mDistributionItem08 = String.Empty
        mDistributionItem09 = String.Empty
        mDistributionItem10 = String.Empty
        mDistributionItem11 = String.Empty
        mDistributionItem12 = String.Empty

        ' The quantities share the count's zero start, so an unfilled slot reads an empty item and
        ' a quantity of 0.
        mDistributionQuantity01 = Nothing
        mDistributionQuantity02 = Nothing
        mDistributionQuantity03 = Nothing
        mDistributionQuantity04 = Nothing
        mDistributionQuantity05 = Nothing
        mDistributionQuantity06 = Nothing
        mDistributionQuantity07 = Nothing
        mDistributionQuantity08 = Nothing
        mDistributionQuantity09 = Nothing
        mDistributionQuantity10 = Nothing
        mDistributionQuantity11 = Nothing
        mDistributionQuantity12 = Nothing
    End Sub

    ''' <summary>
    ''' verify objects are correct
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class

''' <summary>
''' Typed access to the base collection of report rows.
''' </summary>
Public Class FITypeReferenceReportListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection
    ''' <summary>
    ''' Shadows hides the base Item instead of overriding it, so code holding this object as a
    ''' BusinessObjectCollection reaches the base property, not this typed one. Handling of an
    ''' out-of-range index rests with MyBase.Item.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FITypeReferenceReportListItem
        Get
            ' The item is converted at run time, so an element of another type fails the cast.
            Return MyBase.Item(index)
        End Get
    End Property
End Class
