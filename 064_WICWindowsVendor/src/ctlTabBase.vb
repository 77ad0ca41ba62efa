' Base user control that derived controls inherit for mode-based access checks and shared helpers.
' Mode drives both RequestedAccess and RequestedAccessVerb. The question, rule-failure and
' exception helpers go through the hosting form when there is one. CheckPreConditionsOK and
' HasChanges are overridable hooks whose defaults pass every check and report no changes.
' RaiseVendorInfoChanged passes a change kind and vendor ID to any handler of OnVendorInfoChange.
Imports Wic.Common.Utilities
Imports Wic.Common

Public Class ctlTabBase : Inherits UserControl

#Region " Member Variables "

    Public Event OnVendorInfoChange(ByVal infoTypeChanged As WIC.Vendor.VendorInfoChangedEnum, ByVal vendorID As String)

    ''' <summary>
    ''' Created on first read of ResourceManager and then reused for the life of the control.
    ''' </summary>
    Private mResourceManager As WIC.Common.ResourceManager

#End Region

#Region " Properties "

    Private ReadOnly Property CurrentStaffMember() As WIC.Security.IStaffMember
        Get
            ' Read from the application manager on each access and never cached here.
            Return WIC.Shared.Security.ApplicationManager.CurrentStaffMember
        End Get
    End Property

    ''' <summary>
    ''' The only input to RequestedAccess and RequestedAccessVerb.
    ''' </summary>
    Public Property Mode() As Windows.Common.FormModeTypeEnum

    Public ReadOnly Property ResourceManager() As WIC.Common.ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If
            Return mResourceManager
        End Get
    End Property

    ''' <summary>
    ''' Nothing while the control is not hosted. DirectCast throws if the hosting form is not a
    ''' DRALENIA.BPDS form.
    ''' </summary>
    Public Shadows ReadOnly Property ParentForm() As DRALENIA.BPDS.Windows.Forms.Form
        Get
            Return DirectCast(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form)
        End Get
    End Property

    Public ReadOnly Property RequestedAccess() As WIC.Security.AccessLevelTypeEnum
        Get
            ' Any Mode other than Add, Edit or View maps to None.
            Select Case Mode
                Case Windows.Common.FormModeTypeEnum.Add
                    Return WIC.Security.AccessLevelTypeEnum.Add
                Case Windows.Common.FormModeTypeEnum.Edit
                    Return WIC.Security.AccessLevelTypeEnum.Edit
                Case Windows.Common.FormModeTypeEnum.View
                    Return WIC.Security.AccessLevelTypeEnum.View
                Case Else
                    Return WIC.Security.AccessLevelTypeEnum.None
            End Select
        End Get
    End Property

    Public ReadOnly Property RequestedAccessVerb() As String
        Get
            ' Returns a lower-case word, with "access" for any Mode other than Add, Edit or View.
            Select Case Mode
                Case Windows.Common.FormModeTypeEnum.Add
                    Return "add"
                Case Windows.Common.FormModeTypeEnum.Edit
                    Return "edit"
                Case Windows.Common.FormModeTypeEnum.View
                    Return "view"
                Case Else
                    Return "access"
            End Select
        End Get
    End Property

#End Region

#Region " Shared Code "

    Public Function AskQuestion(ByVal Prompt As String) As MsgBoxResult
        ' DefaultButton2 makes No the default answer. The caption is the hosting form's text, or
        ' empty while the control is not hosted.
        Return MsgBox(Prompt, _
                      MsgBoxStyle.DefaultButton2 _
                      Or MsgBoxStyle.Question _
                      Or MsgBoxStyle.YesNo, _
                      If(Me.ParentForm IsNot Nothing, Me.ParentForm.Text, ""))
    End Function

    Public Overridable Function CheckPreConditionsOK() As Boolean
        ' The base version always passes, so only overriding controls can block an action.
        Return True
    End Function

    Public Overridable Function HasChanges() As Boolean
        Return False
    End Function

    Public Sub RaiseBusinessException(ByVal Prompt As String, _
                                      Optional ByVal Tag As String = Nothing)
        ' Wraps the prompt as a single exception-level rule and throws, so this Sub never returns
        ' normally. Tag is passed through as given, Nothing by default.
        Dim Rules As New DRALENIA.BPDS.Rules
        Rules.Add(New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Exception, Prompt, Tag, ""))
        Throw New DRALENIA.BPDS.FormVerificationException(Rules)
    End Sub

    Public Sub HandleException(ByVal Ex As Exception)
        ' While not hosted, the exception goes back to the caller. Once hosted, the form handles
        ' it with its own text as the caption.
        If Me.ParentForm Is Nothing Then
            Throw Ex
        Else
            Me.ParentForm.HandleException(Ex, ParentForm.Text)
        End If
    End Sub

    Public Sub RaiseVendorInfoChanged(ByVal infoTypeChanged As WIC.Vendor.VendorInfoChangedEnum, _
                                       Optional ByVal vendorID As String = "")
        RaiseEvent OnVendorInfoChange(infoTypeChanged, vendorID)
    End Sub

#End Region

End Class
