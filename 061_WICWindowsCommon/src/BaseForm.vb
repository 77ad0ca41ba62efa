Imports System.ComponentModel
Imports DRALENIA.BPDS
Imports WIC.Common
Imports WIC.Security

''' <summary>
'''     Provides a base class that exposes properties and methods for managing
'''     security.
''' </summary>
''' <remarks>
'''  <para>
'''   Changes to this class may cause a break in existing forms that utilize
'''   this class. Changes to this class must be communicated to all developers
'''   and the application built on Release 6 must be tested for regression.
'''  </para> 
'''  <para>
'''   Properties Remarks:
'''   <list type="bullet">
'''     <item>
'''       <description>
'''         <b>Base Class Surrogatism</b><br />  These properties hide the
'''         property in the parent that allows the designer to interact with
'''         the property.  Other controls play with the Visibility of fields,
'''         not generally forms.  Forms follow different rules.
'''       </description>
'''       <description>
'''          <b>AccessLevel</b> <br />  Hides parent implementation.  Base 
'''          forms need not support this property, so it was removed.  This 
'''          is a read-only property that only works at runtime.
'''       </description>
'''      </item>
'''   </list>
'''  </para>
''' </remarks>
Public Class BaseForm

#Region "  Events  "

    Public Delegate Sub InitializeEventHandler(ByVal sender As Object, _
                                               ByVal e As System.EventArgs)
    Public Delegate Sub VerifyControlsEventHandler(ByVal sender As Object, _
        ByVal BrokenRules As Rules)
    Public Delegate Sub FeatureTypeChangedEventHandler(ByVal sender As Object, _
        ByVal e As System.EventArgs)
    Public Delegate Sub ModeChangedEventHandler(ByVal sender As Object, _
        ByVal e As System.EventArgs)
    Public Delegate Sub RequestedAccessChangedEventHandler(ByVal sender As Object, _
        ByVal e As System.EventArgs)

    Public Event Initialize As InitializeEventHandler
    ''' <summary>
    ''' Shadows hides the inherited event of the same name, so handlers attached here and
    ''' handlers on the base class event are separate lists; OnVerifyControls raises only this
    ''' one.
    ''' </summary>
    Public Shadows Event VerifyControls As VerifyControlsEventHandler
    Public Event FeatureTypeChanged As FeatureTypeChangedEventHandler
    Public Event ModeChanged As ModeChangedEventHandler
    Public Event RequestedAccessChanged As RequestedAccessChangedEventHandler

#End Region

