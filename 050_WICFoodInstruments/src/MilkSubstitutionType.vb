' Holds one milk substitution type record: an identifier, a description, audit user and date
' fields, and a QtsConversionFactor, each a read/write property over a private field. The
' constructor runs InitObject, which loads the field mappings into FieldValues and resets every
' field to an empty string, the default date or zero.
Imports System.Data.SqlDbType
Imports DRALENIA.BPDS.Base.BusinessObjectBase


Public Class MilkSubstitutionType
    Inherits DRALENIA.BPDS.BusinessObject

    Private mMilkSubstitutionType As String
    Private mDescription As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mQtsConversionFactor As Decimal

    Public Property MilkSubstitutionTypeId() As String
        Get
            ' MilkSubstitutionTypeId reads and writes mMilkSubstitutionType; the class has no
            ' separate Id field.
            Return mMilkSubstitutionType
        End Get
        Set(ByVal Value As String)
            mMilkSubstitutionType = Value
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

    Public Property QtsConversionFactor() As Decimal
        Get
            ' Assigning to the property name sets the getter's return value, the same as Return.
            QtsConversionFactor = mQtsConversionFactor
        End Get
        Set(ByVal Value As Decimal)
            mQtsConversionFactor = Value
        End Set
    End Property


    Public Sub New()
        MyBase.New()
        ' InitObject runs after the base constructor, so mappings and defaults are set before the
        ' object is used.
        Call InitObject()
    End Sub

    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load, which is given them.
        FieldMappings = WIC.FoodInstruments.Mapping.MilkSubstitutionTypeMapping.GetMappings
        FieldValues.Load(FieldMappings)
        Me.mMilkSubstitutionType = ""
        Me.mDescription = ""
        Me.mCreateUserId = ""
        ' CDate(Nothing) gives the default DateTime (DateTime.MinValue), used here as the unset
        ' date.
        Me.mCreateDate = CDate(Nothing)
        Me.mModifyUserId = ""
        Me.mModifyDate = CDate(Nothing)
        Me.mQtsConversionFactor = CDec(0)

    End Sub

    ''' <summary>
    ''' Empty override, so no field is checked.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub


End Class
