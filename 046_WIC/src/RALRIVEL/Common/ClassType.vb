' Business object holding one class-type record as plain properties, together with ClassTypes, a
' collection whose indexer returns typed ClassType items. InitObject loads the field mappings from
' ClassTypeMapping, builds FieldValues from them and resets every backing field to its default.
Imports System
Imports System.Data.SqlTypes

Namespace WIC.Common
    Public Class ClassType
        Inherits DRALENIA.BPDS.BusinessObject

#Region " Public Fields "


        ' local copy
        Private mClassTypeId As Integer

        Public Property ClassTypeId() As Integer
            Get
                Return mClassTypeId
            End Get
            Set(ByVal Value As Integer)
                mClassTypeId = Value
            End Set
        End Property

        ' local copy
        Private mAgencyId As String

        ''' <summary>
        ''' InitObject sets this, like the other String properties, to an empty string rather than
        ''' Nothing.
        ''' </summary>
        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal Value As String)
                mAgencyId = Value
            End Set
        End Property

        ' local copy
        Private mTopic As String

        Public Property Topic() As String
            Get
                Return mTopic
            End Get
            Set(ByVal Value As String)
                mTopic = Value
            End Set
        End Property

        ' local copy
        Private mShortDescription As String

        Public Property ShortDescription() As String
            Get
                Return mShortDescription
            End Get
            Set(ByVal Value As String)
                mShortDescription = Value
            End Set
        End Property

        ' local copy
        Private mClassLevel As String

        Public Property ClassLevel() As String
            Get
                Return mClassLevel
            End Get
            Set(ByVal Value As String)
                mClassLevel = Value
            End Set
        End Property

        ' local copy
        Private mNoDelete As String

        Public Property NoDelete() As String
            Get
                Return mNoDelete
            End Get
            Set(ByVal Value As String)
                mNoDelete = Value
            End Set
        End Property

        ' local copy
        Private mCreateUserId As String

        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal Value As String)
                mCreateUserId = Value
            End Set
        End Property

        ' local copy
        Private mCreateDate As Date

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property

        ' local copy
        Private mModifyUserId As String

        Public Property ModifyUserId() As String
            Get
                Return mModifyUserId
            End Get
            Set(ByVal Value As String)
                mModifyUserId = Value
            End Set
        End Property

        ' local copy
        Private mModifyDate As Date

        Public Property ModifyDate() As Date
            Get
                Return mModifyDate
            End Get
            Set(ByVal Value As Date)
                mModifyDate = Value
            End Set
        End Property

        ' local copy
        Private mClassReminderInterval As Integer

        ''' <summary>
        ''' InitObject gives this a default of 7, the only non-empty default; the setter enforces no
        ''' range.
        ''' </summary>
        Public Property ClassReminderInterval() As Integer
            Get
                Return mClassReminderInterval
            End Get
            Set(ByVal Value As Integer)
                mClassReminderInterval = Value
            End Set
        End Property

#End Region

        ''' <summary>
        ''' The mappings must be assigned before FieldValues.Load, which builds its entries from
        ''' them. Each backing field is then reset, so calling this again discards property values
        ''' already set.
        ''' </summary>
        Protected Overrides Sub InitObject()
            MyBase.FieldMappings = WIC.Common.Mapping.ClassTypeMapping.GetMappings()
            MyBase.FieldValues.Load(MyBase.FieldMappings)

            mClassTypeId = 0

            mAgencyId = ""

            mTopic = ""

            mShortDescription = ""

            mClassLevel = ""

            mNoDelete = ""

            mCreateUserId = ""

            ' Assigning Nothing to a Date stores Date.MinValue, not a null, so CreateDate and
            ' ModifyDate hold that value until they are set.
            mCreateDate = Nothing

            mModifyUserId = ""

            mModifyDate = Nothing

            mClassReminderInterval = 7

        End Sub


        ''' <summary>
        ''' Left empty, so Verify never rejects a ClassType.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

        Public Sub New()
            MyBase.New()
        End Sub
    End Class
    ''' <summary>
    ''' Typed view over the base collection; only the indexer is replaced, so other base members
    ''' still work with untyped items.
    ''' </summary>
    Public Class ClassTypes
        Inherits DRALENIA.BPDS.BusinessObjectCollection
        ''' <summary>
        ''' This shadows rather than overrides, so code holding the collection as
        ''' BusinessObjectCollection uses the base indexer. CType throws InvalidCastException if the
        ''' stored item is not a ClassType.
        ''' </summary>
        Default Public Shadows Property Item(ByVal index As Integer) As ClassType
            Get
                Return CType(MyBase.Item(index), ClassType)
            End Get
            Set(ByVal Value As ClassType)
                MyBase.Item(index) = Value
            End Set
        End Property
    End Class
End Namespace
