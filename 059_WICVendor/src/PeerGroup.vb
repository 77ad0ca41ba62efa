' Defines a peer group as a serializable business object keyed by an integer code, with a
' description, percentage settings, an over-50 flag and audit values. PeerGroups is its typed
' collection. CodeDescription builds list-display text from the code and description on each read.
' InitObject first loads the PeerGroupMapping field mappings into FieldValues and then clears
' every field to empty, zero, False or DateTime.MinValue.
Imports DRALENIA
Imports System.Text
Imports WIC.Vendor.Mapping

' -----------------------------------------------------
' Class: PeerGroup
' Description: Properties for the PeerGroup
'
' -----------------------------------------------------
<Serializable()> _
Public Class PeerGroup
    Inherits BPDS.BusinessObject


    Private mPeerGroupCode As Integer
    Private mDescription As String
    ''' <summary>
    ''' PercentOver is text while BillingPercent and PercentOverFormula are integers, so comparing
    ''' them needs a conversion first.
    ''' </summary>
    Private mPercentOver As String
    Private mBillingPercent As Integer
    Private mPercentOverFormula As Integer
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime
    Private mIsOver50 As Boolean

    Public Property PeerGroupCode() As Integer
        Get
            Return mPeerGroupCode
        End Get
        Set(ByVal Value As Integer)
            mPeerGroupCode = Value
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

    Public Property PercentOver() As String
        Get
            Return mPercentOver
        End Get
        Set(ByVal Value As String)
            mPercentOver = Value
        End Set
    End Property

    Public Property BillingPercent() As Integer
        Get
            Return mBillingPercent
        End Get
        Set(ByVal Value As Integer)
            mBillingPercent = Value
        End Set
    End Property

    Public Property PercentOverFormula() As Integer
        Get
            Return mPercentOverFormula
        End Get
        Set(ByVal Value As Integer)
            mPercentOverFormula = Value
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

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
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

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

    Public Property IsOver50() As Boolean
        Get
            Return mIsOver50
        End Get
        Set(ByVal Value As Boolean)
            mIsOver50 = Value
        End Set
    End Property

    ''' <summary>
    '''   read only property provides format for ListControl display of PeerGroup
    ''' </summary>
    Public ReadOnly Property CodeDescription() As String
        Get
            ' Appends the code, the separator and the description in that order. Code 12 with
            ' description Rural gives "12 - Rural", and an empty description leaves "12 - " with a
            ' trailing space.
            Dim tmpCodeDescription As New StringBuilder
            tmpCodeDescription.Append(Me.PeerGroupCode)
            tmpCodeDescription.Append(" - ")
            tmpCodeDescription.Append(Description)

            Return tmpCodeDescription.ToString
        End Get
    End Property

    Protected Overrides Sub InitObject()
        ' The mapping set must be assigned before the next line, because FieldValues is loaded
        ' from whatever FieldMappings holds at that moment.
        FieldMappings = PeerGroupMapping.GetMappings
        FieldValues.Load(FieldMappings)

        ' Fields are reset after the mappings load. A new peer group therefore starts with code 0
        ' and an empty description, which CodeDescription shows as "0 - ".
        mPeerGroupCode = 0
        mDescription = ""
        mPercentOver = ""
        mBillingPercent = 0
        mPercentOverFormula = 0
        mCreateUserId = ""
        ' Same value as DateTime.MinValue, because the date literal carries only a time.
        mCreateDate = #12:00:00 AM#
        mModifyUserId = ""
        mModifyDate = #12:00:00 AM#
        mIsOver50 = False
    End Sub

    ''' <summary>
    ''' Accepts every state; no field is checked.
    ''' </summary>
    Public Overrides Sub Verify()
        'nothing to verify
    End Sub

End Class

' -----------------------------------------------------
' Class: PeerGroups
' Description: Collection class
'
' -----------------------------------------------------
<Serializable()> _
Public Class PeerGroups
    Inherits BPDS.BusinessObjectCollection

    ''' <summary>
    ''' Typed indexer over the base collection. DirectCast fails with InvalidCastException for any
    ''' element that is not a PeerGroup. The Shadows member is chosen only when the variable's type
    ''' is PeerGroups.
    ''' </summary>
    Public Default Shadows Property Item(ByVal index As Integer) As PeerGroup
        Get
            Return DirectCast(MyBase.Item(index), PeerGroup)
        End Get
        Set(ByVal Value As PeerGroup)
            MyBase.Item(index) = Value
        End Set
    End Property
End Class
