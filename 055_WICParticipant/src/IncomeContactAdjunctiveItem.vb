' Holds StateWicId, ScreenDate, AdjunctiveId, ProofCode, IndividualOnly and create/modify audit
' values as a BusinessObject subclass. Every property passes values straight to and from its
' private field without validation. InitObject first sets FieldMappings from
' Mapping.IncomeContactAdjunctiveItemMapping and loads FieldValues from it, then resets every
' field to its default. Value types (Date, Integer, Boolean) can never be Nothing here, so a fresh
' object cannot tell an unset value from one set to its default.
Imports DRALENIA.BPDS

''' <summary>
''' One adjunctive program entry on a screening, with its proof code and IndividualOnly flag. Unlike
''' IncomeContact.ScreenDate, this ScreenDate keeps any time of day it is given.
''' </summary>
Public Class IncomeContactAdjunctiveItem
    Inherits BusinessObject

#Region "Instance Variables"

    Private mStatewicId As String
    Private mScreenDate As Date
    ''' <summary>
    ''' An Integer field, so a fresh object reads 0 and 0 cannot be told apart from an AdjunctiveId
    ''' that was really assigned 0.
    ''' </summary>
    Private mAdjunctiveId As Integer
    Private mProofCode As String
    ''' <summary>
    ''' Only True or False is possible, so a fresh object reads False exactly as if it had been set
    ''' to False.
    ''' </summary>
    Private mIndividualOnly As Boolean
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date

#End Region

#Region "Properties"

    Public Property StateWicId() As String
        Get
            Return mStatewicId
        End Get
        Set(ByVal Value As String)
            mStatewicId = Value
        End Set
    End Property

    Public Property ScreenDate() As Date
        Get
            Return mScreenDate
        End Get
        Set(ByVal Value As Date)
            ' The value is kept as given, time part included, so a screen date carrying 14:30
            ' reads back with 14:30.
            mScreenDate = Value
        End Set
    End Property

    Public Property AdjunctiveId() As Integer
        Get
            Return mAdjunctiveId
        End Get
        Set(ByVal Value As Integer)
            mAdjunctiveId = Value
        End Set
    End Property

    Public Property ProofCode() As String
        Get
            Return mProofCode
        End Get
        Set(ByVal Value As String)
            mProofCode = Value
        End Set
    End Property

    Public Property IndividualOnly() As Boolean
        Get
            Return mIndividualOnly
        End Get
        Set(ByVal Value As Boolean)
            mIndividualOnly = Value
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

#Region "Constructors"

    ''' <summary>
    ''' Construction goes straight to BusinessObject, and no field is set here.
    ''' </summary>
    Public Sub New()
        MyBase.New()
    End Sub

#End Region

#Region "Public Methods"

    ''' <summary>
    ''' Nothing for an Integer is 0 and for a Boolean is False, so AdjunctiveId starts at 0 and
    ''' IndividualOnly starts as False. A Date set to Nothing is 1/1/0001.
    ''' </summary>
    Protected Overrides Sub InitObject()
        ' The mappings must be in place before FieldValues.Load, which is passed Me.FieldMappings.
        Me.FieldMappings = Mapping.IncomeContactAdjunctiveItemMapping.GetMappings
        FieldValues.Load(Me.FieldMappings)

        ' Defaults are set after Load, so these values are what the fields hold once InitObject
        ' finishes.
        mStatewicId = ""
        mScreenDate = Nothing
        ' Writing Nothing here stores the same value as writing 0.
        mAdjunctiveId = Nothing
        mProofCode = ""
        mIndividualOnly = Nothing
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub

    Public Overrides Sub Verify()

    End Sub

#End Region
End Class
