' Holds one machine's check-out and check-in record. For each direction it keeps a start time, a
' finish time and a user ID, plus creation and modification stamps. The constructor calls
' InitObject, which loads the field mappings and resets every field to zero, an empty string or
' the default DateTime. Three read-only properties derive a status, its date and its user. They
' test the four timestamps from the latest stage to the earliest, so the furthest stage reached
' wins.
Imports DRALENIA.BPDS

#Region "Checkout Definition"
<Serializable()> _
Public Class Checkout
    Inherits BusinessObject

#Region " Member Variables "
    Private mID As Integer
    Private mMachineName As String
    Private mCheckOutStart As DateTime
    Private mCheckOutFinish As DateTime
    Private mCheckOutByAppUserID As String
    Private mCheckInStart As DateTime
    Private mCheckInFinish As DateTime
    Private mCheckInByAppUserID As String
    Private mCreatedDate As DateTime
    Private mCreatedByAppUserID As String
    Private mModifyDtTm As DateTime
    Private mLastModifiedByAppUserID As String
#End Region
#Region " Properties Definition "
    Public Property ID As Integer
        Get
            Return mID
        End Get
        Set(ByVal value As Integer)
            mID = value
        End Set
    End Property
    Public Property MachineName As String
        Get
            Return mMachineName
        End Get
        Set(ByVal value As String)
            mMachineName = value
        End Set
    End Property

    Public Property CheckOutStart As DateTime
        Get
            Return mCheckOutStart
        End Get
        Set(ByVal value As DateTime)
            mCheckOutStart = value
        End Set
    End Property
    Public Property CheckOutFinish As DateTime
        Get
            Return mCheckOutFinish
        End Get
        Set(ByVal value As DateTime)
            mCheckOutFinish = value
        End Set
    End Property

    Public Property CheckOutByAppUserID As String
        Get
            Return mCheckOutByAppUserID
        End Get
        Set(ByVal value As String)
            mCheckOutByAppUserID = value
        End Set
    End Property
    Public Property CheckInStart As DateTime
        Get
            Return mCheckInStart
        End Get
        Set(ByVal value As DateTime)
            mCheckInStart = value
        End Set
    End Property
    Public Property CheckInFinish As DateTime
        Get
            Return mCheckInFinish
        End Get
        Set(ByVal value As DateTime)
            mCheckInFinish = value
        End Set
    End Property
    Public Property CheckInByAppUserID As String
        Get
            Return mCheckInByAppUserID
        End Get
        Set(ByVal value As String)
            mCheckInByAppUserID = value
        End Set
    End Property
    Public Property CreatedDate As DateTime
        Get
            Return mCreatedDate
        End Get
        Set(ByVal value As DateTime)
            mCreatedDate = value
        End Set
    End Property
    Public Property CreatedByAppUserID As String
        Get
            Return mCreatedByAppUserID
        End Get
        Set(ByVal value As String)
            mCreatedByAppUserID = value
        End Set
    End Property
    Public Property ModifyDtTm As DateTime
        Get
            Return mModifyDtTm
        End Get
        Set(ByVal value As DateTime)
            mModifyDtTm = value
        End Set
    End Property
    Public Property LastModifiedByAppUserID As String
        Get
            Return mLastModifiedByAppUserID
        End Get
        Set(ByVal value As String)
            mLastModifiedByAppUserID = value
        End Set
    End Property
    Public ReadOnly Property CheckInOutStatus As String
        Get
            ' Comparing a DateTime with Nothing compares it with DateTime.MinValue, so each test
            ' means that stamp has been set. Checking CheckInFinish first makes the furthest stage
            ' win. For example, a record with both check-out stamps set and no check-in stamps
            ' returns CHECKED OUT.
            If Me.CheckInFinish > Nothing Then
                Return "CHECKED IN"
            ElseIf Me.CheckInStart > Nothing Then
                Return "CHECKED IN(Started)"
            ElseIf Me.CheckOutFinish > Nothing Then
                Return "CHECKED OUT"
            ElseIf Me.CheckOutStart > Nothing Then
                Return "CHECKED OUT(Started)"
            Else
                ' This is reached only when all four stamps still hold the default value, as they
                ' do after InitObject.
                Return "<UNDETERMINED>"
            End If

        End Get
    End Property
    Public ReadOnly Property CheckInOutStatusDate As DateTime
        Get
            ' This follows the same stage order as CheckInOutStatus, so the date returned always
            ' belongs to the status shown. With no stamp set it returns Nothing, which is
            ' DateTime.MinValue.
            If Me.CheckInFinish > Nothing Then
                Return Me.CheckInFinish
            ElseIf Me.CheckInStart > Nothing Then
                Return Me.CheckInStart
            ElseIf Me.CheckOutFinish > Nothing Then
                Return Me.CheckOutFinish
            ElseIf Me.CheckOutStart > Nothing Then
                Return Me.CheckOutStart
            Else
                Return Nothing
            End If

        End Get
    End Property
    Public ReadOnly Property CheckInOutStatusBy As String
        Get
            ' Both check-in stages report the check-in user and both check-out stages report the
            ' check-out user, in the same order as CheckInOutStatus. An empty string comes back
            ' when no stamp is set.
            If Me.CheckInFinish > Nothing Then
                Return Me.CheckInByAppUserID
            ElseIf Me.CheckInStart > Nothing Then
                Return Me.CheckInByAppUserID
            ElseIf Me.CheckOutFinish > Nothing Then
                Return Me.CheckOutByAppUserID
            ElseIf Me.CheckOutStart > Nothing Then
                Return Me.CheckOutByAppUserID
            Else
                Return ""
            End If

        End Get
    End Property
#End Region

#Region " Constructors/Destructors "

    Public Sub New()
        MyBase.New()
        ' InitObject runs after the base constructor, so the mappings and defaults are in place
        ' before any property is read.
        Me.InitObject()
    End Sub

#End Region

#Region " Public/Protected Methods "

    Protected Overrides Sub InitObject()
        ' FieldMappings must be assigned before FieldValues.Load, which is given these mappings to
        ' load from.
        Me.FieldMappings = Ralrivel.DataSynchronizationMIMETO.Mapping.CheckoutMapping.GetMappings
        Me.FieldValues.Load(FieldMappings)
        mID = 0
        mMachineName = ""
        ' Assigning Nothing sets each DateTime to its default value, which the status properties
        ' treat as a stage not yet reached.
        mCheckOutStart = Nothing
        mCheckOutFinish = Nothing
        mCheckOutByAppUserID = ""
        mCheckInStart = Nothing
        mCheckInFinish = Nothing
        mCheckInByAppUserID = ""
        mCreatedDate = Nothing
        mCreatedByAppUserID = ""
        mModifyDtTm = Nothing
        mLastModifiedByAppUserID = ""

    End Sub

    Public Overrides Sub Verify()
    End Sub

#End Region

#Region " Shared Methods "
#End Region

End Class

#End Region
