' Abstract serializable base that exposes a Rules object read-only, and requires each subclass to
' supply its own DBHelper property and Verify routine.
Imports System.Data.SqlClient

Namespace Base

<Serializable()> Public MustInherit Class BusinessManagerBase
    Dim mBrokenRules As Rules
    ''' <summary>
    ''' DBHelper fields cannot be serialized
    ''' </summary>
    ''' <remarks></remarks>
    <NonSerialized()> Protected mDBHelper As DRALENIA.BPDS.DataAccess.DBHelper


    ''' <summary>
    ''' Subclasses implement this property; the protected mDBHelper field is available to back it.
    ''' </summary>
    Public MustOverride Property DBHelper() As DRALENIA.BPDS.DataAccess.DBHelper

    Public ReadOnly Property BrokenRules() As Rules
        Get
            Return mBrokenRules
        End Get
    End Property

    Public MustOverride Sub Verify()

End Class
End Namespace
