' Holds one business date for an agency clinic, with a note and create and modify audit fields.
' The constructor runs InitObject, which loads the base field mappings and values from
' BusinessDayMapping and resets every field. Verify adds no checks.
Option Strict On
Option Explicit On
Imports WIC.Calendar.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar
    Public Class BusinessDay
        Inherits BusinessObject
        ''' <summary>
        ''' Name strings matching the AgencyId, ClinicId and BusinessDate properties, so code can
        ''' refer to those properties by name.
        ''' </summary>
        Public Const AgencyIdPropertyName As String = "AgencyId"
        Public Const ClinicIdPropertyName As String = "ClinicId"
        Public Const BusinessDatePropertyName As String = "BusinessDate"

        Private mAgencyId As String
        Private mClinicId As String
        Private mBusinessDate As Date
        Private mNoteText As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date


        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal Value As String)
                mClinicId = Value
            End Set
        End Property

        Public Property BusinessDate() As Date
            Get
                Return mBusinessDate
            End Get
            Set(ByVal Value As Date)
                mBusinessDate = Value
            End Set
        End Property

        Public Property NoteText() As String
            Get
                Return mNoteText
            End Get
            Set(ByVal Value As String)
                mNoteText = Value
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

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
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
            InitObject()
        End Sub

        Protected Overrides Sub InitObject()
            ' The mappings must be assigned before FieldValues.Load, which is built from them.
            MyBase.FieldMappings = BusinessDayMapping.GetMappings
            MyBase.FieldValues.Load(MyBase.FieldMappings)
            mAgencyId = ""
            mClinicId = ""
            ' Assigning Nothing to a Date yields Date.MinValue, so an unset date reads as 1
            ' January of year 1 rather than as null.
            mBusinessDate = Nothing
            mNoteText = ""
            mCreateUserId = ""
            mCreateDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing
        End Sub

        ''' <summary>
        ''' Performs no validation, so verifying a business day never fails here.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub
    End Class
End Namespace
