' Holds one row of a formula compliance report. It extends FormulaContNContReportListItem with six
' more integer counts, split between Milk and Soy, in Special Cont, Special Pow and Ready Special
' forms. The constructor runs the InitObject override, which attaches the mappings from
' Mapping.FormulaComplianceListItemMapping, loads FieldValues from them and zeroes the six added
' counts. FormulaComplianceListItems lets callers read items back as this type.
Imports WIC.CaseloadMgmt.UtilityManager

Public Class FormulaComplianceListItem
    Inherits FormulaContNContReportListItem

#Region " Class Member Declarations "

    ''' <summary>
    ''' These counts sit on top of the inherited ones. Each starts at zero and is exposed through a
    ''' plain get/set property with no range check, so negative values are accepted.
    ''' </summary>
    Dim mCountMilkSpecialCont, mCountMilkSpecialPow As Integer
    Dim mCountReadyMilkSpecial As Integer
    Dim mCountSoySpecialCont, mCountSoySpecialPow As Integer
    Dim mCountReadySoySpecial As Integer

#End Region

#Region " Public Properties "

    Public Property CountMilkSpecialCont() As Integer
        Get
            Return mCountMilkSpecialCont
        End Get
        Set(ByVal Value As Integer)
            mCountMilkSpecialCont = Value
        End Set
    End Property
    Public Property CountMilkSpecialPow() As Integer
        Get
            Return mCountMilkSpecialPow
        End Get
        Set(ByVal Value As Integer)
            mCountMilkSpecialPow = Value
        End Set
    End Property
    Public Property CountReadyMilkSpecial() As Integer
        Get
            Return mCountReadyMilkSpecial
        End Get
        Set(ByVal Value As Integer)
            mCountReadyMilkSpecial = Value
        End Set
    End Property
    Public Property CountSoySpecialCont() As Integer
        Get
            Return mCountSoySpecialCont
        End Get
        Set(ByVal Value As Integer)
            mCountSoySpecialCont = Value
        End Set
    End Property
    Public Property CountSoySpecialPow() As Integer
        Get
            Return mCountSoySpecialPow
        End Get
        Set(ByVal Value As Integer)
            mCountSoySpecialPow = Value
        End Set
    End Property
    Public Property CountReadySoySpecial() As Integer
        Get
            Return mCountReadySoySpecial
        End Get
        Set(ByVal Value As Integer)
            mCountReadySoySpecial = Value
        End Set
    End Property


#End Region


#Region " Constructors "

    Public Sub New()
        InitObject()
    End Sub

#End Region

#Region " Class Method Declarations "

    ''' <summary>
    ''' This replaces the base class's InitObject and does not call it, so the inherited strings and
    ''' counts are not reset by that method when this constructor runs. The mapping must be assigned
    ''' before FieldValues.Load, which reads Me.FieldMappings.
    ''' </summary>
    Protected Overrides Sub InitObject()

        'set mapping object
        Me.FieldMappings = Mapping.FormulaComplianceListItemMapping.GetMappings

        FieldValues.Load(Me.FieldMappings)

        mCountMilkSpecialCont = 0
        mCountMilkSpecialPow = 0
        mCountReadyMilkSpecial = 0
        mCountSoySpecialCont = 0
        mCountSoySpecialPow = 0
        mCountReadySoySpecial = 0

    End Sub

#End Region

#Region " Public Methods "

    'implements the abstract method of the base definition
    Public Overrides Sub Verify()
    End Sub


#End Region


End Class

Public Class FormulaComplianceListItems
    Inherits DRALENIA.BPDS.BusinessObjectCollection

#Region " Public Methods "

    Public Overloads ReadOnly Property Item(ByVal index As Integer) As FormulaComplianceListItem
        Get
            ' CType throws InvalidCastException when the stored entry is not a
            ' FormulaComplianceListItem.
            Return CType(MyBase.Item(index), FormulaComplianceListItem)
        End Get
    End Property

#End Region

End Class
