''' <summary>
''' Report dialog asking for a From/To date range, with the report destination of its base. With
''' CheckIsDateGreater set, a From date later than the To date is refused.
''' </summary>
Public Class frmReportDialogBaseDateRange
    Inherits WIC.Windows.Common.frmReportDialogWithDateRange

    Private mCheckIsDateGreater As Boolean

    ''' <summary>
    ''' When set, Verify refuses a From date later than the To date.
    ''' </summary>
    Public Property CheckIsDateGreater() As Boolean
        Get
            Return mCheckIsDateGreater
        End Get
        Set(ByVal value As Boolean)
            mCheckIsDateGreater = value
        End Set
    End Property

    ''' <summary>
    ''' Both dates are required; with CheckIsDateGreater the checks of the date range dialog
    ''' apply, From not later than To among them.
    ''' </summary>
    Public Overrides Sub Verify()
        If mCheckIsDateGreater Then
            MyBase.Verify()
            Return
        End If

        Dim lRules As New DRALENIA.BPDS.Rules
        ClearHalo()
        If StartDate = Date.MinValue Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10024D).Replace("{Control Label}", lblFrom.Text), String.Empty, CStr(uccFrom.Tag))
        End If
        If EndDate = Date.MinValue Then
            lRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Error, WIC.Common.ResourceManager.GetString(10024D).Replace("{Control Label}", lblToDate.Text), String.Empty, CStr(uccTo.Tag))
        End If
        If lRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(lRules)
        End If
    End Sub

End Class
