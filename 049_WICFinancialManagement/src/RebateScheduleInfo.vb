''' <summary>
''' Bundles a RebateSchedules collection with RebateAgreementItems and RebateAgreementItemRxs
''' collections as three separately settable references. Only the property setters assign the
''' fields, so each one stays Nothing until a caller sets it. InitObject and Verify are overridden
''' with empty bodies, so no defaults are created and no check runs on the three values or between
''' them.
''' </summary>
Public Class RebateScheduleInfo
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    Private mRebateSchedules As RebateSchedules
    Private mRebateAgreementItems As RebateAgreementItems
    Private mRebateAgreementItemRxs As RebateAgreementItemRxs
#End Region

#Region "Properties"
    Public Property RebateSchedules() As RebateSchedules
        Get
            Return mRebateSchedules
        End Get
        Set(ByVal Value As RebateSchedules)
            mRebateSchedules = Value
        End Set
    End Property

    Public Property RebateAgreementItems() As RebateAgreementItems
        Get
            Return mRebateAgreementItems
        End Get
        Set(ByVal Value As RebateAgreementItems)
            mRebateAgreementItems = Value
        End Set
    End Property

    Public Property RebateAgreementItemRxs() As RebateAgreementItemRxs
        Get
            Return mRebateAgreementItemRxs
        End Get
        Set(ByVal Value As RebateAgreementItemRxs)
            mRebateAgreementItemRxs = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Protected Overrides Sub InitObject()
    End Sub

    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
