Imports DRALENIA.BPDS
Imports WIC.Participant.Mapping

''' <summary>
''' Business object that holds the collection of Member Mid Cert Assessment Report List Item business objects.
''' </summary>
Public Class MidCertAssessmentReportListItems
    Inherits BusinessObjectCollection

    <System.Diagnostics.DebuggerNonUserCode()> _
    Public Sub New()
        MyBase.New()
    End Sub

#Region " Shadowed Item Property "

    ''' <summary>
    ''' This is Overridable as well as Shadows, so a derived collection may replace the typed
    ''' accessor. The cast throws InvalidCastException for any element of another type.
    ''' </summary>
    Public Overridable Shadows Property Item(ByVal index As Integer) As WIC.Participant.MidCertAssessmentReportListItem
        Get
            Return DirectCast(MyBase.Item(index), WIC.Participant.MidCertAssessmentReportListItem)
        End Get
        Set(ByVal Value As WIC.Participant.MidCertAssessmentReportListItem)
            MyBase.Item(index) = Value
        End Set
    End Property
#End Region

End Class
