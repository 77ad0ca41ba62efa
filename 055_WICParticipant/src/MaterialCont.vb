' Holds one material contact as a business object: a state WIC ID and material date, a MaterialID,
' audit user and time fields, and a material name, each in its own private field behind a plain
' property. InitObject loads the MaterialContactMapping field set into FieldValues and then resets
' every private field to an empty value. The properties read and write only the private fields,
' never FieldValues.
Imports WIC.Participant.Mapping
Public Class MaterialCont
    Inherits DRALENIA.BPDS.BusinessObject

    'Use StateWicId and MaterialDate as the composite natural keys
    Private mStateWicId As String
    Private mMaterialDate As Date
    'Use MaterialID as the artificial key
    Private mMaterialID As Integer
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    Private mMaterialName As String

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal value As String)
            mStateWicId = value
        End Set
    End Property
    Public Property MaterialDate() As Date
        Get
            Return mMaterialDate
        End Get
        Set(ByVal value As Date)
            mMaterialDate = value
        End Set
    End Property
    Public Property MaterialID() As Integer
        Get
            Return mMaterialID
        End Get
        Set(ByVal value As Integer)
            mMaterialID = value
        End Set
    End Property

    'Audit fields
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal value As String)
            mCreateUserId = value
        End Set
    End Property
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal value As String)
            mModifyUserId = value
        End Set
    End Property
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

    Public Property MaterialName() As String
        Get
            Return mMaterialName
        End Get
        Set(ByVal value As String)
            mMaterialName = value
        End Set
    End Property

    ''' <summary>
    ''' The constructor body is empty; the members get their reset values only in InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        Me.FieldMappings = MaterialContactMapping.GetMappings        'Must occur before InitFieldValues
        Me.FieldValues.Load(Me.FieldMappings)                        'Populates FieldValues to empty storage data structure
        mStateWicId = ""
        ' Assigning Nothing to a Date gives its default value, DateTime.MinValue, not a null; the
        ' other Date fields below are reset the same way.
        mMaterialDate = Nothing
        mMaterialID = 0
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
        mMaterialName = ""
    End Sub

    ''' <summary>
    ''' Verify is empty, so no checks are made on this object's values.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
