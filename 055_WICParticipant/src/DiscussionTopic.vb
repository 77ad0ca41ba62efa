' Defines a discussion topic record and its typed collection. A DiscussionTopic carries four
' string or date values: a StateWicId, a contact date, a contact method code and a topic code.
' InitObject loads the mappings from DiscussionTopicMapping into FieldValues and then resets those
' values to empty strings and Date.MinValue. Verify adds no rules, and DiscussionTopics only
' shadows Item to return the typed record.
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

#Region "    Discussion Topic BO   "
''' <summary>
''' This represents Discussion Topic
''' </summary>
''' <remarks></remarks>
Public Class DiscussionTopic
    Inherits BusinessObject

#Region "   Class Members   "
    '------- Do not remove the bracketed comment lines -----
    '<Variables()> _
    Private mStateWicId As String
    Private mContactDate As Date
    Private mContactMethodCode As String
    Private mTopicCode As String
    '</Variables()> _

#End Region

#Region "   Class Properties   "
    '------- Do not remove the bracketed comment lines -----
    '<Properties()> _

    Public Property StateWicId() As String
        Get
            Return mStateWicId
        End Get
        Set(ByVal Value As String)
            mStateWicId = Value
        End Set
    End Property

    Public Property ContactDate() As Date
        Get
            Return mContactDate
        End Get
        Set(ByVal Value As Date)
            mContactDate = Value
        End Set
    End Property

    Public Property ContactMethodCode() As String
        Get
            Return mContactMethodCode
        End Get
        Set(ByVal Value As String)
            mContactMethodCode = Value
        End Set
    End Property

    Public Property TopicCode() As String
        Get
            Return mTopicCode
        End Get
        Set(ByVal Value As String)
            mTopicCode = Value
        End Set
    End Property
    '</Properties()> _
#End Region

#Region "   Public Methods   "

#Region "    New   "
    Public Sub New()

    End Sub
#End Region

#End Region

#Region "   Protected Methods   "

#Region "    InitObject   "
    ''' <summary>
    ''' FieldMappings must be set before FieldValues.Load uses it, and the four fields are reset
    ''' afterwards.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = DiscussionTopicMapping.GetMappings
        FieldValues.Load(FieldMappings)
        '----- Do not remove the bracketed comment lines -----
        '<InitializeVariables()> _
        mStateWicId = ""
        ' Date.MinValue marks the contact date as unset.
        mContactDate = Date.MinValue
        mContactMethodCode = ""
        mTopicCode = ""
        '</InitializeVariables()> _
    End Sub
#End Region

#End Region

#Region "   Private Methods   "

#End Region

#Region "   Verify   "
    ''' <summary>
    ''' No rules are recorded, so a topic with empty codes or an unset date still verifies.
    ''' </summary>
    Public Overrides Sub Verify()
        ' Do Not Remove this Comment
    End Sub
#End Region

End Class
#End Region

#Region "   DiscussionTopics BOC   "
Public Class DiscussionTopics
    Inherits BusinessObjectCollection

#Region "   Class Members  "

#End Region

#Region "   Public Methods   "

#Region "   Class Properties   "

    Default Public Shadows Property Item(ByVal index As Integer) As DiscussionTopic
        Get
            ' Throws InvalidCastException if the base collection holds anything other than a
            ' DiscussionTopic.
            Return DirectCast(MyBase.Item(index), DiscussionTopic)
        End Get
        Set(ByVal Value As DiscussionTopic)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

#End Region

#Region "   Protected Methods   "

#End Region

End Class
#End Region
