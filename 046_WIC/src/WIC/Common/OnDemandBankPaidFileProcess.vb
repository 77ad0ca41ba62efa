' Defines a serializable business object holding an integer ID, an access time and user, and
' create/modify audit stamps, plus a typed collection of such objects. The constructor calls
' InitObject, which loads field mappings from OnDemandBankPaidFileProcessMapping into the base
' class's FieldValues and then resets every field. This puts the mappings in place before the base
' class works with the object.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common.Mapping

Namespace WIC.Common
    <Serializable()> _
    Public Class OnDemandBankPaidFileProcess
        Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "
        ''' <summary>
        ''' Backing fields; InitObject sets them to 0, empty strings or Date.MinValue rather than
        ''' leaving the string fields Nothing.
        ''' </summary>
        Private mOnDemandBankPaidFileProcessID As Integer
        Private mAccessDateTime As Date
        Private mAccessUserID As String
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date
#End Region

#Region " Properties "

        Public Property OnDemandBankPaidFileProcessID() As Integer
            Get
                Return mOnDemandBankPaidFileProcessID
            End Get
            Set(ByVal Value As Integer)
                mOnDemandBankPaidFileProcessID = Value
            End Set
        End Property
        Public Property AccessDateTime() As Date
            Get
                Return mAccessDateTime
            End Get
            Set(ByVal Value As Date)
                mAccessDateTime = Value
            End Set
        End Property
        Public Property AccessUserID() As String
            Get
                Return mAccessUserID
            End Get
            Set(ByVal Value As String)
                mAccessUserID = Value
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

#End Region

#Region " Constructors "

        Public Sub New()
            'Set the Field Mappings
            InitObject()
        End Sub
#End Region

#Region " Overrides "

        Protected Overrides Sub InitObject()

            'Load the Field Mappings, this is req for all CRUD methods to work properly.
            FieldMappings = OnDemandBankPaidFileProcessMapping.GetMappings()
            ' FieldMappings is assigned first because it is the value passed to Load here.
            FieldValues.Load(FieldMappings)

            ' Assigning Nothing to Integer and Date fields stores 0 and Date.MinValue, not a null.
            mOnDemandBankPaidFileProcessID = Nothing
            mAccessDateTime = Nothing
            mAccessUserID = ""
            mCreateUserId = ""
            mCreateDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing

        End Sub

        ''' <summary>
        ''' Adds no checks of its own, so any combination of property values passes verification.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

#End Region

    End Class

    ''' <summary>
    ''' Typed collection over the base BusinessObjectCollection, exposing stored items as
    ''' OnDemandBankPaidFileProcess.
    ''' </summary>
    Public Class OnDemandBankPaidFileProcesss
        Inherits DRALENIA.BPDS.BusinessObjectCollection

        ''' <summary>
        ''' Getting an item that is not an OnDemandBankPaidFileProcess makes CType throw
        ''' InvalidCastException; the setter passes the value straight to the base indexer.
        ''' </summary>
        Default Public Overloads Property Item(ByVal index As Integer) As OnDemandBankPaidFileProcess
            Get
                Return CType(MyBase.Item(index), OnDemandBankPaidFileProcess)
            End Get
            Set(ByVal Value As OnDemandBankPaidFileProcess)
                MyBase.Item(index) = Value
            End Set
        End Property
    End Class
End Namespace
