' Holds one row of a participant issued-FI listing as eighteen integer counters, CLCount1 to
' CLCount18, on top of whatever CaseloadAssignedBase supplies. The counters have no names beyond
' their position, so what each one counts is set entirely by the mapping and by the code that
' fills the row. Keep the numbering stable, since code reading CLCount5 gets whatever was stored
' in slot five. The constructor runs the overridden InitObject, which binds the field mappings to
' FieldValues and then zeroes every counter, and ParticipantIssuedFIListItems hands these rows
' back by index.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Business class for the listing of ParticipantIssuedFIS.
''' </summary>
Public Class ParticipantIssuedFIListItem
    Inherits CaseloadAssignedBase

#Region " Private Members "
    ''' <summary>
    ''' Eighteen positional counters stored as Integer. Each is independent, no total is kept here,
    ''' and each starts at zero.
    ''' </summary>
    Private mCLCount1 As Integer
    Private mCLCount2 As Integer
    Private mCLCount3 As Integer
    Private mCLCount4 As Integer
    Private mCLCount5 As Integer
    Private mCLCount6 As Integer
    Private mCLCount7 As Integer
    Private mCLCount8 As Integer
    Private mCLCount9 As Integer
    Private mCLCount10 As Integer
    Private mCLCount11 As Integer
    Private mCLCount12 As Integer
    Private mCLCount13 As Integer
    Private mCLCount14 As Integer
    Private mCLCount15 As Integer
    Private mCLCount16 As Integer
    Private mCLCount17 As Integer
    Private mCLCount18 As Integer

#End Region

#Region " Public Properties "
    ''' <summary>
    ''' Every CLCount property is a plain pass-through to its field with no range check, so any
    ''' Integer set here, negative or not, is returned unchanged.
    ''' </summary>
    Public Property CLCount1() As Integer
        Get
            Return mCLCount1
        End Get
        Set(ByVal Value As Integer)
            mCLCount1 = Value
        End Set
    End Property

    Public Property CLCount2() As Integer
        Get
            Return mCLCount2
        End Get
        Set(ByVal Value As Integer)
            mCLCount2 = Value
        End Set
    End Property

    Public Property CLCount3() As Integer
        Get
            Return mCLCount3
        End Get
        Set(ByVal Value As Integer)
            mCLCount3 = Value
        End Set
    End Property

    Public Property CLCount4() As Integer
        Get
            Return mCLCount4
        End Get
        Set(ByVal Value As Integer)
            mCLCount4 = Value
        End Set
    End Property

    Public Property CLCount5() As Integer
        Get
            Return mCLCount5
        End Get
        Set(ByVal Value As Integer)
            mCLCount5 = Value
        End Set
    End Property

    Public Property CLCount6() As Integer
        Get
            Return mCLCount6
        End Get
        Set(ByVal Value As Integer)
            mCLCount6 = Value
        End Set
    End Property

    Public Property CLCount7() As Integer
        Get
            Return mCLCount7
        End Get
        Set(ByVal Value As Integer)
            mCLCount7 = Value
        End Set
    End Property

    Public Property CLCount8() As Integer
        Get
            Return mCLCount8
        End Get
        Set(ByVal Value As Integer)
            mCLCount8 = Value
        End Set
    End Property

    Public Property CLCount9() As Integer
        Get
            Return mCLCount9
        End Get
        Set(ByVal Value As Integer)
            mCLCount9 = Value
        End Set
    End Property

    Public Property CLCount10() As Integer
        Get
            Return mCLCount10
        End Get
        Set(ByVal Value As Integer)
            mCLCount10 = Value
        End Set
    End Property

    Public Property CLCount11() As Integer
        Get
            Return mCLCount11
        End Get
        Set(ByVal Value As Integer)
            mCLCount11 = Value
        End Set
    End Property

    Public Property CLCount12() As Integer
        Get
            Return mCLCount12
        End Get
        Set(ByVal Value As Integer)
            mCLCount12 = Value
        End Set
    End Property

    Public Property CLCount13() As Integer
        Get
            Return mCLCount13
        End Get
        Set(ByVal Value As Integer)
            mCLCount13 = Value
        End Set
    End Property


    Public Property CLCount14() As Integer
        Get
            Return mCLCount14
        End Get
        Set(ByVal Value As Integer)
            mCLCount14 = Value
        End Set
    End Property


    Public Property CLCount15() As Integer
        Get
            Return mCLCount15
        End Get
        Set(ByVal Value As Integer)
            mCLCount15 = Value
        End Set
    End Property
    Public Property CLCount16() As Integer
        Get
            Return mCLCount16
        End Get
        Set(ByVal Value As Integer)
            mCLCount16 = Value
        End Set
    End Property

    Public Property CLCount17() As Integer
        Get
            Return mCLCount17
        End Get
        Set(ByVal Value As Integer)
            mCLCount17 = Value
        End Set
    End Property

    Public Property CLCount18() As Integer
        Get
            Return mCLCount18
        End Get
        Set(ByVal Value As Integer)
            mCLCount18 = Value
        End Set
    End Property
#End Region

#Region " Constructors "
    ''' <summary>
    ''' Creates a new ParticipantIssuedFIList.
    ''' </summary>
    Public Sub New()
        ' Runs the override below rather than the base version, so the item gets this class's
        ' mappings and zeroed counters at construction.
        InitObject()
    End Sub
#End Region

#Region " Public Overloaded "
    ''' <summary>
    ''' Sets the object's properties to their 
    ''' default values.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues.Load, which takes them to build the field
        ' values. Reversing the two lines would pass the earlier value of FieldMappings to Load.
        FieldMappings = Mapping.ParticipantIssuedFIListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)

        ' All eighteen counters are reset to zero. This override does not call MyBase.InitObject,
        ' so any defaults the CaseloadAssignedBase version would set are not applied from here.
        mCLCount1 = 0
        mCLCount2 = 0
        mCLCount3 = 0
        mCLCount4 = 0
        mCLCount5 = 0
        mCLCount6 = 0
        mCLCount7 = 0
        mCLCount8 = 0
        mCLCount9 = 0
        mCLCount10 = 0
        mCLCount11 = 0
        mCLCount12 = 0
        mCLCount13 = 0
        mCLCount14 = 0
        mCLCount15 = 0
        mCLCount16 = 0
        mCLCount17 = 0
        mCLCount18 = 0
    End Sub 'InitObject
    ''' <summary>
    ''' Empty, so every combination of counter values passes.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
