' Extends the infant risk-factor list item with three integer counts. On initialization it
' replaces the inherited field mappings with RiskFactorAtCertWomanListItemMapping, loads
' FieldValues from those mappings, and resets all three counts to zero.
Imports WIC.CaseloadMgmt.Mapping
Imports DRALENIA.BPDS.Base

Public Class RiskFactorAtCertWomanListItem
    Inherits RiskFactorAtCertInfantListItem

    Private mPregnantCnt As Integer
    Private mBreastfedCnt As Integer
    Private mNBreastfedCnt As Integer

    Public Property PregnantCnt() As Integer
        Get
            Return mPregnantCnt
        End Get
        Set(ByVal value As Integer)
            mPregnantCnt = value
        End Set
    End Property

    Public Property BreastfedCnt() As Integer
        Get
            Return mBreastfedCnt
        End Get
        Set(ByVal value As Integer)
            mBreastfedCnt = value
        End Set
    End Property

    Public Property NBreastfedCnt() As Integer
        Get
            Return mNBreastfedCnt
        End Get
        Set(ByVal value As Integer)
            mNBreastfedCnt = value
        End Set
    End Property

    ''' <summary>
    ''' The mappings are assigned first because FieldValues.Load is handed the same FieldMappings
    ''' property that was just set.
    ''' </summary>
    Protected Overrides Sub InitObject()
        MyBase.FieldMappings = RiskFactorAtCertWomanListItemMapping.GetMappings
        '  Set Values
        Me.FieldValues.Load(MyBase.FieldMappings)
        ' The counts start at zero, so an item that is never filled reads as 0 rather than as an
        ' unset value.
        Me.mPregnantCnt = 0
        Me.mBreastfedCnt = 0
        Me.mNBreastfedCnt = 0
    End Sub

    ''' <summary>
    ''' Verify is empty, so this type adds no checks on its counts.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub
End Class
