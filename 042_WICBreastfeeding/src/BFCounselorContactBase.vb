''' <summary>
''' The participant, date and counselor of a breastfeeding counselor contact, shared by the
''' contact, its list item and the contact topic list item.
''' </summary>
Public MustInherit Class BFCounselorContactBase
    Inherits DRALENIA.BPDS.BusinessObject

    Protected mStateWicId As String
    Protected mContactDate As Date
    Protected mBFCounselorId As Integer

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

    Public Property BFCounselorId() As Integer
        Get
            Return mBFCounselorId
        End Get
        Set(ByVal Value As Integer)
            mBFCounselorId = Value
        End Set
    End Property

    Protected Overrides Sub InitObject()
        mStateWicId = ""
        mContactDate = Nothing
        mBFCounselorId = Nothing
    End Sub

    Public Overrides Sub Verify()
        ' insert verifications so Set methods
        ' can be called in any order

    End Sub

End Class 'BFCounselorContactBase
