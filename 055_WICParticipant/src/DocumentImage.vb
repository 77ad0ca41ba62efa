' Defines a document image type lookup record and its typed collection. A type holds a code, a
' description and creation and modification audit values. InitObject loads the mappings from
' DocumentImageTypeMapping into FieldValues and then resets every field to an empty string or
' Date.MinValue. Both classes carry the Serializable attribute, and the collection only shadows
' Item to return the typed record. Verify adds no rules.
Option Strict On
Imports WIC.Common
Imports System.Data.SqlClient
Imports System.Data.SqlDbType
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.Rule
Imports DRALENIA.BPDS.Security
Imports WIC.Participant.Mapping

#Region "    Document Image Type BO   "

''' <summary>
''' This represents Document Image Type
''' </summary>
''' <remarks></remarks>
<Serializable()> Public Class DocumentImageType
    Inherits BusinessObject

#Region "   Class Members   "
    '------- Do not remove the bracketed comment lines -----
    '<Variables()> _
    Private mDocumentImageTypeCd As String
    ''' <summary>
    ''' Description is stored as given. Nothing here ties it to the code above.
    ''' </summary>
    Private mDescription As String
    Private mCreateUserId As String
    Private mCreateDate As Date
    Private mModifyUserId As String
    Private mModifyDate As Date
    '</Variables()> _
#End Region

#Region "    Class Properties   "
    '------- Do not remove the bracketed comment lines -----

    '<Properties()> _

    Public Property DocumentImageTypeCd() As String
        Get
            Return mDocumentImageTypeCd
        End Get
        Set(ByVal Value As String)
            mDocumentImageTypeCd = Value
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
    '</Properties()> _

#End Region

#Region "   Public Methods   "

#Region "    New   "
    ''' <summary>
    ''' Empty constructor. Field defaults come from InitObject rather than from here.
    ''' </summary>
    Public Sub New()

    End Sub
#End Region

#End Region

#Region "   Protected Methods   "

#Region "    InitObject   "
    ''' <summary>
    ''' The mappings are assigned and loaded before the fields are reset, the same order as the
    ''' other business objects.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = DocumentImageTypeMapping.GetMappings
        FieldValues.Load(FieldMappings)
        '----- Do not remove the bracketed comment lines -----
        '<InitializeVariables()> _
        mDocumentImageTypeCd = ""
        mDescription = ""
        mCreateUserId = ""
        mCreateDate = Date.MinValue
        mModifyUserId = ""
        mModifyDate = Date.MinValue
        '</InitializeVariables()> _
    End Sub
#End Region

#End Region

#Region "   Private Methods   "

#End Region

#Region "   Verify   "
    ''' <summary>
    ''' Adds no rules, so an empty code or description passes.
    ''' </summary>
    Public Overrides Sub Verify()
        ' Do Not Remove this Comment
    End Sub
#End Region

End Class
#End Region

#Region "   DocumentImageTypes BOC   "

''' <summary>
''' Marked Serializable like its element type, so a collection of types can be serialized along with
''' its items. With .NET serialization, this also requires the base class to be serializable.
''' </summary>
<Serializable()> Public Class DocumentImageTypes
    Inherits BusinessObjectCollection

#Region "   Class Members   "

#End Region

#Region "   Public Methods   "

#Region "   Class Properties   "

    Default Public Shadows Property Item(ByVal index As Integer) As DocumentImageType
        Get
            ' DirectCast throws InvalidCastException if a stored item is not a DocumentImageType.
            Return DirectCast(MyBase.Item(index), DocumentImageType)
        End Get
        Set(ByVal Value As DocumentImageType)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

#End Region

#Region "   Protected Methods   "
#End Region


End Class

#End Region
