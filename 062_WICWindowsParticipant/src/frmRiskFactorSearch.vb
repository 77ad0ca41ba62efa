Imports WIC.Participant

''' <summary>
''' Finds risk factors in the list the certification offers: those whose code or description holds
''' the text entered (any case). The caller reads the positions of the matches in that list.
''' </summary>
Public Class frmRiskFactorSearch

    Private mRiskFactorReferences As RiskFactorReferences
    Private mWicStatusCode As String
    Private mAgeCategoryId As String
    Private mBreastfeedingCode As String
    Private mSearchedRiskFactorIndex As Integer = -1
    Private mSearchedRiskFactorIndexes As New ArrayList

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

#Region " Properties "

    ''' <summary>
    ''' The risk factors searched, in the order the caller shows them.
    ''' </summary>
    Public Property RiskFactorReferences() As RiskFactorReferences
        Get
            Return mRiskFactorReferences
        End Get
        Set(ByVal value As RiskFactorReferences)
            mRiskFactorReferences = value
        End Set
    End Property

    ''' <summary>
    ''' The participant's WIC category, for which the risk factors were chosen.
    ''' </summary>
    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal value As String)
            mWicStatusCode = value
        End Set
    End Property

    Public Property AgeCategoryId() As String
        Get
            Return mAgeCategoryId
        End Get
        Set(ByVal value As String)
            mAgeCategoryId = value
        End Set
    End Property

    Public Property BreastfeedingCode() As String
        Get
            Return mBreastfeedingCode
        End Get
        Set(ByVal value As String)
            mBreastfeedingCode = value
        End Set
    End Property

    ''' <summary>
    ''' The position of the last match in RiskFactorReferences; -1 when nothing matched.
    ''' </summary>
    Public Property SearchedRiskFactorIndex() As Integer
        Get
            Return mSearchedRiskFactorIndex
        End Get
        Set(ByVal value As Integer)
            mSearchedRiskFactorIndex = value
        End Set
    End Property

    ''' <summary>
    ''' The positions (Integer) of all matches in RiskFactorReferences, in list order.
    ''' </summary>
    Public ReadOnly Property SearchedRiskFactorIndexes() As ArrayList
        Get
            Return mSearchedRiskFactorIndexes
        End Get
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' Collects the positions of the risk factors whose code or description contains the text.
    ''' </summary>
    Private Sub Search(ByVal text As String)
        mSearchedRiskFactorIndexes.Clear()
        mSearchedRiskFactorIndex = -1
        If mRiskFactorReferences Is Nothing OrElse text.Length = 0 Then Return
        For index As Integer = 0 To mRiskFactorReferences.Count - 1
            Dim riskFactor As RiskFactorReference = mRiskFactorReferences(index)
            If ("" & riskFactor.RiskFactorCode).IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0 OrElse _
               ("" & riskFactor.Description).IndexOf(text, StringComparison.OrdinalIgnoreCase) >= 0 Then
                mSearchedRiskFactorIndexes.Add(index)
                mSearchedRiskFactorIndex = index
            End If
        Next
    End Sub

#End Region

#Region " Events "

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Search(txtSearch.Text.Trim())
        If mSearchedRiskFactorIndex = -1 Then
            MsgBox(ResourceManager.GetString(10013D), MsgBoxStyle.Information, Me.Text)
            Return
        End If
        Me.DialogResult = System.Windows.Forms.DialogResult.OK
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

#End Region

End Class
