' Holds one row of the master calendar list: an agency and clinic with their names, a date and a
' holiday description. InitObject loads the field mappings from MasterCalendarListItemMapping and
' then resets every backing field. MasterCalendarListItems exposes the base collection through a
' typed indexer.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base


Namespace WIC.Calendar
    Public Class MasterCalendarListItem
        Inherits BusinessObject

#Region "Fields"
        Private mAgencyId As String
        Private mClinicId As String
        Private mDate As DateTime
        Private mHolidayDescription As String
        Private mClinicName As String
        Private mAgencyName As String
#End Region

#Region "Properties"
        Public Property ClinicName() As String
            Get
                Return mClinicName
            End Get
            Set(ByVal value As String)
                mClinicName = value
            End Set
        End Property

        Public Property AgencyName() As String
            Get
                Return mAgencyName
            End Get
            Set(ByVal value As String)
                mAgencyName = value
            End Set
        End Property

        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal value As String)
                mAgencyId = value
            End Set
        End Property

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal value As String)
                mClinicId = value
            End Set
        End Property

        Public Property [Date]() As DateTime
            Get
                Return mDate
            End Get
            Set(ByVal value As DateTime)
                mDate = value
            End Set
        End Property

        Public Property HolidayDescription() As String
            Get
                Return mHolidayDescription
            End Get
            Set(ByVal value As String)
                mHolidayDescription = value
            End Set
        End Property

#End Region

#Region "Construction"
        Public Sub New()
            InitObject()
        End Sub

        ''' <summary>
        ''' Runs from the constructor. The mappings must be assigned before FieldValues.Load, which
        ''' reads them, and the backing fields are reset afterwards to empty strings and a minimum
        ''' date.
        ''' </summary>
        Protected Overrides Sub InitObject()
            FieldMappings = Mapping.MasterCalendarListItemMapping.GetMappings()
            FieldValues.Load(FieldMappings)

            mAgencyId = ""
            mClinicId = ""
            ' DateTime cannot be Nothing, so DateTime.MinValue is the only value here that marks a
            ' date as not yet set.
            mDate = DateTime.MinValue
            mHolidayDescription = ""
            mClinicName = ""
            mAgencyName = ""
        End Sub
#End Region

#Region "Methods"
        ''' <summary>
        ''' No validation rules are applied, so Verify accepts any combination of values.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub
#End Region


    End Class

    Public Class MasterCalendarListItems
        Inherits BusinessObjectCollection

        ''' <summary>
        ''' Casts the stored element to MasterCalendarListItem; an element of another type at that
        ''' index raises InvalidCastException.
        ''' </summary>
        Default Public Overloads ReadOnly Property Item(ByVal index As Integer) As MasterCalendarListItem
            Get
                Return CType(MyBase.Item(index), MasterCalendarListItem)
            End Get

        End Property
    End Class

End Namespace
