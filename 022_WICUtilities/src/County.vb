Imports DRALENIA.BPDS
Imports Wic.Utilities.Mapping

'------------------------------------------------------------------------------
' Project	 : WIC.Utilities
' Class		 : County
' 
' Namespace: WIC.Utilities
'
' <summary>
'     BO object - maps to LoadCounty table
' </summary>
'<history>
' 	8/19/2005	Created
'------------------------------------------------------------------------------
Public Class County
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Backing fields for the county row. The Date fields start at Date.MinValue through
    ''' InitObject.
    ''' </summary>
    Private mCountyCode As String
    Private mName As String
    Private mFipsCode As String
    Private mStateCode As String
    ''' <summary>
    ''' CountyDescription is not set in InitObject, so a new County returns Nothing for it
    ''' rather than "".
    ''' </summary>
    Private mCountyDescription As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date


    ''' <summary>
    ''' Unlike the Agency and Clinic ids, the county code is stored and returned without
    ''' trimming.
    ''' </summary>
    Public Property CountyCode() As String
        Get
            Return mCountyCode
        End Get
        Set(ByVal Value As String)
            mCountyCode = Value
        End Set
    End Property

    Public Property Name() As String
        Get
            Return mName
        End Get
        Set(ByVal Value As String)
            mName = Value
        End Set
    End Property

    Public Property FipsCode() As String
        Get
            Return mFipsCode
        End Get
        Set(ByVal Value As String)
            mFipsCode = Value
        End Set
    End Property

    Public Property StateCode() As String
        Get
            Return mStateCode
        End Get
        Set(ByVal Value As String)
            mStateCode = Value
        End Set
    End Property

    Public Property CountyDescription() As String
        Get
            Return mCountyDescription
        End Get
        Set(ByVal Value As String)
            mCountyDescription = Value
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

    '---------------------------------
    'Constructor 
    'use the InitObject method to set all of the default values for the variables 
    'and make sure to initialize a mFieldValue object to hold the mapping information
    '---------------------------------
    Public Sub New()
        MyBase.New()
        InitObject()
    End Sub

    '---------------------------------
    'Initialize the object
    'We map each of our BO object Fields to the datbase object fields and 
    'Capture that in the Field Mappings with Key being the BO property name

    '  FieldName - is the Name of the Property which you use as progammatic reference
    '  DbObjectName - actular datbase object name
    '  Type - the data type.  If you choose type is it will 
    '         look up type from DB and default length to the db field length. If you choose a type it will initialize
    '         as string type with a length of 0. If you choose an actual data type it will use that
    '         and ignore length.
    '  Length - if type is string then a length of zero will validate against any length of string. 
    '           If length > 0 then we validate the data length in the string and verify it is not
    '           over the max length
    Protected Overloads Overrides Sub InitObject()
        ' The mappings must be assigned before FieldValues.Load, which builds the value slots
        ' from them.
        MyBase.FieldMappings = WIC.Utilities.Mapping.CountyMapping.GetMappings()
        Me.FieldValues.Load(MyBase.FieldMappings)

        mCountyCode = ""
        mName = ""
        mFipsCode = ""
        mStateCode = ""
        mCreateUserId = ""
        ' Nothing assigned to a Date gives Date.MinValue.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    ''' <summary>
    ''' No rules are checked here.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
