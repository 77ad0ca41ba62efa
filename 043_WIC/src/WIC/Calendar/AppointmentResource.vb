' Holds the values of one agency resource as typed fields behind plain properties, on top of the
' BusinessObject base. InitObject attaches the field mappings from AppointmentResourceMapping,
' loads the base FieldValues from them, and then resets every typed field to an empty default. The
' constructor calls only MyBase.New, so InitObject runs here only if the base class invokes it.
' Verify has no body, so the object accepts any combination of values, including an empty Name or
' AgencyId.
Option Strict On
Option Explicit On
Imports WIC.Calendar.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess

Namespace WIC.Calendar
    ''' <summary>
    ''' One schedulable resource of an agency, mapped through AppointmentResourceMapping.
    ''' </summary>
    Public Class AppointmentResource
        Inherits BusinessObject
        ''' <summary>
        ''' These constants spell the names of the AgencyId and SortOrder properties, so code that
        ''' refers to those properties by string stays matched to them; renaming either property
        ''' means changing its constant too.
        ''' </summary>
        Public Const AgencyIdPropertyName As String = "AgencyId"
        Public Const SortOrderPropertyName As String = "SortOrder"

        Private mAppointmentResourceId As Integer
        Private mAgencyId As String
        Private mName As String
        Private mResourceLevelCode As String
        Private mIsAppointmentsViewable As Boolean
        Private mIsNoDelete As Boolean
        Private mCreateUserId As String
        ''' <summary>
        ''' Backs the CreateDate property, even though the field name is spelled differently.
        ''' </summary>
        Private mCreatedDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
        Private mActive As Boolean
        Private mSortOrder As Integer


        Public Property AppointmentResourceId() As Integer
            Get
                Return mAppointmentResourceId
            End Get
            Set(ByVal Value As Integer)
                mAppointmentResourceId = Value
            End Set
        End Property

        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        Public Property Name() As String
            Get
                Return mName
            End Get
            Set(ByVal Value As String)
                mName = Value
            End Set
        End Property

        Public Property ResourceLevelCode() As String
            Get
                Return mResourceLevelCode
            End Get
            Set(ByVal Value As String)
                mResourceLevelCode = Value
            End Set
        End Property

        Public Property IsAppointmentsViewable() As Boolean
            Get
                Return mIsAppointmentsViewable
            End Get
            Set(ByVal Value As Boolean)
                mIsAppointmentsViewable = Value
            End Set
        End Property

        Public Property IsNoDelete() As Boolean
            Get
                Return mIsNoDelete
            End Get
            Set(ByVal Value As Boolean)
                mIsNoDelete = Value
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

        Public Property Active() As Boolean
            Get
                Return mActive
            End Get
            Set(ByVal Value As Boolean)
                mActive = Value
            End Set
        End Property

        Public Property SortOrder() As Integer
            Get
                Return mSortOrder
            End Get
            Set(ByVal Value As Integer)
                mSortOrder = Value
            End Set
        End Property

        Public Sub New()
            MyBase.New()
        End Sub

        ''' <summary>
        ''' Loads the field mappings before resetting the fields. Date fields set to Nothing hold
        ''' Date.MinValue, not a null, so "unset" checks must compare against that.
        ''' </summary>
        Protected Overrides Sub InitObject()
            ' The mappings must be assigned before FieldValues.Load, because Load is given
            ' FieldMappings; swapping the two lines would load from whatever mappings were held
            ' before.
            MyBase.FieldMappings = AppointmentResourceMapping.GetMappings
            MyBase.FieldValues.Load(MyBase.FieldMappings)
            ' From here on each typed field goes back to 0, an empty string or False, so after
            ' this call no field keeps an earlier value.
            mAppointmentResourceId = 0
            mAgencyId = ""
            mName = ""
            mResourceLevelCode = ""
            mIsAppointmentsViewable = False
            mIsNoDelete = False
            mCreateUserId = ""
            mCreatedDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing
            ' Active starts as False, so a freshly initialised resource reads as inactive until a
            ' caller sets it to True.
            mActive = False
            ' A SortOrder of 0 means every new resource shares the same order value until one is
            ' assigned.
            mSortOrder = 0
        End Sub

        ''' <summary>
        ''' Performs no checks, so any values are accepted.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub
    End Class
End Namespace
