Option Strict On
Option Explicit On
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Global
Imports DataRow = System.Data.DataRow
Imports DRALENIA.BPDS.DataAccess

''' <summary>
'''     This class represents the properties and methods of
'''     the Statement.
''' </summary>
Public Class Statement
    Inherits BusinessObject

#Region " Class Member Declarations   "

    ''' <summary>
    ''' Starts at 0 from InitObject; this class does not assign ids.
    ''' </summary>
    Private mStatementId As Integer
    Private mStatementDescription As String
    ''' <summary>
    ''' The template name is stored as given; nothing here checks that a matching template exists.
    ''' </summary>
    Private mStatementTemplateName As String
    ''' <summary>
    ''' Both paths are plain strings. Nothing in this class checks that they exist or are well
    ''' formed, and both start as "".
    ''' </summary>
    Private mStatementPath As String
    Private mDestinationPath As String
    Private mCreateUser As String
    Private mCreateDate As Date
    Private mModifyUser As String
    Private mModifyDate As Date

#End Region

#Region " Property Access Methods   "

    ''' <summary>	
    '''     Gets or sets Statement Id
    ''' </summary>   
    Public Property StatementId() As Integer

        Get
            Return mStatementId
        End Get
        Set(ByVal Value As Integer)
            mStatementId = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Statement Description
    ''' </summary>   
    Public Property StatementDescription() As String

        Get
            Return mStatementDescription
        End Get
        Set(ByVal Value As String)
            mStatementDescription = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Statement Template Name
    ''' </summary>   
    Public Property StatementTemplateName() As String

        Get
            Return mStatementTemplateName
        End Get
        Set(ByVal Value As String)
            mStatementTemplateName = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Statement Path
    ''' </summary>   
    Public Property StatementPath() As String

        Get
            Return mStatementPath
        End Get
        Set(ByVal Value As String)
            mStatementPath = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Destination Path
    ''' </summary>   
    Public Property DestinationPath() As String

        Get
            Return mDestinationPath
        End Get
        Set(ByVal Value As String)
            mDestinationPath = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Create User
    ''' </summary>   
    Public Property CreateUser() As String

        Get
            Return mCreateUser
        End Get
        Set(ByVal Value As String)
            mCreateUser = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Create Date
    ''' </summary>   
    Public Property CreateDate() As Date

        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Modify User
    ''' </summary>   
    Public Property ModifyUser() As String

        Get
            Return mModifyUser
        End Get
        Set(ByVal Value As String)
            mModifyUser = Value
        End Set

    End Property

    ''' <summary>	
    '''     Gets or sets Modify Date
    ''' </summary>   
    Public Property ModifyDate() As Date

        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set

    End Property

#End Region

#Region " Class initialization Methods"

    ''' <summary>
    '''     Initializes class members to default values.
    ''' </summary>
    ''' <remarks>
    '''     Setup default values for any object members whose default
    '''     value is other than zero or null.
    ''' </remarks>
    Public Sub New()

        'Initialize the object. The InitObject() method 
        ' is declared in this class. Therefore it can be
        ' overridden by child classes.
        InitObject()

    End Sub

    ''' <summary>
    '''     Initializes local members of the class.
    ''' </summary>
    ''' <remarks>
    '''     Object members should be loaded from FieldValues object when
    '''     loaded from a data reader or specific field. Collections should
    '''     be loaded and initialized here.
    ''' </remarks>
    Protected Overrides Sub InitObject()

        ' Set the mappings before Load, because Load is handed MyBase.FieldMappings and would
        ' otherwise read the earlier value.
        MyBase.FieldMappings = WIC.Vendor.Mapping.StatementMapping.GetMappings
        FieldValues.Load(MyBase.FieldMappings)

        'Set object members to default values.
        mStatementId = 0
        ' VB's = treats "" and Nothing as equal, so an "" test cannot tell an unset path from one
        ' set to Nothing.
        mStatementDescription = ""
        mStatementTemplateName = ""
        mStatementPath = ""
        mDestinationPath = ""
        mCreateUser = ""
        ' Assigning Nothing to a Date gives Date.MinValue (1/1/0001), which is what an unset
        ' create or modify date reads as.
        mCreateDate = Nothing
        mModifyUser = ""
        mModifyDate = Nothing

    End Sub

#End Region

    ''' <summary>
    '''     Validates the contents of all object fields.
    ''' </summary>
    Public Overrides Sub Verify()

    End Sub

End Class
