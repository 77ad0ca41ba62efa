' Builds and disposes of the control and declares its instance state: flags, initial values, a
' broken-rules object, required fields and a list of integers.
#Region "Imports"

Imports Wic.Common
Imports Wic.Common.ResourceManager
Imports Infragistics.Win
Imports Infragistics.Win.UltraWinGrid

#End Region

#Region "Namespace WIC.Windows.Participant"
#Region "Part I : Class ctlHealthInformation"

Partial Public Class ctlHealthInformation
    Inherits Windows.Participant.ctlParticipantControlBase

#Region "Local Variables"

    ' BROKEN RULES COLLECTION
    Private ReadOnly mResourceManager As New WIC.Common.ResourceManager()

    ''' <summary>
    ''' WithEvents lets methods of this class handle the rules object's events through Handles
    ''' clauses.
    ''' </summary>
    Private WithEvents mBrokenRules As New DRALENIA.BPDS.Rules()

    Private mIBPButtonFocus As Boolean = False
    Private mPassedVerification As Boolean = False
    ''' <summary>
    ''' Starts True, unlike the other flags, so the control begins in its loading state.
    ''' </summary>
    Private Loading As Boolean = True
    Private mTerminateMother As Boolean = False
    Private mInitChkBFNowState As Boolean = False
    Private mInitChkBFBeyondOne As Boolean = False
    Private mInitCboBFAmount As String = String.Empty
    Dim mRequiredFields As New WIC.Utilities.RequiredFields
    Dim mBFReasonsStopped As New List(Of Integer)

    Private mDisabledBackColor As System.Drawing.Color = System.Drawing.SystemColors.Control
    Private mDisabledForeColor As System.Drawing.Color = System.Drawing.SystemColors.GrayText
    Private hasChecked As Boolean = True

#End Region

    ''' <summary>
    ''' The field initializers above run before InitializeComponent builds the designer-defined
    ''' child controls.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Components are released only on an explicit Dispose, not from finalization, while the
        ' base call runs in both cases.
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub


End Class

#End Region
#End Region
