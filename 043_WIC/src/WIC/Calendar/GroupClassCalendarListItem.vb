' Holds one row of group-class calendar data: agency and clinic ids with their descriptive text,
' class date and time, resource name and topic. Each value sits in a private backing field behind
' a plain read/write property. The constructor runs InitObject, which attaches the
' GroupClassCalendarListItemMapping field set, loads field values from it, and then resets every
' field to an empty string or Date.MinValue. GroupClassCalendarListItems returns these objects by
' index.
#Region " Imports "

Imports WIC.Calendar.Mapping

#End Region

Namespace WIC.Calendar

    ''' -----------------------------------------------------------------------------
    ''' <summary>
    '''     Data for populating the calendar for class clinic
    ''' </summary>
    ''' -----------------------------------------------------------------------------
    Public Class GroupClassCalendarListItem
        Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "

#End Region

#Region " Public Properties "

        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property
        Private mAgencyId As String

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property
        Private mClinicId As String

        Public Property AgencyInfo() As String
            Get
                Return mAgencyInfo
            End Get
            Set(ByVal Value As String)
                mAgencyInfo = Value
            End Set
        End Property
        Private mAgencyInfo As String

        Public Property ClinicInfo() As String
            Get
                Return mClinicInfo
            End Get
            Set(ByVal Value As String)
                mClinicInfo = Value
            End Set
        End Property
        Private mClinicInfo As String

        ''' <summary>
        ''' Holds a Date rather than a string, so an unset class date reads as Date.MinValue and not
        ''' as an empty value.
        ''' </summary>
        Public Property ClassDate() As Date
            Get
                Return mClassDate
            End Get
            Set(ByVal Value As Date)
                mClassDate = Value
            End Set
        End Property
        Private mClassDate As Date

        Public Property ClassTime() As String
            Get
                Return mClassTime
            End Get
            Set(ByVal Value As String)
                mClassTime = Value
            End Set
        End Property
        Private mClassTime As String

        Public Property ResourceName() As String
            Get
                Return mResourceName
            End Get
            Set(ByVal Value As String)
                mResourceName = Value
            End Set
        End Property
        Private mResourceName As String

        Public Property Topic() As String
            Get
                Return mTopic
            End Get
            Set(ByVal value As String)
                mTopic = value
            End Set
        End Property
        Private mTopic As String


#End Region

#Region " Constructors "

        Public Sub New()
            InitObject()
        End Sub

#End Region

        ''' <summary>
        ''' FieldMappings must be assigned before fieldValues.Load, because Load is passed that same
        ''' set. With the two lines swapped, Load would receive the earlier value, which may be
        ''' unset. The resets that follow make every string property return "" instead of Nothing
        ''' until a value is assigned.
        ''' </summary>
        Protected Overrides Sub InitObject()
            MyBase.FieldMappings = GroupClassCalendarListItemMapping.GetMappings
            fieldValues.Load(MyBase.FieldMappings)
            mAgencyId = ""
            mClinicId = ""
            mAgencyInfo = ""
            mClinicInfo = ""
            mClassDate = Date.MinValue
            mClassTime = ""
            mResourceName = ""
            mTopic = ""
        End Sub

#Region " Methods "

        ''' <summary>
        ''' Overrides the base validation hook with no checks. It returns at once, so every
        ''' combination of property values passes.
        ''' </summary>
        Public Overrides Sub Verify()
            Return
        End Sub

#End Region


    End Class

End Namespace
