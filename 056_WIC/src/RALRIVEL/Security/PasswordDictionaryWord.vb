Option Explicit On
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Namespace WIC.Security

    ''' --- 
    ''' <summary>
    ''' represents a row from the PasswordDictionary table
    ''' </summary>
    Public Class PasswordDictionaryWord
        Inherits BusinessObject

        'This class represents a single word (meant to be used
        '   as a word in the password dictionary.
        'Data Members---------------------------------------

        Protected Overrides Sub InitObject()
            ' FieldValues.Load reads the FieldMappings just assigned, so the mappings must be set
            ' first.
            MyBase.FieldMappings = Mapping.PasswordDictionaryWordMapping.GetMappings
            MyBase.FieldValues.Load(FieldMappings)

            ' A fresh word has ID 0 and an empty string rather than Nothing.
            mPasswordDictionaryID = 0
            mDictionaryWord = ""
        End Sub


        Public Property PasswordDictionaryID() As Integer
            Get
                Return mPasswordDictionaryID
            End Get
            Set(ByVal Value As Integer)
                mPasswordDictionaryID = Value
            End Set
        End Property
        Private mPasswordDictionaryID As Integer

        Public Property DictionaryWord() As String
            Get
                Return mDictionaryWord
            End Get
            Set(ByVal Value As String)
                mDictionaryWord = Value
            End Set
        End Property
        Private mDictionaryWord As String

        'Constructors-----------------------------------------
        ''' --- 
        ''' <summary>
        ''' Constructor:  A default constructor.
        ''' </summary>
        Public Sub New()
        End Sub

        'Methods----------------------------------------------
        Public Overrides Sub Verify()
        End Sub

    End Class

    ''' <summary>
    ''' A typed collection of dictionary words.
    ''' </summary>
    Public Class PasswordDictionaryWords
        Inherits BusinessObjectCollection
        'a collection of password dictionary words

        'Indexer------------------------------
        Default Public Shadows ReadOnly Property Item(ByVal index As Integer) As PasswordDictionaryWord
            Get
                ' An item of any other type throws InvalidCastException here.
                Return CType(MyBase.Item(index), PasswordDictionaryWord)
            End Get
        End Property
    End Class

End Namespace
