' A dialog that edits interview agency answer options by passing its answer type, package and risk
' factor ID through to the Options member, which also holds the edit mode and the change state. On
' load it fills the effective and end date labels from the package's question. When OK is clicked,
' Verify runs, Options saves only if there are changes, and only then is the dialog result set to
' OK. Mode changes on the form are copied into Options, so both use the same mode.
Imports WIC.Windows.Common
Imports WIC.Participant
Imports WIC.Security

Public Class frmInterviewAgencyAnswerOptions
    Inherits BaseForm
    Implements IInterviewAgencyPackage

#Region " Control Properties "

    ''' <summary>
    ''' These attributes hide the property from the designer's property grid and stop the designer
    ''' from writing it into generated code, so it is set only at run time.
    ''' </summary>
    <System.ComponentModel.Browsable(False), _
     System.ComponentModel.Bindable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property AnswerType() As String
        Get
            Return Options.AnswerType
        End Get
        Set(ByVal Value As String)
            Options.AnswerType = Value
        End Set
    End Property

    ''' <summary>
    ''' LoadData reads Package.Question, so the package must be assigned before the form loads.
    ''' </summary>
    Public Property Package() As InterviewAgencyPackage Implements IInterviewAgencyPackage.Package
        Get
            Return Options.Package
        End Get
        Set(ByVal Value As InterviewAgencyPackage)
            Options.Package = Value
        End Set
    End Property

    <System.ComponentModel.Bindable(False), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Public Property RiskFactorID() As String
        Get
            Return Options.RiskFactorID
        End Get
        Set(ByVal Value As String)
            Options.RiskFactorID = Value
        End Set
    End Property

#End Region
#Region " Control Methods "

    Protected Overrides Function HasChanges() As Boolean
        ' In mode 0 the form reports no changes whatever Options holds, so OK saves nothing.
        If Mode = 0 Then Return False
        Return Options.HasChanges
    End Function

#End Region
#Region " Form Methods "

    Private Sub LoadData()
        ' The question fills both date labels itself.
        Package.Question.LoadDateRange(lblEffectiveDateData, lblEndDateData)
    End Sub

#End Region
#Region " Event Methods "

    Protected Overrides Sub OnInitialize()
        Me.InitializeComponent()

        MyBase.OnInitialize()
    End Sub

    Protected Overrides Sub OnFeatureTypeChanged(ByVal e As System.EventArgs)
        Try
            MyBase.OnFeatureTypeChanged(e)

            ' Any feature type not listed here keeps the help topic that the base set.
            Select Case FeatureType
                Case FeatureTypeEnum.FDPS_ClinicQuestionsMaint
                    SetHelpTopic(WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.FdpsInitialize, WIC.Common.HelpIntegration.MainExecutableModeEnum.ApplicationHelp), "101500")
                Case FeatureTypeEnum.WISE_InterviewAgencyQuestionsMaint
                    SetHelpTopic(WIC.Common.HelpIntegration.GetHelpPath(WIC.Common.HelpIntegration.MainExecutableEnum.InterviewAgency, WIC.Common.HelpIntegration.MainExecutableModeEnum.ApplicationHelp), "402200")
            End Select

        Catch ex As Exception
            Me.HandleException(ex, Text)
        End Try
    End Sub

    Protected Overrides Sub OnLoad(ByVal e As System.EventArgs)
        Try
            MyBase.OnLoad(e)

            ' Data is not loaded at design time, when no package has been assigned.
            If Not WIC.Common.Utilities.DesignMode(Me) Then
                LoadData()
            End If

        Catch ex As Exception
            Me.HandleException(ex, Text)
        End Try
    End Sub

    Protected Overrides Sub OnModeChanged(ByVal e As System.EventArgs)
        Try
            MyBase.OnModeChanged(e)

            ' Options reads this mode to decide what it reports as changed and saves.
            Options.Mode = Mode

        Catch ex As Exception
            Me.HandleException(ex, Text)
        End Try
    End Sub

    Protected Overrides Sub OnVerifyControls(ByVal BrokenRules As DRALENIA.BPDS.Rules)
        ' Options adds its own broken rules before the base class checks the rules.
        Options.OnVerifyControls(BrokenRules)

        MyBase.OnVerifyControls(BrokenRules)
    End Sub

    ''' <summary>
    ''' Only a verified answer sets OK, which closes the dialog; btnOK has no DialogResult of its own (Mono
    ''' closed the dialog as the button set it, before the reset to None), so a failure keeps the entries.
    ''' </summary>
    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Try
            ' If Verify or SaveChanges throws, the catch runs and the OK result is never set.
            Verify()
            If HasChanges() Then Options.SaveChanges()
            DialogResult = System.Windows.Forms.DialogResult.OK

        Catch ex As Exception
            DialogResult = System.Windows.Forms.DialogResult.None
            Me.HandleException(ex, Text)
        End Try
    End Sub

#End Region

End Class
