Imports WIC.Common

''' <summary>
''' Wraps a dsFoodInstrumentVoidReplaceReturn. The constructor keeps the reference it is given,
''' so changes show in the caller's dataset.
''' </summary>
Public Class FoodInstrumentVoidReplaceReturn
    Inherits BusinessManagerBase

    Private mDataSet As dsFoodInstrumentVoidReplaceReturn

    Public Property DataSet() As dsFoodInstrumentVoidReplaceReturn
        Get
            Return mDataSet
        End Get
        Set(ByVal Value As dsFoodInstrumentVoidReplaceReturn)
            mDataSet = Value
        End Set
    End Property

    Public Sub New(ByVal dataset As dsFoodInstrumentVoidReplaceReturn)

        MyBase.New()
        mDataSet = dataset

    End Sub

End Class
