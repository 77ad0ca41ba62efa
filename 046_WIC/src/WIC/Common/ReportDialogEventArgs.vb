' Holds a clinic id string, a start date, an end date and a result count as read/write properties
' over private fields. There is no validation, so StartDate may follow EndDate and the count may
' be zero or negative.
Namespace WIC.Common
    Public Class ReportDialogEventArgs
#Region " Fields "

        ''' <summary>
        ''' Stored exactly as given; the string is not split or checked here.
        ''' </summary>
        Private mSelectedClinicIds As String
        ''' <summary>
        ''' Left unset, both dates keep Date's default value, Date.MinValue.
        ''' </summary>
        Private mStartDate As Date
        Private mEndDate As Date
        Private mResultCollectionCount As Integer

#End Region

        Public Property SelectedClinicIds() As String
            Get
                Return mSelectedClinicIds
            End Get
            Set(ByVal Value As String)
                mSelectedClinicIds = Value
            End Set
        End Property
        Public Property StartDate() As Date
            Get
                Return mStartDate
            End Get
            Set(ByVal Value As Date)
                mStartDate = Value
            End Set
        End Property
        Public Property EndDate() As Date
            Get
                Return mEndDate
            End Get
            Set(ByVal Value As Date)
                mEndDate = Value
            End Set
        End Property
        Public Property ResultCollectionCount() As Integer
            Get
                Return mResultCollectionCount
            End Get
            Set(ByVal Value As Integer)
                mResultCollectionCount = Value
            End Set
        End Property
    End Class
End Namespace
