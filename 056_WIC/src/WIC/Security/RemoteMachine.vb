' Holds one remote machine record as a business object: identifier, description, block size,
' threshold, audit user and date fields, and two Y/N-style flags. The constructor fills the
' display lookup for the approval flag, then calls InitObject, which loads the field mappings from
' RemoteMachineMapping and resets every field to an empty default. ForcedCheckIn and Approved are
' uppercased on both read and write, and ApprovedDisplay turns the stored approval code into a
' label.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess


Namespace WIC.Security
Public Class RemoteMachine
    Inherits BusinessObject


#Region " Private Member Variables "
    Private mMachineID As String
    Private mDescription As String
    Private mCreateUser As String
    Private mCreateDate As DateTime
    Private mModifyUser As String
    Private mModifyDate As DateTime
    Private mBlockSize As Integer
    Private mThreshold As Integer
    Private mForcedCheckIn As String
    Private mApproved As String
    ''' <summary>
    ''' Maps approval codes to display text; it is public, and the constructor fills it before
    ''' InitObject runs.
    ''' </summary>
    Public dicApprovedValidValues As New System.Collections.Generic.Dictionary(Of String, String)
#End Region

#Region " Properties "
    Public Property BlockSize() As Integer
        Get
            Return mBlockSize
        End Get
        Set(ByVal Value As Integer)
            mBlockSize = Value
        End Set
    End Property

    Public Property Threshold() As Integer
        Get
            Return mThreshold
        End Get
        Set(ByVal Value As Integer)
            mThreshold = Value
        End Set
    End Property

    Public Property MachineID() As String
        Get
            Return mMachineID
        End Get
        Set(ByVal Value As String)
            mMachineID = Value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return mDescription
        End Get
        Set(ByVal Value As String)
            mDescription = Value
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
    Public Property ForcedCheckIn() As String
        Get
            ' Uppercased on read and again on write; InitObject seeds 'N' so the getter has a
            ' string to uppercase.
            Return mForcedCheckIn.ToUpper
        End Get
        Set(ByVal Value As String)
            mForcedCheckIn = Value.ToUpper
        End Set
    End Property

    ''' <summary>
    ''' Boolean view of the same field: only 'Y', in any case, reads as True, and setting True or
    ''' False stores 'Y' or 'N'.
    ''' </summary>
    Public Property ForcedCheckInBoolean() As Boolean
        Get
            Return IIf(mForcedCheckIn.ToUpper = "Y", True, False)
        End Get
        Set(ByVal Value As Boolean)
            mForcedCheckIn = IIf(Value = True, "Y", "N")
        End Set
    End Property
    Public Property Approved() As String
        Get
            Return mApproved.ToUpper
        End Get
        Set(ByVal Value As String)
            mApproved = Value.ToUpper
        End Set
    End Property
    Public ReadOnly Property ApprovedDisplay() As String
        Get
            ' Looks up the uppercased code: '' shows New, 'Y' shows Yes and 'N' shows No; any
            ' other code, such as 'X', is returned as stored.
            If dicApprovedValidValues.ContainsKey(Approved) Then
                Return dicApprovedValidValues(Approved)
            Else
                Return mApproved
            End If
        End Get
    End Property
#End Region

#Region " Constructor "
    Public Sub New()
        ' The lookup is filled before InitObject, so ApprovedDisplay already works on a new
        ' object, whose empty Approved value shows as New.
        dicApprovedValidValues.Add("", "New")
        dicApprovedValidValues.Add("Y", "Yes")
        dicApprovedValidValues.Add("N", "No")
        InitObject()
    End Sub
#End Region

#Region " Public Methods "
    ''' <summary>
    ''' Loads the column mappings into FieldValues, then resets the fields; mApproved starts empty
    ''' and mForcedCheckIn starts as 'N'.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.RemoteMachineMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mMachineID = ""
        mDescription = ""
        mBlockSize = 0
        mThreshold = 0
        mCreateUser = ""
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing
        mForcedCheckIn = "N"
        mApproved = ""
    End Sub
#End Region

#Region " Abstract Overrides "
    ''' <summary>
    ''' No validation rules; Verify accepts every state.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
End Namespace
