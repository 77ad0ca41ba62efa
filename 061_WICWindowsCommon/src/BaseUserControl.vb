Imports System.ComponentModel
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Security

''' <summary>
'''  Component for hosting controls below a NavBar control.
''' </summary>
Public Class BaseUserControl
    Inherits System.Windows.Forms.UserControl

#Region " Events "

    ''' <summary>
    ''' Raised only by HandleException, when the control has no parent form.
    ''' </summary>
    Public Event ExceptionOccured(ByVal sender As Object, ByVal ex As System.Exception)
    Public Event FeatureTypeChanged(ByVal sender As Object, ByVal e As System.EventArgs)
    Public Event ModeChanged(ByVal sender As Object, ByVal e As System.EventArgs)

#End Region

#Region " Properties "

    ''' <summary>
    ''' Read from the application-wide manager on every access and not cached.
    ''' </summary>
    Protected Overridable ReadOnly Property CurrentStaffMember() As WIC.Security.IStaffMember
        Get
            Return WIC.Shared.Security.ApplicationManager.CurrentStaffMember
        End Get
    End Property

    ''' <summary>
    '''   FeatureTyp for the form. This is used to determine additional access
    '''   for the current mode.
    ''' </summary>
    <Browsable(False)> _
        <Bindable(False)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public Overridable Property FeatureType() As FeatureTypeEnum
        Get
            Return mFeatureType
        End Get
        Set(ByVal Value As FeatureTypeEnum)
            mFeatureType = Value
            ' CheckAccess checks nothing while FeatureType is zero or less.
            OnFeatureTypeChanged(EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    '''  Name of this form as it appears in the system's security system.
    ''' </summary>
    <Browsable(False)> _
        <Bindable(False)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public Overridable Property SecurityItemName() As String
        Get
            ' Used only in the access-denied message. Unlike BaseForm it is not taken from the
            ' title and starts empty, so the host sets it.
            Return mSecurityItemDescription
        End Get
        Set(ByVal Value As String)
            mSecurityItemDescription = Value
        End Set
    End Property

    <Browsable(False)> _
        <Bindable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Public Overridable Shadows Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            ' Raises ModeChanged on every assignment and runs no access check; CheckAccess is
            ' called separately.
            mMode = Value
            OnModeChanged(EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' The cast fails if the hosting form does not derive from
    ''' DRALENIA.BPDS.Windows.Forms.Form. With no parent form it returns Nothing, which
    ''' ClearHalo, AskQuestion and HandleException allow for.
    ''' </summary>
    Public Overridable Shadows ReadOnly Property ParentForm() As DRALENIA.BPDS.Windows.Forms.Form
        Get
            Return CType(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form)
        End Get
    End Property

    ''' <summary>
    ''' Returns an access level, not a verb, using the same mode mapping as
    ''' BaseForm.AccessLevel; keep both in step.
    ''' </summary>
    <Browsable(False)> _
    <Bindable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overridable ReadOnly Property RequestedAccess() As AccessLevelTypeEnum
        Get
            Select Case Mode
                Case FormModeTypeEnum.fmtAdd
                    Return AccessLevelTypeEnum.AddCondition
                Case FormModeTypeEnum.fmtEdit
                    Return AccessLevelTypeEnum.CheckCondition
                Case FormModeTypeEnum.fmtView
                    Return AccessLevelTypeEnum.ViewCondition
                Case Else
                    Return AccessLevelTypeEnum.NoCondition
            End Select
        End Get
    End Property

    <Browsable(False)> _
    <Bindable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overridable ReadOnly Property RequestedAccessVerb() As String
        Get
            Select Case Mode
                Case FormModeTypeEnum.fmtAdd
                    Return SecurityUtilities.GetAccessVerbString(AccessVerb.Add).ToLower
                Case FormModeTypeEnum.fmtEdit
                    ' Edit mode is described with the Amend verb.
                    Return SecurityUtilities.GetAccessVerbString(AccessVerb.Amend).ToLower
                Case FormModeTypeEnum.fmtView
                    Return SecurityUtilities.GetAccessVerbString(AccessVerb.View).ToLower
                Case Else
                    Return SecurityUtilities.GetAccessVerbString(AccessVerb.None).ToLower
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Required only when the control is visible, enabled and registered through the setter; a
    ''' read-only TextBoxBase counts as not enabled. Control.Visible is False while any parent
    ''' is hidden, so a control inside a hidden container is never required.
    ''' </summary>
    Default Protected Overridable Property IsRequired(ByVal oControl As Control) _
        As Boolean
        Get
            Dim blnEnabled As Boolean
            Dim blnVisible As Boolean

            blnVisible = oControl.Visible
            blnEnabled = False
            If TypeOf oControl Is TextBoxBase Then
                With CType(oControl, TextBoxBase)

                    blnEnabled = .Enabled AndAlso Not .ReadOnly
                End With
            Else
                ' Other controls have Enabled read by reflection; if no such property is found
                ' the control stays disabled and so is never required.
                Dim oInfo As Reflection.PropertyInfo = _
                    oControl.GetType().GetProperty("Enabled", _
                        Reflection.BindingFlags.IgnoreCase Or _
                        Reflection.BindingFlags.Instance Or _
                        Reflection.BindingFlags.Static Or _
                        Reflection.BindingFlags.Public Or _
                        Reflection.BindingFlags.SetProperty)

                If Not (oInfo Is Nothing) Then
                    blnEnabled = CBool(oInfo.GetValue(oControl, CType(Nothing, Object())))
                End If
            End If

            If blnVisible Then
                If blnEnabled Then
                    If mRequiredControls IsNot Nothing AndAlso _
                       mRequiredControls.Contains(oControl) Then
                        Return True
                    End If
                End If
            End If
            Return False
        End Get
        Set(ByVal Value As Boolean)
            ' The list is created on the first set. Adding twice keeps one entry and removing
            ' an unlisted control does nothing. Controls are matched by reference and held
            ' until removed.
            If mRequiredControls Is Nothing Then _
                mRequiredControls = New List(Of Control)
            If Value AndAlso Not mRequiredControls.Contains(oControl) Then
                mRequiredControls.Add(oControl)
            ElseIf Not Value AndAlso mRequiredControls.Contains(oControl) Then
                mRequiredControls.Remove(oControl)
            End If
        End Set
    End Property

    ''' <summary>
    '''  Returns the resource manager for the current form.
    ''' </summary>
    ''' <remarks>
    ''' <para>
    '''  This property is used to manage strings for an application
    '''  instance.  Globalization issues are managed by the resource
    '''  manager.
    ''' </para>
    ''' </remarks>
    Protected Overridable ReadOnly Property ResourceManager() As ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New ResourceManager()
            End If
            Return mResourceManager
        End Get
    End Property

#End Region

#Region " Methods "

    Protected Overridable Function AskQuestion(ByVal Prompt As String) As MsgBoxResult
        ' No is the default button, so Enter answers No. The caption is the parent form's
        ' title, or empty when there is none.
        Return MsgBox(Prompt, _
                      MsgBoxStyle.YesNo Or MsgBoxStyle.Question Or MsgBoxStyle.DefaultButton2, _
                      If(ParentForm IsNot Nothing, ParentForm.Text, ""))
    End Function

    ''' <summary>
    '''  Check if the current user can go to the current mode.
    ''' </summary>
    ''' <remarks>
    '''  <para>
    '''    Back Compatibility:
    '''    <arg type="bullet">
    '''      <error>
    '''        Replaced by CheckAccess(ByVal AccessVerb As AccessVerb)
    '''      </error>
    '''    </arg>
    '''   </para>
    ''' </remarks>
    Public Overridable Function CheckPreConditionsOK() As Boolean
        ' CheckAccess runs with the verb that matches the current Mode. A denial arrives as the
        ' exception from CheckAccess, so the return value is always True.
        Dim modeVerb As AccessVerb = AccessVerb.None
        Select Case Mode
            Case FormModeTypeEnum.fmtAdd
                modeVerb = AccessVerb.Add
            Case FormModeTypeEnum.fmtEdit
                modeVerb = AccessVerb.Amend
            Case FormModeTypeEnum.fmtView
                modeVerb = AccessVerb.View
        End Select
        CheckAccess(modeVerb)
        Return True

    End Function

    ''' <summary>
    '''  Check if the current user can perform the current mode. 
    ''' </summary>
    ''' <remarks>
    '''  <para>
    '''    Code to check access over and above that checked by signon.  This 
    '''    includes additional checks that exceed the requirements of non
    '''    control hosting forms and security to the control level on a form
    '''    level basis.
    '''  </para>
    ''' </remarks>
    Public Overridable Sub CheckAccess(ByVal AccessVerb As AccessVerb)

        If FeatureType > 0 Then

            ' The verb becomes the lowest permission level that allows it before the staff
            ' member is asked.
            Dim minAccess As AccessLevelTypeEnum = _
                WIC.Security.SecurityUtilities.GetMinimumAccessLevel(AccessVerb)

            Dim verbDescr As String = Nothing
            If Not CurrentStaffMember.HasPermission(minAccess, FeatureType) Then
                verbDescr = WIC.Security.SecurityUtilities.GetAccessVerbString(AccessVerb).ToLower()

                ' Actually prevent the user from getting to the form.
                WIC.Common.ResourceManager.ThrowStandardMessage( _
                    5109D, _
                    verbDescr, SecurityItemName)
            End If

        End If
    End Sub

    Public Overridable Sub Clear()
        ' No common processing.
    End Sub

    Public Overridable Sub ClearHalo()
        ' Without a parent form there is no halo to clear.
        If ParentForm IsNot Nothing Then ParentForm.ClearHalo()
    End Sub

    Public Overridable Function HasChanges() As Boolean
        Return False
    End Function

    Protected Sub RaiseBusinessException(ByVal Prompt As String, _
                                      Optional ByVal Tag As String = Nothing)

        ' The prompt becomes a single error-level rule with an optional tag; this method
        ' always ends by throwing.
        Dim rls As New Rules()
        Dim rl As New Rule( _
            Rule.LevelTypeEnum.ltError, _
            Prompt, _
            Tag, _
            "")
        rls.Add(rl)
        Throw New FormVerificationException(rls)
    End Sub

    Protected Overridable Sub HandleException(ByVal ex As Exception)

        ' Allow control forms to use without parents.
        If ParentForm Is Nothing Then
            ' With no parent form the exception goes to ExceptionOccured; if no handler is
            ' attached, RaiseEvent does nothing and the exception is not reported.
            RaiseEvent ExceptionOccured(Me, ex)
        Else
            ' With a parent, the form reports the exception under its own title.
            ParentForm.HandleException(ex, ParentForm.Text)
        End If
    End Sub

    Protected Overridable Sub OnFeatureTypeChanged(ByVal e As System.EventArgs)
        RaiseEvent FeatureTypeChanged(Me, e)
    End Sub

    Protected Overridable Sub OnModeChanged(ByVal e As System.EventArgs)
        RaiseEvent ModeChanged(Me, e)
    End Sub

    ''' <summary>
    '''   Requests that the form verify the contents the of the controls on
    '''   the form.  Adds controls that are in error to the collection.  Some
    '''   controls can be marked required dynamically.  Password controls are
    '''   marked required based on a data bound check for empty passwords.
    ''' </summary>
    ''' <param name="BrokenRules"></param>
    Public Overridable Sub OnVerifyControls(ByVal BrokenRules As Rules)
        ' Implemented in deriving classes.
    End Sub

#End Region

#Region " Member Variables "

    Private mFeatureType As FeatureTypeEnum = FeatureTypeEnum.None
    Private mSecurityItemDescription As String = String.Empty
    Private mMode As FormModeTypeEnum
    Private mRequiredControls As List(Of Control)
    Private mResourceManager As ResourceManager

#End Region

End Class
