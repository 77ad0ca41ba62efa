Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Business object that contains criteria to retrieve it.
''' </summary>
Public Class LgthAge
    Inherits BusinessObject

#Region " Member Variables "
    ''' <summary>
    ''' One row of the LgthAge table. LgthAgeMapping names each property by string, so renaming
    ''' a property here means editing that mapping too.
    ''' </summary>
    Private mAgeMonths As Double
    Private mGender As Integer
    Private mL As Double
    Private mM As Double
    Private mS As Double
#End Region

    ' All member variables must be declared as Private.
    ' All public properties must map to a private member variable.

#Region " Public Properties "
    Public Property AgeMonths() As Double
        Get
            Return mAgeMonths
        End Get
        Set(ByVal Value As Double)
            mAgeMonths = Value
        End Set
    End Property

    Public Property Gender() As Integer
        Get
            Return mGender
        End Get
        Set(ByVal Value As Integer)
            mGender = Value
        End Set
    End Property

    Public Property L() As Double
        Get
            Return mL
        End Get
        Set(ByVal Value As Double)
            mL = Value
        End Set
    End Property

    Public Property M() As Double
        Get
            Return mM
        End Get
        Set(ByVal Value As Double)
            mM = Value
        End Set
    End Property

    Public Property S() As Double
        Get
            Return mS
        End Get
        Set(ByVal Value As Double)
            mS = Value
        End Set
    End Property


#End Region

    Protected Overrides Sub InitObject()
        ' FieldMappings is set first because Load is handed that same object. Swapping the two
        ' lines would load whatever FieldMappings held before.
        FieldMappings = Mapping.LgthAgeMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' Every value starts at 0, and Double and Integer hold no null, so a 0 cannot tell an
        ' unfilled row from a stored zero.
        AgeMonths = 0
        Gender = 0
        L = 0
        M = 0
        S = 0
    End Sub

    ''' <summary>
    ''' Verify business rules.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

End Class

''' <summary>
''' Business object that has collection of zero or more objects of the same type.
''' </summary>
Public Class LgthAges
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows, not Overrides: code holding this as a BusinessObjectCollection gets the base
    ''' Item and must cast itself. CType throws InvalidCastException if an entry is not an
    ''' LgthAge.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As LgthAge
        Get
            ' Explicit cast is needed, because default type is BusinessObjectBase.
            Return CType(MyBase.Item(index), LgthAge)
        End Get
    End Property

End Class
