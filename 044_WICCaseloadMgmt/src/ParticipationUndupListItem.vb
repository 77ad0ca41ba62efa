' Holds one row of an unduplicated participation listing: a service site code and name, a WIC
' status code, a participation period and a fiscal year. InitObject binds the row's field mappings
' to FieldValues and resets the fields. ParticipationUndupListItems returns these rows by index.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

''' <summary>
''' Business class for the listing of ParticipationUndup.
''' </summary>
Public Class ParticipationUndupListItem
        Inherits DRALENIA.BPDS.BusinessObject

#Region " Private Members "
        Private mServiceSiteId As String
        Private mServicesiteName As String
        Private mWicStatusCode As String
        Private mParticipationCYM As Integer
        Private mFiscalYear As Integer 
#End Region

#Region " Public Properties "
        Public Property ServiceSiteId() As String
            Get
                Return mServiceSiteId
            End Get
            Set(ByVal Value As String)
                mServiceSiteId = Value
            End Set
        End Property

        ''' <summary>
        ''' The member name ServicesiteName keeps its lower-case s and must be used as spelled.
        ''' </summary>
        Public Property ServicesiteName() As String
            Get
                Return mServicesiteName
            End Get
            Set(ByVal Value As String)
                mServicesiteName = Value
            End Set
        End Property

        Public Property WicStatusCode() As String
            Get
                Return mWicStatusCode
            End Get
            Set(ByVal Value As String)
                mWicStatusCode = Value
            End Set
        End Property

    Public Property ParticipationCYM() As Integer
            Get
                Return mParticipationCYM
            End Get
        Set(ByVal Value As Integer)
            mParticipationCYM = Value
        End Set
        End Property

    Public Property FiscalYear() As Integer
        Get
            Return mFiscalYear
        End Get
        Set(ByVal Value As Integer)
            mFiscalYear = Value
        End Set
    End Property
#End Region

#Region " Constructors "
        ''' <summary>
        ''' Creates a new ParticipationUndupList.
        ''' </summary>
        Public Sub New()
            ' MyBase.InitObject runs the base version, not the override below, so this line
            ' neither loads the mappings nor sets the empty-string defaults. Until the override
            ' runs, the string fields hold Nothing.
            Call MyBase.InitObject()
        End Sub
#End Region

#Region " Public Overloaded "
        ''' <summary>
        ''' Sets the object's properties to their 
        ''' default values.
        ''' </summary>
    Protected Overrides Sub InitObject()
        ' Mappings are assigned before FieldValues.Load, which takes them as its argument.
        FieldMappings = Mapping.ParticipationUndupListItemMapping.GetMappings()
        FieldValues.Load(FieldMappings)


        mServiceSiteId = ""
        mServicesiteName = ""
        mWicStatusCode = ""
        mParticipationCYM = 0
        mFiscalYear = 0
    End Sub 'InitObject

        ''' <summary>
        ''' Empty, so every value passes.
        ''' </summary>
        Public Overrides Sub Verify()
        End Sub
#End Region

End Class
