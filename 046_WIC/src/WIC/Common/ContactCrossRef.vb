' Holds one cross-reference record that ties a ContactID to a TableName and TableKey pair. It also
' carries contact type, active flag, percentage, title code, association dates and create and
' modify audit fields. It can additionally carry a Contact object, stored as the Copy result of
' whatever is assigned. InitObject attaches the ContactCrossRefMapping field mappings, loads
' FieldValues from them and resets the mapped backing fields.
Imports DRALENIA.BPDS
Imports WIC.Common.Mapping


Namespace WIC.Common
    Public Class ContactCrossRef
        Inherits BusinessObject


        Private mContactCrossRefID As Integer
        Private mTableName As String
        Private mTableKey As String
        Private mContactID As Integer
        Private mContactType As String
        Private mActive As String
        Private mPercentageOfType As Single
        Private mTitleCd As String
        Private mDateAssociated As Date
        Private mDateDisassociated As Date
        Private mCreateUserId As String
        Private mCreateDate As Date
        Private mModifyUserId As String
        Private mModifyDate As Date

        ''' <summary>
        ''' This field is not in the list InitObject resets, so on a new object it stays Nothing
        ''' until the Contact property is set.
        ''' </summary>
        Private mContactObj As Contact


        Public Property ContactCrossRefID() As Integer
            Get
                Return mContactCrossRefID
            End Get
            Set(ByVal Value As Integer)
                mContactCrossRefID = Value
            End Set
        End Property


        Public Property TableName() As String
            Get
                Return mTableName
            End Get
            Set(ByVal Value As String)
                mTableName = Value
            End Set
        End Property


        Public Property TableKey() As String
            Get
                Return mTableKey
            End Get
            Set(ByVal Value As String)
                mTableKey = Value
            End Set
        End Property


        Public Property ContactID() As Integer
            Get
                Return mContactID
            End Get
            Set(ByVal Value As Integer)
                mContactID = Value
            End Set
        End Property


        Public Property ContactType() As String
            Get
                Return mContactType
            End Get
            Set(ByVal Value As String)
                mContactType = Value
            End Set
        End Property


        Public Property Active() As String
            Get
                Return mActive
            End Get
            Set(ByVal Value As String)
                mActive = Value
            End Set
        End Property


        Public Property PercentageOfType() As Single
            Get
                Return mPercentageOfType
            End Get
            Set(ByVal Value As Single)
                mPercentageOfType = Value
            End Set
        End Property


        Public Property TitleCd() As String
            Get
                Return mTitleCd
            End Get
            Set(ByVal Value As String)
                mTitleCd = Value
            End Set
        End Property


        Public Property DateAssociated() As Date
            Get
                Return mDateAssociated
            End Get
            Set(ByVal Value As Date)
                mDateAssociated = Value
            End Set
        End Property


        Public Property DateDisassociated() As Date
            Get
                Return mDateDisassociated
            End Get
            Set(ByVal Value As Date)
                mDateDisassociated = Value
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


        Public Property Contact() As Contact
            Get
                Return mContactObj
            End Get
            Set(ByVal Value As Contact)
                ' Nothing clears the link. Any other value is stored as Value.Copy() cast to
                ' Contact rather than as the instance passed in. The cast throws
                ' InvalidCastException if Copy returns a different type.
                If Value Is Nothing Then
                    mContactObj = Nothing
                Else
                    mContactObj = CType(Value.Copy(), Contact)
                End If
            End Set
        End Property

        Protected Overrides Sub InitObject()
            ' FieldMappings is set before Load, which reads it back through Me.FieldMappings.
            MyBase.FieldMappings = ContactCrossRefMapping.GetMappings

            MyBase.FieldValues.Load(Me.FieldMappings)

            ' Assigning Nothing sets the Integer ids to 0, PercentageOfType to 0.0 and the dates
            ' to Date.MinValue. As a result, an unset DateDisassociated reads the same as one
            ' explicitly set to that value.
            mContactCrossRefID = Nothing
            mTableName = ""
            mTableKey = ""
            mContactID = Nothing
            mContactType = ""
            mActive = ""
            mPercentageOfType = Nothing
            mTitleCd = ""
            mDateAssociated = Nothing
            mDateDisassociated = Nothing
            mCreateUserId = ""
            mCreateDate = Nothing
            mModifyUserId = ""
            mModifyDate = Nothing

        End Sub

        ''' <summary>
        ''' Verify is empty, so no value, PercentageOfType included, is range-checked here.
        ''' </summary>
        Public Overrides Sub Verify()

        End Sub

    End Class

End Namespace
