' Typed collection of VendorTrainingListItem rows that also carries training-level values for the
' whole list: type, description, date and event type. The default indexer casts stored elements to
' VendorTrainingListItem. The extra properties are plain fields with no link to the items
' themselves.
Imports WIC.Vendor.Mapping
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.LocalCache

Public Class VendorTrainingListItems
    Inherits BusinessObjectCollection

    Private mTrainingType As String
    Private mTrainingDescription As String
    Private mTrainingDate As String
    Private mEventType As String

    Default Public Shadows Property Item(ByVal index As Integer) As VendorTrainingListItem
        Get
            Return CType(MyBase.Item(index), VendorTrainingListItem)
        End Get
        Set(ByVal Value As VendorTrainingListItem)
            MyBase.Item(index) = Value
        End Set
    End Property

    Public Property TrainingType() As String
        Get
            Return mTrainingType
        End Get
        Set(ByVal Value As String)
            mTrainingType = Value
        End Set
    End Property

    Public Property TrainingDescription() As String
        Get
            Return mTrainingDescription
        End Get
        Set(ByVal Value As String)
            mTrainingDescription = Value
        End Set
    End Property

    ''' <summary>
    ''' The date is kept in a String field, so the setter turns the Date into text and the getter
    ''' converts that text back to a Date using the current culture.
    ''' </summary>
    Public Property TrainingDate() As Date
        Get
            Return mTrainingDate
        End Get
        Set(ByVal Value As Date)
            mTrainingDate = Value
        End Set
    End Property

    Public Property EventType() As String
        Get
            Return mEventType
        End Get
        Set(ByVal Value As String)
            mEventType = Value
        End Set
    End Property

End Class
