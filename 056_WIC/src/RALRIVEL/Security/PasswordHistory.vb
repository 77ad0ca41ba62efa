' Holds one password-history record (its id, the user, the password, and creation audit values)
' and a typed collection of such records. InitObject first attaches the mappings from
' PasswordHistoryMapping and loads the field values from them, then resets every backing field to
' an empty default. PasswordHistoryItems only narrows the base indexer so that it returns
' PasswordHistory.
Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Namespace WIC.Security

    ''' --- 
    ''' <summary>
    ''' represents a row from the PasswordHistory table
    ''' </summary>
    Public Class PasswordHistory
        Inherits BusinessObject

        'This class represents a single password previously used by a user.
        'Data Members---------------------------------------

        Protected Overrides Sub InitObject()
            ' FieldMappings has to be assigned before the Load on the next line, because Load is
            ' passed that property. If the two lines were swapped, Load would use whatever
            ' mappings were there before.
            MyBase.FieldMappings = Mapping.PasswordHistoryMapping.GetMappings
            MyBase.FieldValues.Load(FieldMappings)

            ' A record that has not been loaded starts with zero, empty strings and Date.MinValue.
            Me.mPasswordHistoryID = 0
            Me.mUserID = ""
            Me.mPassword = ""
            Me.mCreateUserId = ""
            Me.mCreateDate = Date.MinValue
        End Sub


        Public Property PasswordHistoryID() As Integer
            Get
                Return mPasswordHistoryID
            End Get
            Set(ByVal Value As Integer)
                mPasswordHistoryID = Value
            End Set
        End Property
        Private mPasswordHistoryID As Integer

        Public Property UserID() As String
            Get
                Return mUserID
            End Get
            Set(ByVal Value As String)
                mUserID = Value
            End Set
        End Property
        Private mUserID As String

        Public Property Password() As String
            Get
                Return mPassword
            End Get
            Set(ByVal Value As String)
                mPassword = Value
            End Set
        End Property
        Private mPassword As String

        Public Property CreateUserId() As String
            Get
                Return mCreateUserId
            End Get
            Set(ByVal Value As String)
                mCreateUserId = Value
            End Set
        End Property
        Private mCreateUserId As String

        Public Property CreateDate() As Date
            Get
                Return mCreateDate
            End Get
            Set(ByVal Value As Date)
                mCreateDate = Value
            End Set
        End Property
        Private mCreateDate As Date

        'Constructors-----------------------------------------
        ''' --- 
        ''' <summary>
        ''' Constructor:  A default constructor.
        ''' </summary>
        Public Sub New()
        End Sub

        'Methods----------------------------------------------
        Public Overrides Sub Verify()
        End Sub


    End Class

    ''' <summary>
    ''' This is a typed wrapper over BusinessObjectCollection. Shadows hides the base indexer only
    ''' when the collection is used through this type, so code that holds it as a
    ''' BusinessObjectCollection gets the untyped item.
    ''' </summary>
    Public Class PasswordHistoryItems
        Inherits BusinessObjectCollection
        'a collection of password history items

        'Indexer------------------------------
        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As PasswordHistory
            Get
                ' CType throws InvalidCastException if the stored item is not a PasswordHistory,
                ' so only PasswordHistory objects should be added to this collection.
                Return CType(MyBase.Item(index), PasswordHistory)
            End Get
        End Property
    End Class

End Namespace