#Region " Constructors "

    ''' <summary>
    ''' Every other constructor chains here, so OnInitialize, and with it InitializeComponent,
    ''' runs once per form before any overload sets title, feature or mode. Because OnInitialize
    ''' is overridable, an override runs before the deriving class's constructor body has
    ''' started.
    ''' </summary>
    Public Sub New()
        MyBase.New()

        OnInitialize()
    End Sub

    Public Sub New(ByVal FormTitle As String)
        Me.New()

        ' Prevent the reset of the form if it is in the designer.
        If Not DesignMode Then
            ' Set after Me.New() so it replaces the designer title "AppForm"; SecurityItemName
            ' reads this text.
            Me.Text = FormTitle
        End If
    End Sub

    Public Sub New(ByVal FormTitle As String, ByVal FeatureType As FeatureTypeEnum)
        Me.New()

        ' Prevent the reset of the form if it is in the designer.
        If Not DesignMode Then
            Me.Text = FormTitle
            ' This overload sets no access and runs no access check.
            Me.FeatureType = FeatureType

        End If
    End Sub

    Public Sub New(ByVal FeatureType As FeatureTypeEnum, _
                   ByVal AccessVerb As AccessVerb)
        Me.New()

        ' Prevent the reset of the form if in the designer.
        If Not DesignMode Then
            ' FeatureType must be set before RequestedAccess, because for AccessVerb.None the
            ' mode chosen in OnRequestedAccessChanged depends on the permissions held for this
            ' feature.
            Me.FeatureType = FeatureType
            ' Setting this also sets Mode, which OnCheckAccess turns into the AccessLevel to
            ' test, so the order is feature, access, then check.
            Me.RequestedAccess = AccessVerb
            ' A failed check ends in ThrowStandardMessage inside the constructor.
            OnCheckAccess()
        End If
    End Sub

    Public Sub New(ByVal FormTitle As String, _
                   ByVal FeatureType As FeatureTypeEnum, _
                   ByVal AccessVerb As AccessVerb)
        Me.New()

        ' Prevent the reset of the form if in the designer.
        If Not DesignMode Then
            ' The title is set first so the denial message from OnCheckAccess names this
            ' title.
            Me.Text = FormTitle
            Me.FeatureType = FeatureType
            Me.RequestedAccess = AccessVerb
            OnCheckAccess()
        End If
    End Sub

    Public Sub New(ByVal FormTitle As String, _
                   ByVal FeatureType As FeatureTypeEnum, _
                   ByVal FormMode As FormModeTypeEnum)
        Me.New()

        ' Prevent the reset of the form if in the designer.
        If Not DesignMode Then
            Me.Text = FormTitle
            Me.FeatureType = FeatureType
            ' Mode is set directly; RequestedAccess keeps its default and
            ' OnRequestedAccessChanged does not run, so the supplied mode is the one checked.
            Me.Mode = FormMode
            OnCheckAccess()
        End If
    End Sub

#End Region

