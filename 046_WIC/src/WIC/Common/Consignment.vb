' Holds one consignment record of the BPDS business-object layer: a machine id, starting, ending
' and last-used Decimal ids, and create and modify audit fields, each exposed as a plain get/set
' property. The constructor runs InitObject, which attaches the field mappings from
' ConsignmentMapping, loads FieldValues from them and then resets every backing field.
Imports DRALENIA.BPDS
Imports WIC.Common.Mapping



Namespace WIC.Common
    Public Class Consignment
        Inherits DRALENIA.BPDS.BusinessObject


        Private mMachineId As String
        Private mStartingId As Decimal
        Private mEndingId As Decimal
        Private mLastUsedId As Decimal
        Private mCreateUser As String
        Private mCreateDate As Date
        Private mModifyUser As String
        Private mModifyDate As Date

        Public Property MachineId() As String
            Get
                Return mMachineId
            End Get
            Set(ByVal Value As String)
                mMachineId = Value
            End Set
        End Property

        Public Property StartingId() As Decimal
            Get
                Return mStartingId
            End Get
            Set(ByVal Value As Decimal)
                mStartingId = Value
            End Set
        End Property

        Public Property EndingId() As Decimal
            Get
                Return mEndingId
            End Get
            Set(ByVal Value As Decimal)
                mEndingId = Value
            End Set
        End Property

        Public Property LastUsedId() As Decimal
            Get
                Return mLastUsedId
            End Get
            Set(ByVal Value As Decimal)
                mLastUsedId = Value
            End Set
        End Property

        Public Property CreateUser() As String
            Get
                Return mCreateUser
            End Get
            Set(ByVal Value As String)
                mCreateUser = Value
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

        Public Property ModifyUser() As String
            Get
                Return mModifyUser
            End Get
            Set(ByVal Value As String)
                mModifyUser = Value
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

        ''' <summary>
        ''' InitObject is called explicitly after the base constructor, so every new instance starts
        ''' with its mappings loaded and its fields reset.
        ''' </summary>
        Public Sub New()
            MyBase.New()
            InitObject()
        End Sub

        Protected Overrides Sub InitObject()
            ' FieldMappings must be set first because the Load call reads it back through
            ' Me.FieldMappings.
            MyBase.FieldMappings = ConsignmentMapping.GetMappings

            MyBase.FieldValues.Load(Me.FieldMappings)

            ' Strings start empty. Assigning Nothing gives the Decimal fields 0 and the Date
            ' fields Date.MinValue.
            mMachineId = ""
            mStartingId = Nothing
            mEndingId = Nothing
            mLastUsedId = Nothing
            mCreateUser = ""
            mCreateDate = Nothing
            mModifyUser = ""
            mModifyDate = Nothing
        End Sub

        ''' <summary>
        ''' Verify is empty, so no field value is rejected here.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

    End Class

End Namespace
