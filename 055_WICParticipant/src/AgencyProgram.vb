Option Explicit On 

Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataMapping


''' <summary>
''' Typed indexer over the base collection. Reading an item of another type throws
''' InvalidCastException.
''' </summary>
Public Class AgencyPrograms
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As AgencyProgram
        Get
            Return CType(MyBase.Item(index), AgencyProgram)
        End Get
        Set(ByVal Value As AgencyProgram)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class

''' <summary>
''' There is no getByPk for this class. If it is needed this class will need to include agencyId.
''' </summary>
''' <remarks></remarks>
Public Class AgencyProgram
    Inherits ReferralProgram

    Private mStateProgramId As Integer
    Private mSortValue As Integer
    Private mIsActive As Boolean

#Region "Property Procedures"

    Public Property StateProgramId() As Integer
        Get
            StateProgramId = mStateProgramId
        End Get
        Set(ByVal Value As Integer)
            mStateProgramId = Value
        End Set
    End Property

    Public Property SortValue() As Integer
        Get
            SortValue = mSortValue
        End Get
        Set(ByVal Value As Integer)
            mSortValue = Value
        End Set
    End Property

    ''' <summary>
    ''' Overloads with the same signature hides the ReferralProgram IsActive. Through a
    ''' ReferralProgram reference the base property is read instead.
    ''' </summary>
    Public Overloads Property IsActive() As Boolean
        Get
            IsActive = mIsActive
        End Get
        Set(ByVal Value As Boolean)
            mIsActive = Value
        End Set
    End Property

#End Region

    ''' <summary>
    '''  Empty Constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Calls InitObject directly so mappings and defaults are in place when construction
        ' ends.
        InitObject()
    End Sub

#Region " Methods "
    Protected Overrides Sub InitObject()
        ' Define mappings between object members and fields
        FieldMappings = Mapping.AgencyProgramMapping.GetMappings
        ' Populate the FieldValues property with the default values of the fields
        FieldValues.Load(FieldMappings)


        mStateProgramId = 0
        mSortValue = 0
        mIsActive = False
        ' mModifyUserId is inherited from ReferralProgram and is cleared here along with this
        ' class's own fields.
        mModifyUserId = ""
    End Sub


    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
