' A dialog that lists the peer groups returned by the vendor service agent and lets the user
' select from them. Load sets up the help topic, fills the list and leaves it with nothing
' selected. OK runs validation, which throws when no group is selected, so the dialog stays open
' and the error is passed to HandleException. Otherwise the dialog closes with DialogResult.OK,
' and the caller can read the chosen codes from SelectedPeerGroupIDs.
Imports System.Text
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports System.Collections.Generic

Public Class frmPeerGroupPricing
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Class Variables"

    Private mEditingStarted As Boolean = False
    Private Class Constants
        Public Const FromDateAfterToDate As String = "The From date must be less than or equal to the To date."
    End Class
    Private mResourceManager As WIC.Common.ResourceManager = Nothing
    Dim mValidVendor As Dictionary(Of Int32, DataRow) = Nothing

#End Region

#Region "Properties"

    Private Property EditingStarted() As Boolean
        Get
            Return mEditingStarted
        End Get
        Set(ByVal Value As Boolean)
            mEditingStarted = Value
        End Set
    End Property

    Private ReadOnly Property ResourceManager As WIC.Common.ResourceManager
        Get
            ' Created on first use, then the same instance is reused.
            If mResourceManager Is Nothing Then
                mResourceManager = New WIC.Common.ResourceManager
            End If

            Return mResourceManager
        End Get
    End Property

    Public ReadOnly Property SelectedPeerGroupIDs() As String
        Get
            ' Each key is followed by a comma, so keys 3 and 12 give "3,12," and no selection
            ' gives an empty string.
            Dim lsb As New StringBuilder("")
            For Each peer As KeyValuePair(Of Int32, String) In lstPeerGroups.SelectedItems
                lsb.Append(CStr(peer.Key))
                lsb.Append(",")
            Next
            Return lsb.ToString
        End Get
    End Property

#End Region


#Region "Constructor"

    ''' <summary>
    ''' The icon is cloned so the form holds its own copy; if Icon is Nothing, the form's icon is
    ''' set to Nothing.
    ''' </summary>
    Public Sub New(ByVal Icon As System.Drawing.Icon, ByVal sText As String)
        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        Me.Icon = CType(Icon?.Clone, System.Drawing.Icon)
        Me.Text = sText
    End Sub

#End Region


#Region "Private functions"
    ''' <summary>
    ''' validate the form for submission
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ValidateForm()
        Dim rules As DRALENIA.BPDS.Rules = Nothing

        Dim bResult As Boolean = True
        Dim bTotalResult As Boolean = True

        Try
            ClearHalo()

            rules = New DRALENIA.BPDS.Rules

            If lstPeerGroups.SelectedItems.Count = 0 Then

                ' The message's {0} is replaced by the group box caption, and the list's Tag is
                ' passed as the last argument.
                rules.Add(Rule.LevelTypeEnum.Error, ResourceManager.GetString(10603D).Replace("{0}", GroupBox2.Text), "", CStr(lstPeerGroups.Tag))

            End If

            If rules.Count > 0 Then
                Me.Focus()
                ' Thrown before DialogResult is set, so btnOK_Click reports it and the dialog
                ' stays open.
                Throw New FormVerificationException(rules)
            End If


        Catch ex As Exception
            Throw ex
        Finally
            rules = Nothing
        End Try

    End Sub

    Private Sub LoadPeerGroups()
        Dim oResults As WIC.Vendor.PeerGroups = WIC.ServiceAgents.Instance.VendorServicesAgent.GetPeerGroups
        Dim oGroupList As New Dictionary(Of Int32, String)

        For Each oRow As WIC.Vendor.PeerGroup In oResults
            ' Codes are zero-padded to two digits, so code 7 with description "Retail" shows "07 -
            ' Retail"; a duplicate code makes Add throw.
            oGroupList.Add(oRow.PeerGroupCode, Format(oRow.PeerGroupCode, "00") + " - " + oRow.Description)
        Next

        With lstPeerGroups
            .DisplayMember = "Value"
            .ValueMember = "Key"
            ' Binding through a BindingSource makes each item a KeyValuePair, which is why
            ' SelectedPeerGroupIDs reads peer.Key.
            .DataSource = New BindingSource(oGroupList, Nothing)
        End With

    End Sub

#End Region


#Region "Event handlers"


    Private Sub frmPeerGroupPricing_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            HelpProvider1.HelpNamespace = System.AppDomain.CurrentDomain.BaseDirectory + "..\help\Vendor.chm"
            HelpProvider1.SetHelpNavigator(Me, System.Windows.Forms.HelpNavigator.TopicId)
            HelpProvider1.SetHelpKeyword(Me, "28800")

            LoadPeerGroups()

            ' Clears the selection that binding applies to the first item, so the user must pick
            ' explicitly.
            If lstPeerGroups.Items.Count > 0 Then
                lstPeerGroups.SelectedIndex = -1
                lstPeerGroups.Select()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click

        Try
            Me.ValidateForm()

            ' Reached only when ValidateForm did not throw.
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try

    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click

        Try
            Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
            Me.Close()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

#End Region

  
End Class
