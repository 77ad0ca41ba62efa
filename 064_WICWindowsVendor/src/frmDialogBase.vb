' Base dialog form that holds the mode a dialog was opened in (add, edit or view), the occurrence
' it works on and that occurrence's parent link. The mode is turned into an access level and a
' verb for messages. Setting Occurence fills the parent fields only while no parent id is set, so
' the order in which callers set ParentId and Occurence matters. EnableAllFields walks the control
' tree to make fields editable or not, keeping the cancel button usable.
Imports WIC.Security
Imports WIC.Vendor
Imports WIC.Windows.Common
Imports WicDictionary = WIC.LocalCache.Dictionary

Partial Public Class frmDialogBase

#Region "Private Members"

    Protected mFormMode As FormModeTypeEnum
    Protected mOccurence As Occurence
    Protected mParentId As Integer
    Protected mParentIsAnEvent As Boolean
    Protected mVendorInfo As VendorInfo
    ''' <summary>
    ''' Not assigned in this class; only derived forms can set it, and callers read it through
    ''' SecondCreatedEvent.
    ''' </summary>
    Protected mSecondCreatedEvent As VendorEvent
    Protected mAncestorFound As Boolean = False

#End Region

#Region "Property Procedures"

    Public Property Mode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property Occurence() As Occurence
        Get
            Return mOccurence
        End Get
        Set(ByVal Value As Occurence)
            mOccurence = Value

            ' A parent id of 0 counts as unset. If a caller sets ParentId to a non-zero value
            ' before Occurence, that id and its flag are kept rather than replaced by the
            ' occurrence's own parent.
            If mParentId = 0 Then
                mParentId = mOccurence.ParentID
                mParentIsAnEvent = mOccurence.ParentIsAnEvent
            End If
        End Set
    End Property

    Public Property ParentId() As Integer
        Get
            Return mParentId
        End Get
        Set(ByVal Value As Integer)
            mParentId = Value
        End Set
    End Property

    Public Property ParentIsAnEvent() As Boolean
        Get
            Return mParentIsAnEvent
        End Get
        Set(ByVal Value As Boolean)
            mParentIsAnEvent = Value
        End Set
    End Property


    Public ReadOnly Property IsViewOnly() As Boolean
        Get
            Return mFormMode = FormModeTypeEnum.View
        End Get
    End Property

    Public ReadOnly Property IsAdd() As Boolean
        Get
            Return mFormMode = FormModeTypeEnum.Add
        End Get
    End Property

    Public ReadOnly Property IsEdit() As Boolean
        Get
            Return mFormMode = FormModeTypeEnum.Edit
        End Get
    End Property

    Public ReadOnly Property IsAddOrEdit() As Boolean
        Get
            Return (mFormMode = FormModeTypeEnum.Add) Or (mFormMode = FormModeTypeEnum.Edit)
        End Get
    End Property

    Public ReadOnly Property SecondCreatedEvent() As VendorEvent
        Get
            Return mSecondCreatedEvent
        End Get
    End Property

    Public Overridable Property AncestorFound() As Boolean
        Get
            Return mAncestorFound
        End Get
        Set(ByVal Value As Boolean)
            mAncestorFound = Value
        End Set
    End Property

    ''' <summary>
    ''' Maps the form mode one to one onto an access level; any mode other than Add, Edit or View
    ''' asks for None.
    ''' </summary>
    Public ReadOnly Property RequestedAccess() As AccessLevelTypeEnum
        Get
            Select Case Mode
                Case FormModeTypeEnum.Add
                    Return AccessLevelTypeEnum.Add
                Case FormModeTypeEnum.Edit
                    Return AccessLevelTypeEnum.Edit
                Case FormModeTypeEnum.View
                    Return AccessLevelTypeEnum.View
                Case Else
                    Return AccessLevelTypeEnum.None
            End Select
        End Get
    End Property

    ''' <summary>
    ''' Same mapping as RequestedAccess but as a word for messages, falling back to "access".
    ''' </summary>
    Public ReadOnly Property RequestedAccessVerb() As String
        Get
            Select Case Mode
                Case FormModeTypeEnum.Add
                    Return "add"
                Case FormModeTypeEnum.Edit
                    Return "edit"
                Case FormModeTypeEnum.View
                    Return "view"
                Case Else
                    Return "access"
            End Select
        End Get
    End Property

#End Region

#Region "Public Methods"

    Public Function GetOccurenceDescription(ByVal eventType As Integer) As String
        ' The numeric type is turned into a string key and looked up in the OccurenceType category
        ' of the local cache dictionary.
        Return WicDictionary.GetListItemDescription(WicDictionary.DictionaryCategoryEnum.OccurenceType, CStr(eventType), True)
    End Function

#End Region

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call

    End Sub

    ''' <summary>
    ''' The parameterless constructor leaves mVendorInfo as Nothing; only this one stores vendor
    ''' details.
    ''' </summary>
    Public Sub New(ByVal vendorInfo As VendorInfo)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
        mVendorInfo = vendorInfo
    End Sub

    ''' <summary>
    ''' Returns True in this class, so the dialog proceeds unless a derived form overrides it to
    ''' refuse.
    ''' </summary>
    Public Overridable Function CheckPreConditionsOK() As Boolean
        Return True
    End Function

    ''' <summary>
    ''' With no BaseCtl the walk starts at the form itself and recurses through containers.
    ''' Disabling makes text boxes and grids read-only, so their contents stay visible. Other leaf
    ''' controls lose Enabled, and labels are left alone.
    ''' </summary>
    Protected Sub EnableAllFields(ByVal Enable As Boolean, Optional ByVal BaseCtl As System.Windows.Forms.Control = Nothing)
        If BaseCtl Is Nothing Then
            BaseCtl = Me
        End If

        Dim fieldCtl As System.Windows.Forms.Control
        For Each fieldCtl In BaseCtl.Controls
            ' Any control with children, other than a grid, is recursed into and is never itself
            ' enabled or disabled, so only leaf controls and grids change.
            If fieldCtl.Controls.Count > 0 AndAlso fieldCtl.GetType().Name <> GetType(System.Windows.Forms.DataGridView).Name Then
                EnableAllFields(Enable, fieldCtl)
            Else
                ' The cancel button is skipped so it is never disabled.
                If Not Me.CancelButton Is fieldCtl Then
                    ' Types are matched by exact class name, so a class derived from TextBox does
                    ' not match the TextBox case and falls to Case Else, where Enabled is toggled
                    ' instead.
                    Select Case fieldCtl.GetType().Name
                        Case GetType(System.Windows.Forms.TextBox).Name
                            CType(fieldCtl, System.Windows.Forms.TextBox).ReadOnly = Not Enable
                        Case GetType(System.Windows.Forms.DataGridView).Name
                            CType(fieldCtl, System.Windows.Forms.DataGridView).ReadOnly = Not Enable
                        Case GetType(System.Windows.Forms.Label).Name
                            Continue For
                        Case Else
                            fieldCtl.Enabled = Enable
                    End Select
                End If
            End If
        Next
    End Sub

End Class
