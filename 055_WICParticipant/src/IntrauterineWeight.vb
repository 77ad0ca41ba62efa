' Holds reference rows with a gestation week count, two integer values named for the tenth and
' ninetieth percentiles, and create/modify audit fields, along with a typed collection for sets of
' such rows. In InitObject, IntrauterineWeight takes its column layout from
' IntrauterineWeightMapping, loads FieldValues from that layout, and then resets every backing
' field to zero, an empty string or Date.MinValue.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.Collections
Imports DRALENIA.BPDS.DataAccess

Public Class IntrauterineWeights
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Shadows the base indexer so that callers holding an IntrauterineWeights reference get an
    ''' IntrauterineWeight without casting. CType throws InvalidCastException if the stored item is
    ''' of another type, and code holding the object as BusinessObjectCollection still reaches the
    ''' untyped base indexer.
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As IntrauterineWeight
        Get
            Return CType(MyBase.Item(index), IntrauterineWeight)
        End Get
        Set(ByVal Value As IntrauterineWeight)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class


Public Class IntrauterineWeight
    Inherits BusinessObject

    Private mWeeksOfGestation As Integer
    Private mPercentileTen As Integer
    Private mPercentileNinety As Integer

    Private mCreateUserId As String
    Private mCreatedDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date


    Public Property WeeksOfGestation() As Integer
        Get
            Return mWeeksOfGestation
        End Get
        Set(ByVal Value As Integer)
            mWeeksOfGestation = Value
        End Set
    End Property


    Public Property PercentileTen() As Integer
        Get
            Return mPercentileTen
        End Get
        Set(ByVal Value As Integer)
            mPercentileTen = Value
        End Set
    End Property

    Public Property PercentileNinety() As Integer
        Get
            Return mPercentileNinety
        End Get
        Set(ByVal Value As Integer)
            mPercentileNinety = Value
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

    Public Property CreatedDate() As Date
        Get
            Return mCreatedDate
        End Get
        Set(ByVal Value As Date)
            mCreatedDate = Value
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

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    Public Sub New()
        MyBase.New()
    End Sub

    Protected Overrides Sub InitObject()

        ' FieldMappings is assigned first because the next step passes it to FieldValues.Load.
        FieldMappings = WIC.Participant.Mapping.IntrauterineWeightMapping.GetMappings()


        FieldValues.Load(FieldMappings)

        ' Strings start as "" rather than Nothing, so a new object can be read without null
        ' checks. Dates start at Date.MinValue, so an unset date can be recognised by comparing
        ' with Date.MinValue.
        mWeeksOfGestation = 0
        mPercentileTen = 0
        mPercentileNinety = 0

        mCreateUserId = ""
        mCreatedDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue

    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
