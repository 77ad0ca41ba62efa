' Holds one name and value handed to a report. ReportData keeps arrays of it and serializes them
' with XmlSerializer so that they travel as text.
Namespace WIC.Reporting

    <Serializable()> _
    Public Class ReportParameter
        Implements IReportParameter

        Private mName As String
        Private mValue As Object

        ''' <summary>
        ''' XmlSerializer needs this public parameterless constructor when ReportData.XMLParameters
        ''' reads the array back.
        ''' </summary>
        Public Sub New()
        End Sub

        Public Sub New(ByVal Name As String, ByVal Value As Object)
            mName = Name
            mValue = Value
        End Sub

        Public Property Name() As String Implements IReportParameter.Name
            Get
                Return mName
            End Get
            Set(ByVal value As String)
                mName = value
            End Set
        End Property

        Public Property Value() As Object Implements IReportParameter.Value
            Get
                Return mValue
            End Get
            Set(ByVal value As Object)
                mValue = value
            End Set
        End Property

    End Class

End Namespace
