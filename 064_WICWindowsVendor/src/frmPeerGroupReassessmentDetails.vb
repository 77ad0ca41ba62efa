' Shows how a store was matched for peer-group reassessment, as read-only labels. The constructor
' keeps the DataTable, and the Load handler fills the labels from its first row. A numeric column
' name picks which criterion label gets the value, and the suggested peer group comes from a named
' column.
Imports WIC.Common

Public Class frmPeerGroupReassessmentDetails
    Private mDetails As New DataTable

    Public Sub New(ByVal MatchDetails As DataTable)
        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
       
        mDetails = MatchDetails
    End Sub

    Private Sub frmPeerGroupReassessmentDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Icon = ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.List)

        'load help provider info
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
        HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider1.SetHelpKeyword(Me, "23400")

        ' Row 0 must exist. Columns whose value is null, or whose name is not numeric, leave their
        ' label unchanged.
        For i As Integer = 0 To mDetails.Columns.Count - 1
            'Only pull back the columns filled in
            If Not IsDBNull(mDetails(0).Item(i)) Then
                If IsNumeric(mDetails.Columns.Item(i).ColumnName) Then
                    ' A column named "3" converts to 3 and fills the square feet label. Numbers
                    ' outside 0 to 7 match no case.
                    Select Case CType(mDetails.Columns.Item(i).ColumnName, Integer)
                        Case 0 ' Sales Volume
                            lblSales.Text = mDetails(0).Item(i)
                        Case 1 ' WIC Sales
                            lblWICSales.Text = mDetails(0).Item(i)
                        Case 2 ' Number of registers
                            lblRegisters.Text = mDetails(0).Item(i)
                        Case 3 ' Square Feet
                            lblSquareFeet.Text = mDetails(0).Item(i)
                        Case 4 ' Geographic Area
                            lblGeographicArea.Text = mDetails(0).Item(i)
                        Case 5 ' Store Type
                            lblStoreType.Text = mDetails(0).Item(i)
                        Case 6 ' Scanner or Non-Scanner
                            lblScanners.Text = mDetails(0).Item(i)
                        Case 7 ' Percent Participants
                            lblAbove50Percent.Text = mDetails(0).Item(i)
                    End Select
                End If
            End If

        Next

        ' Unlike the loop, this read has no null check, so the table needs a SuggestedPeerGroup
        ' column.
        lblSuggestedPeerGroup.Text = mDetails(0)("SuggestedPeerGroup")

    End Sub


    Private Sub btnClose_Click(ByVal sender As Object, ByVal e As EventArgs) Handles btnClose.Click
        ' Setting DialogResult closes the dialog when it is shown modally.
        DialogResult = DialogResult.Cancel
    End Sub
End Class
