Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports WIC.CaseloadMgmt.Data
Imports WIC.CaseloadMgmt.Mapping

''' <summary>
''' One fiscal year record, with a ready-to-send flag, a sent date, and create and modify audit
''' fields.
''' </summary>
Public Class FiscalYearItem

    Inherits BusinessObject


#Region " Member Variables "
    ''' <summary>
    ''' The id is held as a String, so sorting or comparing ids is done by text, not by number.
    ''' </summary>
    Dim mFiscalYearId As String
    Dim mIsReadyToSend As Boolean
    Dim mSentDate As DateTime
    Dim mCreateUserId As String
    Dim mCreateDate As DateTime
    Dim mModifyUserId As String
    Dim mModifyDate As DateTime

#End Region

#Region " Public Properties "

    Public Property FiscalYearId() As String
        Get
            ' Return the value of the property
            Return mFiscalYearId
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mFiscalYearId = Value
        End Set
    End Property

    Public Property IsReadyToSend() As Boolean
        Get
            ' Return the value of the property
            Return mIsReadyToSend
        End Get
        Set(ByVal Value As Boolean)
            ' Set the value of the property
            mIsReadyToSend = Value
        End Set
    End Property

    Public Property SentDate() As DateTime
        Get
            ' Return the value of the property
            Return mSentDate
        End Get
        Set(ByVal Value As DateTime)
            ' Set the value of the property
            mSentDate = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            ' Return the value of the property
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            ' Return the value of the property
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            ' Set the value of the property
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            ' Return the value of the property
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            ' Set the value of the property
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            ' Return the value of the property
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            ' Set the value of the property
            mModifyDate = Value
        End Set
    End Property


#End Region

#Region " Construction / Destruction "

    Public Sub New()
        InitObject()
    End Sub


#End Region

#Region " Methods "

    ''' <summary>
    ''' FieldMappings must be assigned before FieldValues.Load, because Load reads the mappings
    ''' just set. A new item always starts with IsReadyToSend False.
    ''' </summary>
    Protected Overloads Overrides Sub InitObject()
        'Set the mapping
        MyBase.FieldMappings = FiscalYearItemMapping.GetMappings()
        MyBase.FieldValues.Load(MyBase.FieldMappings)

        'Need to update these as needed when there are changes to the class
        mFiscalYearId = ""
        mIsReadyToSend = False
        ' SentDate starts at DateTime.MinValue. Nothing in this class ties it to
        ' IsReadyToSend; the two are set independently.
        mSentDate = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' No checks run, so any property values are accepted.
    ''' </summary>
    Public Overrides Sub Verify()


    End Sub

#End Region


End Class

Public Class FiscalYearItems
    Inherits BusinessObjectCollection


#Region " Construction / Destruction "

    Public Sub New()

    End Sub

#End Region

#Region " Public Properties "
    ''' <summary>
    ''' This is Shadows, not Overrides, so a BusinessObjectCollection reference returns the
    ''' untyped item. DirectCast throws InvalidCastException if the stored object is not a
    ''' FiscalYearItem.
    ''' </summary>
    Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As FiscalYearItem
        Get
            Return DirectCast(MyBase.Item(index), FiscalYearItem)
        End Get
    End Property
#End Region

#Region " Methods "

#End Region

End Class
