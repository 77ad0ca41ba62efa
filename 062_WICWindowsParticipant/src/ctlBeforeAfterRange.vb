' A user control for entering an optional before date and after date inside a captioned group box.
' During verification it adds a fatal broken rule for each required date left empty. The required
' flags are stored through the inherited IsRequired indexer: grpLayout's flag means "at least one
' date", and each editor's flag means "this date". The control's Text and the group box caption
' are copied into each other both ways. The group box handler is detached while it writes back, so
' the two updates do not call each other.
Imports DRALENIA.BPDS

Public Class ctlBeforeAfterRange
    Inherits WIC.Windows.Common.BaseUserControl

    ''' <summary>
    ''' Values are tlpLayout column positions, so the members must keep the panel's column order: 0
    ''' before label, 1 before date, 2 after label, 3 after date.
    ''' </summary>
    Private Enum ColumnIndex
        BeforeLabel
        BeforeDate
        AfterLabel
        AfterDate
    End Enum

    Public Sub New()
        InitializeComponent()
        ' The handler is attached in code instead of with Handles so that grpLayout_TextChanged
        ' can remove and re-add it around its own write.
        AddHandler Me.grpLayout.TextChanged, AddressOf Me.grpLayout_TextChanged
        ' Both editors start empty, so HasNoValue is true until the user picks a date.
        Me.uccBeforeDate.Value = Nothing
        Me.uccAfterDate.Value = Nothing
    End Sub
    ''' <summary>
    ''' The flag is kept on grpLayout itself, and OnVerifyControls reads it as "at least one of the
    ''' two dates is required".
    ''' </summary>
    <System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireDate() As Boolean
        Get
            Return Me.IsRequired(Me.grpLayout)
        End Get
        Set(ByVal Value As Boolean)
            Me.IsRequired(Me.grpLayout) = Value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireAfterDate() As Boolean
        Get
            Return Me.IsRequired(Me.uccAfterDate)
        End Get
        Set(ByVal Value As Boolean)
            Me.IsRequired(Me.uccAfterDate) = Value
        End Set
    End Property
    <System.ComponentModel.DefaultValue(False)> _
    Public Overridable Property RequireBeforeDate() As Boolean
        Get
            Return Me.IsRequired(Me.uccBeforeDate)
        End Get
        Set(ByVal Value As Boolean)
            Me.IsRequired(Me.uccBeforeDate) = Value
        End Set
    End Property

    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowAfterDate() As Boolean
        Get
            Return Me.tlpLayout.ColumnVisible(ColumnIndex.AfterDate)
        End Get
        Set(ByVal value As Boolean)
            ' The getter reads only the date column, so the label column matches it only while
            ' visibility is set through this property.
            Me.tlpLayout.ColumnVisible(ColumnIndex.AfterDate) = value
            Me.tlpLayout.ColumnVisible(ColumnIndex.AfterLabel) = value
        End Set
    End Property


    <System.ComponentModel.DefaultValue(True)> _
    Public Property ShowBeforeDate() As Boolean
        Get
            Return Me.tlpLayout.ColumnVisible(ColumnIndex.BeforeDate)
        End Get
        Set(ByVal value As Boolean)
            Me.tlpLayout.ColumnVisible(ColumnIndex.BeforeDate) = value
            Me.tlpLayout.ColumnVisible(ColumnIndex.BeforeLabel) = value
        End Set
    End Property


    ''' <summary>
    ''' Text is re-exposed so the designer shows and saves the caption, which OnTextChanged then
    ''' copies to grpLayout.
    ''' </summary>
    <System.ComponentModel.Browsable(True), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Visible), _
     System.ComponentModel.Bindable(False), _
     System.ComponentModel.EditorBrowsable(System.ComponentModel.EditorBrowsableState.Always)> _
    Overrides Property Text() As String
        Get
            Return MyBase.Text
        End Get
        Set(ByVal value As String)
            MyBase.Text = value
        End Set
    End Property

    ''' <summary>
    ''' Date is a value type, so Nothing here is Date.MinValue. An empty editor reads back as
    ''' MinValue.
    ''' </summary>
    <System.ComponentModel.Bindable(False), _
     System.ComponentModel.Browsable(False), _
     System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
    Overridable Property BeforeDate() As Date
        Get
            If Me.uccBeforeDate.HasNoValue Then
                Return Nothing
            Else
                Return Me.uccBeforeDate.Value
            End If
        End Get
        Set(ByVal value As Date)
            ' Assigning Nothing, which is Date.MinValue, clears the editor instead of storing that
            ' date. For example, BeforeDate = Nothing leaves HasNoValue true.
            If value = Nothing Then
                Me.uccBeforeDate.Value = Nothing
            Else
                Me.uccBeforeDate.Value = value
            End If
        End Set
    End Property

    <System.ComponentModel.Bindable(False), _
    System.ComponentModel.Browsable(False), _
    System.ComponentModel.DesignerSerializationVisibility(System.ComponentModel.DesignerSerializationVisibility.Hidden)> _
   Overridable Property AfterDate() As Date
        Get
            If Me.uccAfterDate.HasNoValue Then
                Return Nothing
            Else
                Return Me.uccAfterDate.Value
            End If
        End Get
        Set(ByVal value As Date)
            If value = Nothing Then
                Me.uccAfterDate.Value = Nothing
            Else
                Me.uccAfterDate.Value = value
            End If
        End Set
    End Property

    ''' <summary>
    ''' Returns True only when both editors are empty, which is the same test the group-level rule
    ''' in OnVerifyControls uses.
    ''' </summary>
    Public Function HasNoValue() As Boolean
        'INPUT: none
        'RETURNS: true if neither the before date nor the after date is supplied

        If Me.uccBeforeDate.HasNoValue AndAlso Me.uccAfterDate.HasNoValue Then
            Return True
        Else
            Return False
        End If

    End Function

