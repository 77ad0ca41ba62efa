' Holds the settings for one generated value: when it applies (On), how it is produced (By), the
' name of the function to call, a dictionary of named parameters and the name of the property that
' receives the output. The class only stores these through plain get/set properties and runs
' nothing itself, so the code that reads them must act on them. Its two enums give many alias
' names to very few underlying values, so different spellings compare equal.
Imports DRALENIA.BPDS
Namespace Global.DRALENIA.BPDS
Public Class ValueGenerator

#Region "Variable Declaration"

    ''' <summary>
    ''' Until set, this is Insert and mValueBy is StoredProcedure, the zero members of their enums.
    ''' </summary>
    Private mValueOn As Mode
    Private mValueBy As Method
    ''' <summary>
    ''' Name of the procedure or function to call; Nothing until set, and the setter does not check
    ''' it against By.
    ''' </summary>
    Private mValueFunction As String
    ''' <summary>
    ''' Created here so Parameters is not Nothing unless the setter assigns Nothing. ListDictionary
    ''' keys are unique and it is meant for few entries.
    ''' </summary>
    Private mParameters As New System.Collections.Specialized.ListDictionary
    ''' <summary>
    ''' Name of the property that should receive the generated value; Nothing until assigned.
    ''' </summary>
    Private mOutputPropertyName As String

#End Region

#Region "Property Declaration"

    Public Property OutputPropertyName() As String
        Get
            Return mOutputPropertyName
        End Get
        Set(ByVal value As String)
            mOutputPropertyName = value
        End Set
    End Property
    ''' <summary>
    ''' The setter replaces the whole dictionary reference, so entries added earlier through the old
    ''' reference are no longer seen here.
    ''' </summary>
    Public Property Parameters() As System.Collections.Specialized.ListDictionary
        Get
            Return mParameters
        End Get
        Set(ByVal value As System.Collections.Specialized.ListDictionary)
            mParameters = value
        End Set
    End Property
    Public Property [By]() As Method
        Get
            Return mValueBy
        End Get
        Set(ByVal value As Method)
            mValueBy = value
        End Set
    End Property
    ''' <summary>
    ''' Function and On are reserved words in Visual Basic, so these property names need brackets.
    ''' </summary>
    Public Property [Function]() As String
        Get
            Return mValueFunction
        End Get
        Set(ByVal value As String)
            mValueFunction = value
        End Set
    End Property
    Public Property [On]() As Mode
        Get
            Return mValueOn
        End Get
        Set(ByVal value As Mode)
            mValueOn = value
        End Set
    End Property

#End Region

#Region "Enumerations"
    ''' <summary>
    ''' Every member from Insert through NonKey is an alias for 0, so Mode has only three distinct
    ''' values.
    ''' </summary>
    Public Enum Mode
        Insert
        Add = Insert
        AddNew = Insert
        Create = Insert
        CreateOnly = Insert
        OnCreate = Insert
        OnInsert = Insert
        OnInsertOnly = Insert
        InsertOnly = Insert
        InsertAction = Insert
        [New] = Insert
        Read = Insert
        Load = Insert
        Post = Insert
        Database = Insert
        AutoIncrement = Insert
        NonKey = Insert
        ''' <summary>
        ''' Update has no initializer, so it takes the previous member's value plus one: NonKey is
        ''' 0, so Update is 1 and InsertandUpdate is 2.
        ''' </summary>
        Update
        ''' <summary>
        ''' Not a flag combination: Insert Or Update gives 1 (Update), not 2, so compare against
        ''' this member directly.
        ''' </summary>
        InsertandUpdate
        Always = InsertandUpdate
    End Enum
    ''' <summary>
    ''' Only two distinct values exist, so for example Method.Sequence = Method.SPROC is True.
    ''' </summary>
    Public Enum Method
        StoredProcedure
        StoredProc = StoredProcedure
        Stored_Procedure = StoredProcedure
        STORED_PROC_FIELD = StoredProcedure
        SPROC = StoredProcedure
        Proc = StoredProcedure
        Procedure = StoredProcedure
        BySPCall = StoredProcedure
        [Function] = StoredProcedure
        Function_ = StoredProcedure
        Function_Call = StoredProcedure
        ByFunction = StoredProcedure
        CallDBFunction = StoredProcedure
        SequenceFunction = StoredProcedure
        Sequence = StoredProcedure
        Sql = StoredProcedure
        DataBase = StoredProcedure
        GetDatabaseGeneratedKey = StoredProcedure
        ManagedDB2 = StoredProcedure
        KeyGenerator = StoredProcedure
        Incremental = StoredProcedure
        Custom = StoredProcedure
        ByMethod = StoredProcedure
        Data = StoredProcedure
        Mapping = StoredProcedure
        ValueGenerator = StoredProcedure
        ''' <summary>
        ''' ClientFunction follows ValueGenerator, which is 0, so ClientFunction and its alias
        ''' Application are 1.
        ''' </summary>
        ClientFunction
        Application = ClientFunction
    End Enum
#End Region
End Class
End Namespace
