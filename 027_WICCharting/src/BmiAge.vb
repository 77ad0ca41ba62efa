' Holds one record of reference values for a gender and an age in months: the M, L and S values
' and ten percentile values, all stored as Doubles. The properties only read and write their
' backing fields, with no checks or derived values. InitObject ties the object to the field
' mappings from BmiAgeMapping, loads the field values from them and then zeroes the stored
' numbers. Verify adds no checks. BmiAges gives typed, indexed access to a collection of these
' records.
Imports DRALENIA.BPDS

Public Class BmiAge
  Inherits BusinessObject


#Region " Properties "
  Private mGender As Integer
  Public Property Gender() As Integer
    Get
      Return mGender
    End Get
    Set(ByVal Value As Integer)
      mGender = Value
    End Set
  End Property

  ''' <summary>
  ''' Stored as a Double, so the age may include a fraction of a month.
  ''' </summary>
  Private mAgeMonths As Double
  Public Property AgeMonths() As Double
    Get
      Return mAgeMonths
    End Get
    Set(ByVal Value As Double)
      mAgeMonths = Value
    End Set
  End Property

  Private mM As Double
  Public Property M() As Double
    Get
      Return mM
    End Get
    Set(ByVal Value As Double)
      mM = Value
    End Set
  End Property

  Private mL As Double
  Public Property L() As Double
    Get
      Return mL
    End Get
    Set(ByVal Value As Double)
      mL = Value
    End Set
  End Property

  Private mS As Double
  Public Property S() As Double
    Get
      Return mS
    End Get
    Set(ByVal Value As Double)
      mS = Value
    End Set
  End Property

  ''' <summary>
  ''' Nothing in this class computes any percentile from M, L, S or age; each value is only what a
  ''' caller or loader assigns.
  ''' </summary>
  Private mPercentile3 As Double
  Public Property Percentile3() As Double
    Get
      Return mPercentile3
    End Get
    Set(ByVal Value As Double)
      mPercentile3 = Value
    End Set
  End Property
  Private mPercentile5 As Double
  Public Property Percentile5() As Double
    Get
      Return mPercentile5
    End Get
    Set(ByVal Value As Double)
      mPercentile5 = Value
    End Set
  End Property
  Private mPercentile10 As Double
  Public Property Percentile10() As Double
    Get
      Return mPercentile10
    End Get
    Set(ByVal Value As Double)
      mPercentile10 = Value
    End Set
  End Property
  Private mPercentile25 As Double
  Public Property Percentile25() As Double
    Get
      Return mPercentile25
    End Get
    Set(ByVal Value As Double)
      mPercentile25 = Value
    End Set
  End Property
  Private mPercentile50 As Double
  Public Property Percentile50() As Double
    Get
      Return mPercentile50
    End Get
    Set(ByVal Value As Double)
      mPercentile50 = Value
    End Set
  End Property
  Private mPercentile75 As Double
  Public Property Percentile75() As Double
    Get
      Return mPercentile75
    End Get
    Set(ByVal Value As Double)
      mPercentile75 = Value
    End Set
  End Property
  Private mPercentile85 As Double
  Public Property Percentile85() As Double
    Get
      Return mPercentile85
    End Get
    Set(ByVal Value As Double)
      mPercentile85 = Value
    End Set
  End Property
  Private mPercentile90 As Double
  Public Property Percentile90() As Double
    Get
      Return mPercentile90
    End Get
    Set(ByVal Value As Double)
      mPercentile90 = Value
    End Set
  End Property
  Private mPercentile95 As Double
  Public Property Percentile95() As Double
    Get
      Return mPercentile95
    End Get
    Set(ByVal Value As Double)
      mPercentile95 = Value
    End Set
  End Property
  Private mPercentile97 As Double
  Public Property Percentile97() As Double
    Get
      Return mPercentile97
    End Get
    Set(ByVal Value As Double)
      mPercentile97 = Value
    End Set
  End Property


#End Region '  Properties

#Region " Construction "


  ''' <summary>
  ''' Sets up a new object. It binds the field mappings, loads values through them, then resets the
  ''' numeric properties to a known zero state.
  ''' </summary>
  Protected Overrides Sub InitObject()
    ' FieldMappings must be assigned before FieldValues.Load, because Load is passed these
    ' mappings to build the field values.
    Me.FieldMappings = Mapping.BmiAgeMapping.GetMappings
    FieldValues.Load(FieldMappings)

    ' These resets run after the load, so a new object starts with zeros here, whatever the load
    ' left in these properties.
    Gender = 0
    M = 0
    L = 0
    S = 0
    Percentile3 = 0
    Percentile5 = 0
    Percentile10 = 0
    Percentile25 = 0
    Percentile50 = 0
    Percentile75 = 0
    Percentile85 = 0
    Percentile90 = 0
    Percentile95 = 0
    Percentile97 = 0
  End Sub
#End Region

#Region " Methods "
  ''' <summary>
  ''' An empty override that never calls MyBase.Verify, so verifying this object runs no checks at
  ''' all.
  ''' </summary>
  Public Overrides Sub Verify()
  End Sub
#End Region


End Class
