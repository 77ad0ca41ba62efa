''' <summary>
''' RiskFactorThreshold collection class
''' </summary>
''' <remarks>This class implements a collection of RiskFactorThreshold.</remarks>
Public Class RiskFactorThresholds
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Default assigned risk factor threshold
    ''' </summary>
    Default Public Shadows Property Item(ByVal index As Integer) As RiskFactorThreshold
        Get
            Return CType(MyBase.Item(index), RiskFactorThreshold)
        End Get
        Set(ByVal Value As RiskFactorThreshold)
            MyBase.Item(index) = Value
        End Set
    End Property

    ''' <summary>
    ''' Method to return the RiskFactorThresholds not currrently selected by the user in the 
    '''   List maintenance routine. 
    ''' </summary>
    ''' <param name="rfThresholds">RiskFactorThresholds to compare to current collection.</param>
    ''' <returns>Complement riskFactor objects that are not selected in the current collection.</returns>
    Public Function GetComplement(ByVal rfThresholds As RiskFactorThresholds) As RiskFactorThresholds
        Dim x As Integer
        Dim y As Integer
        Dim isFound As Integer
        Dim rfcomplement As New RiskFactorThresholds

        ' Nothing is treated as empty, so every threshold is returned.
        If rfThresholds Is Nothing Then
            rfThresholds = New RiskFactorThresholds
        End If

        For x = 0 To Me.Count - 1
            For y = 0 To rfThresholds.Count - 1
                ' A threshold counts as selected only when ThresholdId, AssignmentType and
                ' OperationPriority all match. The same ThresholdId with another priority is
                ' still returned in the complement.
                If Me.Item(x).ThresholdId = rfThresholds.Item(y).ThresholdId And _
                   Me.Item(x).AssignmentType = rfThresholds.Item(y).AssignmentType And _
                   Me.Item(x).OperationPriority = rfThresholds.Item(y).OperationPriority Then
                    isFound = 1
                End If
            Next

            If isFound <> 1 Then
                rfcomplement.Add(Me.Item(x))
            End If

            ' This reset is required so one match does not hide later thresholds.
            isFound = 0
        Next

        Return rfcomplement
    End Function

   
    ''' <summary>
    ''' Get the riskFactorReferences whose code matches a risk factor on the
    ''' given risk factor list.  (Used to slice a risk list down to the 
    '''   references so we can calculate the changes done to the risk factors 
    '''   by this component.)
    ''' </summary>
    ''' <param name="rfThresholds">riskfactorthresholds</param>
    ''' <returns>RiskFactorThresholds</returns>
    Public Function GetIntersection(ByVal rfThresholds As RiskFactorThresholds) As RiskFactorThresholds
        Dim x As Integer
        Dim y As Integer
        Dim intersection As New RiskFactorThresholds

        ' Nothing gives an empty result.
        If Not rfthresholds Is Nothing Then
            For x = 0 To rfthresholds.Count - 1
                For y = 0 To Me.Count - 1
                    ' Result order follows rfThresholds. Each entry there adds only the first
                    ' matching item of this collection, and a repeated entry adds that item
                    ' again.
                    If Me.Item(y).ThresholdId = rfthresholds.Item(x).ThresholdId And
                        Me.Item(y).AssignmentType = rfthresholds.Item(x).AssignmentType And
                       Me.Item(y).OperationPriority = rfthresholds.Item(x).OperationPriority Then
                        intersection.Add(Me.Item(y))
                        Exit For
                    End If
                Next
            Next
        End If

        Return intersection
    End Function
End Class