#Region " Properties "

    ''' <summary>
    ''' Mode to permission level: add to AddCondition, edit to CheckCondition, view to
    ''' ViewCondition, anything else to NoCondition. BaseUserControl.RequestedAccess repeats
    ''' this mapping; keep both in step.
    ''' </summary>
    <Bindable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Protected Overridable ReadOnly Property AccessLevel() As AccessLevelTypeEnum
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

    <Bindable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Browsable(False)> _
    Protected Overridable Property RequestedAccess() As AccessVerb
        Get
            Return mRequestedAccess
        End Get
        Set(ByVal Value As AccessVerb)
            mRequestedAccess = Value
            ' Always overwrites Mode, even when the value is unchanged; ModeChanged is raised
            ' from inside this call, before RequestedAccessChanged.
            OnRequestedAccessChanged(EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' Read from the application-wide manager on every access and not cached.
    ''' </summary>
    <Browsable(False)> _
    <Bindable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Protected Overridable ReadOnly Property CurrentStaffMember() As WIC.Security.IStaffMember
        Get
            Return WIC.Shared.Security.ApplicationManager.CurrentStaffMember
        End Get
    End Property

    <Bindable(False)> _
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property FeatureType() As FeatureTypeEnum
        Get
            Return mFeatureType
        End Get
        Set(ByVal Value As FeatureTypeEnum)
            mFeatureType = Value
            OnFeatureTypeChanged(EventArgs.Empty)
        End Set
    End Property

    ''' <summary>
    ''' DefaultValue matches the colour OnInitialize assigns, so the designer writes this
    ''' property only when a form picks another colour.
    ''' </summary>
    <Bindable(False)> _
     <DesignerSerializationVisibility(DesignerSerializationVisibility.Visible)> _
    <DefaultValue(GetType(Color), "255, 128, 0")> _
    <Browsable(True)> _
    Public Overrides Property HaloColor() As System.Drawing.Color
        Get
            Return MyBase.HaloColor
        End Get
        Set(ByVal Value As System.Drawing.Color)
            MyBase.HaloColor = Value
        End Set
    End Property

    ''' <summary>
    ''' Created on first use and reused afterwards; only SetHelpTopic and SetHelpPage reach it,
    ''' so a form that sets no help gets no provider.
    ''' </summary>
    Private ReadOnly Property HelpProvider() As HelpProvider
        Get
            If mHelpProvider Is Nothing Then
                mHelpProvider = New HelpProvider()
                ' Help is switched on for the form itself once, when the provider is created.
                mHelpProvider.SetShowHelp(Me, True)
            End If

            Return mHelpProvider
        End Get
    End Property

    ''' <summary>
    ''' Each form gets its own cache instance, made on first read.
    ''' </summary>
    Protected Overridable ReadOnly Property LocalReferenceData() As LocalCache.LocalReferenceData
        Get
            If mLocalReferenceData Is Nothing Then mLocalReferenceData = New LocalCache.LocalReferenceData
            Return mLocalReferenceData
        End Get
    End Property

    <Bindable(False)> _
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Public Overridable Property Mode() As FormModeTypeEnum
        Get
            Return mMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            ' ModeChanged is raised on every assignment, repeats of the same value included,
            ' and no access check is made.
            mMode = Value
            OnModeChanged(EventArgs.Empty)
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
    <Browsable(False)> _
        <Bindable(False)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Protected Overridable ReadOnly Property ResourceManager() As ResourceManager
        Get
            If mResourceManager Is Nothing Then
                mResourceManager = New ResourceManager()
            End If
            Return mResourceManager
        End Get
    End Property

    ''' <summary>
    '''   Name of item in security table
    ''' </summary>
    <Browsable(False)> _
        <Bindable(False)> _
        <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
        Protected Overridable ReadOnly Property SecurityItemName() As String
        Get
            ' The access-denied message names the form by its title, so retitling a form
            ' changes that message.
            Return Text
        End Get
    End Property

    ''' <summary>
    ''' DefaultValue matches OnInitialize, which sets CenterParent for every form.
    ''' </summary>
    <Description("Gets or sets the starting position of the form at run time.")> _
    <DefaultValue(GetType(FormStartPosition), "CenterParent")> _
    Public Overridable Property StartPosition() As System.Windows.Forms.FormStartPosition
        Get
            Return MyBase.StartPosition
        End Get
        Set(ByVal Value As System.Windows.Forms.FormStartPosition)
            MyBase.StartPosition = Value
        End Set
    End Property

    ''' <summary>
    ''' The setter ignores its value and always writes False, so True from the designer or from
    ''' code never shows the button; MinimizeBox behaves the same way.
    ''' </summary>
    <Description("Gets or sets a value indicating whether the Maximize button is displayed in the caption bar of the form.")> _
    <DefaultValue(False)> _
    Public Overridable Overloads Property MaximizeBox() As Boolean
        Get
            Return MyBase.MaximizeBox
        End Get
        Set(ByVal Value As Boolean)
            'Not supporting maximize... no place to put portfolios
            MyBase.MaximizeBox = False
        End Set
    End Property

    <Description("Gets or sets a value indicating whether the Minimize button is displayed in the caption bar of the form.")> _
        <DefaultValue(False)> _
        Public Overridable Overloads Property MinimizeBox() As Boolean
        Get
            Return MyBase.MinimizeBox
        End Get
        Set(ByVal Value As Boolean)
            'Not supporting minimize... always put in the start menu
            MyBase.MinimizeBox = False
        End Set
    End Property

#End Region

#Region " Methods "

    ''' <summary>
    ''' No-op here; a form that does not override it clears nothing.
    ''' </summary>
    Public Overridable Sub Clear()
        ' Implemented in deriving forms.
    End Sub

    ''' <summary>
    ''' Runs only from the constructors that take an access verb or a mode; changing Mode later
    ''' does not repeat the check.
    ''' </summary>
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    <Bindable(False)> _
    <Browsable(False)> _
    Protected Overridable Sub OnCheckAccess()

        If Not CheckPreConditionsOK() Then

            ' Qualified with the namespace so it refers to the type rather than the instance
            ' ResourceManager property of the same name. The verb is lower-cased to read
            ' inside the message sentence.
            WIC.Common.ResourceManager.ThrowStandardMessage( _
                5109D, _
                SecurityUtilities.GetAccessVerbString(ModeAccessVerb()).ToLower, _
                SecurityItemName)

        End If

    End Sub

    ''' <summary>
    ''' Returns the requested verb; when none was requested, the verb of the Mode being checked.
    ''' </summary>
    Private Function ModeAccessVerb() As AccessVerb
        If RequestedAccess <> AccessVerb.None Then Return RequestedAccess
        Select Case Mode
            Case FormModeTypeEnum.fmtAdd
                Return AccessVerb.Add
            Case FormModeTypeEnum.fmtEdit
                Return AccessVerb.Change
        End Select
        Return AccessVerb.View
    End Function

    ''' <summary>
    '''  Returns false if the current user will never be in the mode to 
    '''  request.
    ''' </summary>
    ''' <remarks>
    '''<para>This function should be called when access
    '''  checking.  Most access checking should allow access initially
    '''  and then revoke the access after the mode is changed.</para>
    ''' <para>Sub classes should override this function
    '''  to provide additional behaviors.</para>
    ''' </remarks>
    <Bindable(False)> _
    <Browsable(False)> _
    <DesignerSerializationVisibility(DesignerSerializationVisibility.Hidden)> _
    Protected Overridable Function CheckPreConditionsOK() As Boolean
        ' A FeatureType of zero or less means no feature is tied to the form and access is
        ' always allowed; otherwise the staff member needs the level the current Mode maps to.
        Return FeatureType <= 0 OrElse CurrentStaffMember.HasPermission(AccessLevel, _
            FeatureType)
    End Function

    Protected Overrides Sub OnFormClosing(ByVal e As System.Windows.Forms.FormClosingEventArgs)
        Try
            ' The save prompt appears only when all three hold: a mode above zero, unsaved
            ' changes, and an accept button to run the save. Without an AcceptButton the form
            ' closes with no prompt.
            If Mode > 0 AndAlso HasChanges() AndAlso AcceptButton IsNot Nothing Then

                Select Case AskSaveChanges( _
                    WIC.Common.ResourceManager.GetString( _
                    10640D, Nothing), _
                    Text)
                    Case System.Windows.Forms.DialogResult.Yes
                        ' The close is held while the accept button runs; it goes ahead only
                        ' if that left DialogResult at OK or Yes, so a save that fails or is
                        ' refused keeps the form open.
                        e.Cancel = True
                        AcceptButton.PerformClick()

                        If DialogResult = System.Windows.Forms.DialogResult.OK OrElse _
                            DialogResult = System.Windows.Forms.DialogResult.Yes Then
                            e.Cancel = False
                        End If

                    Case System.Windows.Forms.DialogResult.No
                        e.Cancel = False
                        ' No closes without saving and reports Cancel to whoever showed the
                        ' form.
                        DialogResult = System.Windows.Forms.DialogResult.Cancel
                    Case Else
                        ' Any other answer keeps the form open.
                        e.Cancel = True
                End Select
            End If
        Catch ex As Exception

            ' An error while prompting or saving keeps the form open and is reported under the
            ' form's title.
            e.Cancel = True
            HandleException(ex, Text)
        Finally
            ' Runs on every path so FormClosing handlers still see the event, carrying the
            ' Cancel value decided above.
            MyBase.OnFormClosing(e)
        End Try

    End Sub

    Protected Overridable Sub OnFeatureTypeChanged(ByVal e As System.EventArgs)
        RaiseEvent FeatureTypeChanged(Me, e)
    End Sub

    Protected Overridable Sub OnModeChanged(ByVal e As System.EventArgs)
        RaiseEvent ModeChanged(Me, e)
    End Sub

    Protected Overridable Sub OnRequestedAccessChanged(ByVal e As System.EventArgs)
        ' Verb to mode: Add to add; Amend, Change, Update to edit; None chosen from
        ' permissions; any other verb, View included, to view.
        Select Case RequestedAccess

            Case AccessVerb.Add
                Mode = FormModeTypeEnum.fmtAdd

            Case AccessVerb.Amend, AccessVerb.Change, AccessVerb.Update
                Mode = FormModeTypeEnum.fmtEdit

            Case AccessVerb.None

                ' With a feature, edit wins over add, and view is the fallback when neither
                ' CheckCondition nor AddCondition is held. Without a feature, None means edit.
                If FeatureType > 0 Then
                    If CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.CheckCondition, FeatureType) Then
                        Mode = FormModeTypeEnum.fmtEdit
                    ElseIf CurrentStaffMember.HasPermission(WIC.Security.AccessLevelTypeEnum.AddCondition, FeatureType) Then
                        Mode = FormModeTypeEnum.fmtAdd
                    Else
                        Mode = FormModeTypeEnum.fmtView
                    End If
                Else
                    Mode = FormModeTypeEnum.fmtEdit
                End If

            Case Else
                Mode = FormModeTypeEnum.fmtView

        End Select

        ' Raised after Mode is set, so handlers see the new mode.
        RaiseEvent RequestedAccessChanged(Me, e)

    End Sub

    ''' <summary>
    '''   Call to run through the validation rules, display prompts and
    '''   throw appropriate errors.  Force the user to discover broken rules
    '''   (to prevent contact with the back end).
    ''' </summary>
    Public Sub Verify()
        ' Highlights from the previous run are cleared and a fresh Rules collection is used,
        ' so each run reports only the current failures.
        ClearHalo()
        Dim brokenRules As New Rules()
        ' Nothing is returned; a failure surfaces only as the exception thrown from
        ' OnVerifyControls.
        OnVerifyControls(brokenRules)

    End Sub

    ''' <summary>
    '''   Call to verify the contents of controls on form.
    ''' </summary>
    ''' <param name="BrokenRules"></param>
    ''' <remarks>The BrokenRules collection is defined in the DRALENIA namespace
    ''' of the BPDS Version 2.0</remarks>
    Protected Overridable Sub OnVerifyControls(ByVal BrokenRules As Rules)

        ' Handlers add their failures to BrokenRules; the count is read only after all of them
        ' have run.
        RaiseEvent VerifyControls(Me, BrokenRules)

        ' Every rule counts, whatever its level. With Mode zero or less nothing is thrown and
        ' the collected rules are dropped.
        If Mode > 0 AndAlso _
           BrokenRules.Count > 0 Then

            Throw New BusinessObjectException(BrokenRules)
        End If
    End Sub

    ''' <summary>
    '''  Override in child form.  Used to prompt when application exits
    ''' </summary>
    Protected Overridable Function HasChanges() As Boolean
        ' Forms that do not override this never get the save prompt on close.
        Return False
    End Function

    ''' <summary>
    ''' Shared setup for every constructor. The halo colour, disabled maximize and minimize
    ''' buttons and CenterParent position set here match the DefaultValue attributes on the
    ''' properties above; change both together.
    ''' </summary>
    Protected Overridable Sub OnInitialize()
        Me.InitializeComponent()

        'Consistency in forms
        MyBase.HaloColor = Color.FromArgb(255, 128, 0)

        'Not supporting maximize... no place to put portfolios
        MyBase.MaximizeBox = False
        MyBase.MinimizeBox = False

        'Screen Resolution 1280/1024... 
        MyBase.StartPosition = FormStartPosition.CenterParent

        ' Raised from inside the constructor, after the designer setup and the defaults are
        ' applied.
        RaiseEvent Initialize(Me, EventArgs.Empty)
    End Sub

    ''' <summary>
    '''   Sets the topic in the current chm file that will be displayed when
    '''   the help button is clicked, assuming these is a help provider.
    ''' </summary>
    ''' <param name="HelpTopicID"></param>
    ''' <remarks>
    '''   The dependency of using a help provider is considered unacceptable.
    '''   Therefore, the current implementation of this function creates a
    '''   help provider each time one is needed.  Thereby, the dependency is
    '''   removed from the designer and the forms become more purely designed.
    ''' </remarks>
    Protected Sub SetHelpTopic(ByVal HelpTopicID As String)
        ' The help file path is worked out from the main module arguments and is taken
        ' relative to the application base directory.
        Dim HelpPath As String = HelpIntegration.GetHelpPath(HelpIntegration.GetMainModuleArguments())
        SetHelpTopic(HelpPath, HelpTopicID)
    End Sub

    ''' <summary>
    '''   Sets the topic in the current chm file that will be displayed when
    '''   the help button is clicked, assuming these is a help provider.
    ''' </summary>
    ''' <param name="HelpTopicID"></param>
    ''' <remarks>
    '''   The dependency of using a help provider is considered unacceptable.
    '''   Therefore, the current implementation of this function creates a
    '''   help provider each time one is needed.  Thereby, the dependency is
    '''   removed from the designer and the forms become more purely designed.
    ''' </remarks>
    Protected Sub SetHelpTopic(ByVal RelativePath As String, ByVal HelpTopicID As String)
        ' Base directory and relative path are joined by plain concatenation, with no
        ' separator added. The namespace belongs to the whole provider, so the last
        ' SetHelpTopic or SetHelpPage call decides which file is opened.
        HelpProvider.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + RelativePath
        ' TopicId treats the keyword as a topic id; SetHelpPage uses Topic, which treats it as
        ' a page within the file.
        HelpProvider.SetHelpNavigator(Me, HelpNavigator.TopicId)
        HelpProvider.SetHelpKeyword(Me, HelpTopicID)
    End Sub


    ''' <summary>
    '''   Sets the page in the current chm file that will be displayed when
    '''   the help button is clicked, assuming these is a help provider.
    ''' </summary>
    ''' <param name="HelpPage"></param>
    ''' <remarks>
    '''   The dependency of using a help provider is considered unacceptable.
    '''   Therefore, the current implementation of this function creates a
    '''   help provider each time one is needed.  Thereby, the dependency is
    '''   removed from the designer and the forms become more purely designed.
    ''' </remarks>
    Protected Sub SetHelpPage(ByVal HelpPage As String)
        Dim HelpPath As String = HelpIntegration.GetHelpPath(HelpIntegration.GetMainModuleArguments())
        SetHelpPage(HelpPath, HelpPage)
    End Sub


    ''' <summary>
    '''   Sets the page in the current chm file that will be displayed when
    '''   the help button is clicked, assuming these is a help provider.
    ''' </summary>
    ''' <param name="HelpPage"></param>
    ''' <remarks>
    '''   The dependency of using a help provider is considered unacceptable.
    '''   Therefore, the current implementation of this function creates a
    '''   help provider each time one is needed.  Thereby, the dependency is
    '''   removed from the designer and the forms become more purely designed.
    ''' </remarks>
    Protected Sub SetHelpPage(ByVal RelativePath As String, ByVal HelpPage As String)
        HelpProvider.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory + RelativePath
        HelpProvider.SetHelpNavigator(Me, HelpNavigator.Topic)
        HelpProvider.SetHelpKeyword(Me, HelpPage)
    End Sub


#End Region

#Region " Member Variables "

    Private mFeatureType As FeatureTypeEnum
    Private WithEvents mHelpProvider As HelpProvider
    Private mLocalReferenceData As LocalCache.LocalReferenceData
    Private mMode As FormModeTypeEnum
    Private mRequestedAccess As AccessVerb
    Private mResourceManager As ResourceManager

#End Region

End Class
