' Holds one entry of a clinic detail calendar: a record id, agency and clinic ids and names, the
' class date and a year-month string, start and end times as text, and the class type and topic.
' The constructor calls InitObject, which loads ClinicDetailCalendarListItemMapping into
' FieldValues and resets each field to an empty string, 0 or Date.MinValue. Verify adds no checks.
Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports RALRIVEL.Calendar.Mapping


Namespace WIC.Calendar

    Public Class ClinicDetailCalendarListItem : Inherits BusinessObject

#Region "Public Properties"

        ''' <summary>
        ''' RecId is a String, not a number, and starts empty.
        ''' </summary>
        Private mRecId As String
        Public Property RecId() As String
            Get
                Return mRecId
            End Get
            Set(ByVal Value As String)
                mRecId = Value
            End Set
        End Property

        Private mClinicName As String
        Public Property ClinicName() As String
            Get
                Return mClinicName
            End Get
            Set(ByVal Value As String)
                mClinicName = Value
            End Set
        End Property

        Private mAgencyName As String
        Public Property AgencyName() As String
            Get
                Return mAgencyName
            End Get
            Set(ByVal Value As String)
                mAgencyName = Value
            End Set
        End Property

        Private mAgencyId As String
        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property


        Private mClinicId As String
        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property


        ''' <summary>
        ''' ClassDate starts at Date.MinValue, which marks a date not yet set.
        ''' </summary>
        Private mClassDate As Date = Date.MinValue
        Public Property ClassDate() As Date
            Get
                Return mClassDate
            End Get
            Set(ByVal Value As Date)
                mClassDate = Value
            End Set
        End Property


        ''' <summary>
        ''' ClassYrMth is held as text apart from ClassDate; nothing here derives it, so the two
        ''' must be kept in step by whoever sets them.
        ''' </summary>
        Private mClassYrMth As String
        Public Property ClassYrMth() As String
            Get
                Return mClassYrMth
            End Get
            Set(ByVal Value As String)
                mClassYrMth = Value
            End Set
        End Property


        ''' <summary>
        ''' StartTime and EndTime are plain strings with no parsing here, so any comparison of them
        ''' needs a conversion to a time first.
        ''' </summary>
        Private mStartTime As String
        Public Property StartTime() As String
            Get
                Return mStartTime
            End Get
            Set(ByVal Value As String)
                mStartTime = Value
            End Set
        End Property


        Private mEndTime As String
        Public Property EndTime() As String
            Get
                Return mEndTime
            End Get
            Set(ByVal Value As String)
                mEndTime = Value
            End Set
        End Property


        Private mClassTypeId As Int32
        Public Property ClassTypeId() As Int32
            Get
                Return mClassTypeId
            End Get
            Set(ByVal Value As Int32)
                mClassTypeId = Value
            End Set
        End Property


        Private mTopic As String
        Public Property Topic() As String
            Get
                Return mTopic
            End Get
            Set(ByVal Value As String)
                mTopic = Value
            End Set
        End Property

#End Region


#Region "Constructor"

        ''' <summary>
        ''' InitObject runs right after the base constructor, so mappings and defaults are in place
        ''' before the object is returned.
        ''' </summary>
        Public Sub New()

            MyBase.New()
            InitObject()

        End Sub

#End Region


#Region "Initialization of Local Fields and Property Bag"

        ''' <summary>
        ''' FieldMappings must be assigned before FieldValues.Load reads them. The resets that
        ''' follow clear any values left from earlier use.
        ''' </summary>
        Protected Overrides Sub InitObject()

            FieldMappings = ClinicDetailCalendarListItemMapping.GetMappings

            Me.FieldValues.Load(FieldMappings)

            mRecId = ""
            mAgencyId = ""
            mClinicId = ""
            mClassDate = Date.MinValue
            mClassYrMth = ""
            mStartTime = ""
            mEndTime = ""
            mClassTypeId = 0
            mTopic = ""
            mClinicName = ""
            mAgencyName = ""

        End Sub

#End Region

#Region "Public Miscellaneous Functions"

        ''' <summary>
        ''' Empty override: no validation.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

#End Region


#Region "Data Methods"

#End Region

    End Class


End Namespace
