' Holds one material as a business object: an integer MaterialId, a WicStatus string, a Name, a
' Boolean Active flag and the four audit fields, each behind a plain property. InitObject loads
' the MaterialMapping field set into FieldValues and then resets the private fields; the
' properties touch only the private fields. Verify is empty, so no values are checked.
Imports WIC.Participant.Mapping
Public Class Materiall
    Inherits DRALENIA.BPDS.BusinessObject

    Private mMaterialId As Integer
    Private mWicStatus As String
    Private mName As String
    Private mActive As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

    Public Property MaterialId() As Integer
        Get
            Return mMaterialId
        End Get
        Set(ByVal value As Integer)
            mMaterialId = value
        End Set
    End Property

    Public Property WicStatus() As String
        Get
            Return mWicStatus
        End Get
        Set(ByVal value As String)
            mWicStatus = value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal value As String)
            mName = value
        End Set
    End Property

    ''' <summary>
    ''' Active is a Boolean here, whereas Material.ActiveMaterials compares the ACTIVE column of the
    ''' dsMaterial table with the string 'Y'.
    ''' </summary>
    Public Property Active() As Boolean
        Get
            Return mActive
        End Get
        Set(ByVal value As Boolean)
            mActive = value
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

    ''' <summary>
    ''' The constructor body is empty; the members take their reset values only in InitObject.
    ''' </summary>
    Public Sub New()

    End Sub

    Protected Overrides Sub InitObject()
        Me.FieldMappings = MaterialMapping.GetMappings        'Must occur before InitFieldValues
        Me.FieldValues.Load(Me.FieldMappings)              'Populates FieldValues to empty storage data structure
        mMaterialId = 0
        mWicStatus = ""
        mName = ""
        ' Nothing gives False for a Boolean and DateTime.MinValue for the Date fields below.
        mActive = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub
End Class
