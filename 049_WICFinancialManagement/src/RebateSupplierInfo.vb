''' <summary>
''' Bundles one RebateSupplier with its RebateManufacturerProducts and RebateAgreements collections
''' as three independent settable references. No code here links them, and nothing checks that the
''' products or agreements belong to the assigned supplier. Because InitObject is empty, each field
''' stays Nothing until its setter runs.
''' </summary>
Public Class RebateSupplierInfo
    Inherits DRALENIA.BPDS.BusinessObject

#Region "Member Variables"
    Private mRebateSupplier As RebateSupplier
    Private mRebateManufacturerProducts As RebateManufacturerProducts
    Private mRebateAgreements As RebateAgreements

#End Region

#Region "Properties"
    Public Property RebateSupplier() As RebateSupplier
        Get
            Return mRebateSupplier
        End Get
        Set(ByVal Value As RebateSupplier)
            mRebateSupplier = Value
        End Set
    End Property

    Public Property RebateManufacturerProducts() As RebateManufacturerProducts
        Get
            Return mRebateManufacturerProducts
        End Get
        Set(ByVal Value As RebateManufacturerProducts)
            mRebateManufacturerProducts = Value
        End Set
    End Property

    Public Property RebateAgreements() As RebateAgreements
        Get
            Return mRebateAgreements
        End Get
        Set(ByVal Value As RebateAgreements)
            mRebateAgreements = Value
        End Set
    End Property
#End Region

#Region "Methods"
    Protected Overrides Sub InitObject()
    End Sub

    ''' <summary>
    ''' Empty override, so no consistency check between the three members runs.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
#End Region

End Class