#Region " Event Handling "


    Protected Overrides Sub OnTextChanged(ByVal e As System.EventArgs)
        Try
            MyBase.OnTextChanged(e)

            ' Setting the caption raises grpLayout.TextChanged. grpLayout_TextChanged then finds
            ' both texts equal and writes nothing back.
            grpLayout.Text = MyBase.Text
        Catch ex As Exception
            MyBase.HandleException(ex)
        End Try
    End Sub


    Public Overrides Sub OnVerifyControls(ByVal BrokenRules As DRALENIA.BPDS.Rules)

        Dim MessageNoBloquei As String
        ' Builds labels such as "(Period) Before" for messages. The outer Trim drops the trailing
        ' space when the date label is blank.
        Dim BeforeDateLabel As String = Trim("(" & Trim(Me.grpLayout.Text) & ") " & Trim(Me.lblBeforeDate.Text))
        Dim AfterDateLabel As String = Trim("(" & Trim(Me.grpLayout.Text) & ") " & Trim(lblAfterDate.Text.Trim))

        MyBase.OnVerifyControls(BrokenRules)

        ' A Tag equal to the control's Name counts as unset and is replaced by a new GUID. The
        ' GUID then stays, so repeated verifications report the same key for the control.
        If Me.grpLayout.Tag = Me.grpLayout.Name Then
            Me.grpLayout.Tag = System.Guid.NewGuid.ToString
        End If
        If Me.uccBeforeDate.Tag = Me.uccBeforeDate.Name Then
            Me.uccBeforeDate.Tag = System.Guid.NewGuid.ToString
        End If
        If Me.uccAfterDate.Tag = Me.uccAfterDate.Name Then
            Me.uccAfterDate.Tag = System.Guid.NewGuid.ToString
        End If
        ' The three checks are independent. A required, empty before date under a required group
        ' with both dates empty adds two rules.
        If Me.IsRequired(uccBeforeDate) Then
            If Me.uccBeforeDate.HasNoValue Then
                MessageNoBloquei = (WIC.Common.ResourceManager.GetString(10604D, BeforeDateLabel))
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, MessageNoBloquei, "", CStr(Me.uccBeforeDate.Tag))
            End If
        End If
        If Me.IsRequired(Me.uccAfterDate) Then
            If Me.uccAfterDate.HasNoValue Then
                MessageNoBloquei = (WIC.Common.ResourceManager.GetString(10604D, AfterDateLabel))
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, MessageNoBloquei, "", CStr(Me.uccAfterDate.Tag))
            End If
        End If

        If Me.IsRequired(Me.grpLayout) Then      ' test for an input into at least one of the calendars
            If Me.uccBeforeDate.HasNoValue AndAlso Me.uccAfterDate.HasNoValue Then
                ' The group-level message uses the bare caption, not the bracketed label.
                MessageNoBloquei = (WIC.Common.ResourceManager.GetString(10604D, Me.grpLayout.Text))
                BrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, MessageNoBloquei, "", CStr(Me.grpLayout.Tag))
            End If
        End If

    End Sub

    Private Sub grpLayout_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs)

        Try
            ' disable the eventhandler because this handler will set the control's
            ' text, which I want to avoid
            RemoveHandler Me.grpLayout.TextChanged, AddressOf Me.grpLayout_TextChanged

            ' Setting Me.Text runs OnTextChanged, which writes grpLayout.Text again. The detached
            ' handler keeps that write from re-entering here.
            If Me.grpLayout.Text <> Me.Text Then
                Me.Text = Me.grpLayout.Text
            End If
        Catch ex As Exception
            MyBase.HandleException(ex)
        Finally
            ' Re-attaching in Finally keeps the sync alive even when copying the text throws.
            AddHandler Me.grpLayout.TextChanged, AddressOf Me.grpLayout_TextChanged
        End Try

    End Sub

#End Region

    ''' <summary>
    ''' Both editors are cleared directly, and the base ClearHalo is not called.
    ''' </summary>
    Public Overrides Sub ClearHalo()
        'overriden because the control thinks its value is isntance acually infragistics value is null
        Me.uccBeforeDate.Value = Nothing
        Me.uccAfterDate.Value = Nothing
    End Sub

End Class
