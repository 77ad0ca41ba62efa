' Holds a dsBreastPumpIssuance dataset for breast pump issuance and hands the same instance back
' through the Dataset property and LoadBreastPumpIssuance.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports BPDS.Com.SDC.Common

Public Class BreastPumpIssuance

    Inherits WIC.Common.BusinessManagerBase

    Private mDS As dsBreastPumpIssuance

    Public Property Dataset() As dsBreastPumpIssuance
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsBreastPumpIssuance)
            mDS = Value
        End Set
    End Property
    Public Sub New(ByVal BreastPumpIssuanceDataset As dsBreastPumpIssuance)
        mDS = New dsBreastPumpIssuance
        mDS = BreastPumpIssuanceDataset
    End Sub '' New

    ''' <summary>
    ''' Returns the held dataset instance unchanged, which is the same object passed to the
    ''' constructor or to the Dataset setter.
    ''' </summary>
    Public Function LoadBreastPumpIssuance(ByVal agencyId As String, ByVal clinicId As String, ByVal subClassType As String, ByVal subClassUse As String, ByVal fromDate As Date, ByVal toDate As Date) As dsBreastPumpIssuance
        Return mDS
    End Function
End Class
