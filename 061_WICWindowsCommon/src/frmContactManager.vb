#Region "   Imports "
Imports System.Windows.Forms
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.ServiceAgents
Imports DRALENIA.BPDS.Windows.Forms.Helpers
#End Region

''' <summary>
'''   Form used to manage contacts 
''' </summary>
''' <remarks></remarks>
Public Class frmContactManager
    Inherits DRALENIA.BPDS.Windows.Forms.Form
#Region "   instance variables "
    ''' <summary>
    '''   Data structure for addresses.
    ''' </summary>
    ''' <remarks></remarks>
    Private mAddressAndContactsDs As dsAddressesAndContacts

    ''' <summary>
    '''   A copy of the contact object, to track editing.
    ''' </summary>
    ''' <remarks></remarks>
    Private mOldContact As dsAddressesAndContacts.ContactsRow
    Private Const AddContact As String = "Add Contact"
    Private Const EditContact As String = "Edit Contact"
#End Region

#Region "   Constructor "
    ''' <summary>
    '''     constructor for the form.
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByRef addressAndContactsDS As dsAddressesAndContacts, ByVal Icon As System.Drawing.Icon)
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call.
        Me.AddressAndContactsDs = addressAndContactsDS

        Me.Icon = Icon
    End Sub
#End Region

#Region "   Accessors "
    ''' <summary>
    '''   Data structure for addresses.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property AddressAndContactsDs() As dsAddressesAndContacts
        Get
            Return mAddressAndContactsDs
        End Get
        Set(ByVal Value As dsAddressesAndContacts)
            mAddressAndContactsDs = Value
        End Set
    End Property

    ''' <summary>
    '''   A copy of the contact object, to track editing.
    ''' </summary>
    ''' <remarks></remarks>
    Public Property OldContact() As dsAddressesAndContacts.ContactsRow
        Get
            Return mOldContact
        End Get
        Set(ByVal Value As dsAddressesAndContacts.ContactsRow)
            mOldContact = Value
        End Set
    End Property
#End Region

#Region "   Private Methods "
    ''' <summary>
    '''   Reads from the Datastructure containing the contacts to be displayed in the contact manager.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub Initialize()
        Try
            CtlContactManager1.BorderStyle = BorderStyle.None
            ' Height fits the control, the buttons and a 50 pixel margin, for example 365 + 23 +
            ' 50 = 438 with the designer sizes.
            Me.Height = CtlContactManager1.Height + Me.btnOk.Height + 50

            ' Get an old copy of the contact and place it so that changes can be tracked.
            Dim oldContact As dsAddressesAndContacts.ContactsRow
            Dim oldDS As New dsAddressesAndContacts
            oldContact = oldDS.Contacts.NewContactsRow
            ' The snapshot row comes from a separate, throwaway dataset and is never added to any
            ' table, so later edits to the control's contact leave this copy unchanged.
            oldContact.ItemArray = Me.CtlContactManager1.Contact.ItemArray
            mOldContact = oldContact

            'Set form text based on addition /modification
            If CDbl(CtlContactManager1.Contact.ContactID) <= 0 Then
                Me.Text = AddContact
            Else
                Me.Text = EditContact
            End If

        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub
#End Region

#Region "   events "
    ''' <summary>
    '''   Sets up the help provider and initializes the form.
    ''' </summary>
    ''' <param name="sender">The object receiving the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub frmContactManager_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            'Initialize the help provider which displays the help text
            HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\Vendor.chm"
            'Instructs how the help will display
            HelpProvider1.SetHelpNavigator(Me, HelpNavigator.TopicId)
            ' This keyword is read as a topic ID because of the TopicId navigator set above.
            HelpProvider1.SetHelpKeyword(Me, "19900")


            Initialize()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    '''   Verify the validity of the contact entry and close the contact manager.
    ''' </summary>
    ''' <param name="sender">The object receiving the event.</param>
    ''' <param name="e">The event argument.</param>
    ''' <remarks></remarks>
    Private Sub btnOk_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnOk.Click
        Try
            If CtlContactManager1.Verify Then
                ' The whole dataset goes to the service as XML, and the returned result replaces
                ' this property. The caller's ByRef variable is not updated, so callers must read
                ' AddressAndContactsDs after OK.
                AddressAndContactsDs = WIC.Common.Utilities.FromXMLToObject( _
                     ServiceInstance.SystemServices.SaveAddressesAndContacts(WIC.Common.Utilities.FromObjectToXML(AddressAndContactsDs)), _
                     AddressAndContactsDs.GetType)
                ' The result is OK only after the save returns; if the save throws, the error is
                ' handled and the dialog stays open.
                Me.DialogResult = System.Windows.Forms.DialogResult.OK
                Me.Close()
            End If
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    ''' <summary>
    '''   Checks that a found contact has not already been added.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub ContactLookupSuccessful(ByVal sender As Object) Handles CtlContactManager1.ContactFound
        Dim blnDuplicateContact As Boolean = False
        Dim myContact As dsAddressesAndContacts.ContactsRow

        ' Verify that the contact isn't the same as one already in the grid.
        If AddressAndContactsDs.Contacts.Rows.Count > 1 Then
            For Each myContact In AddressAndContactsDs.Contacts.Rows
                ' Only rows with a positive cross reference and a positive ContactID count as
                ' already added.
                If myContact.ContactCrossRefID > 0 AndAlso CDbl(myContact.ContactID) > 0 AndAlso _
                    myContact.ContactID = CtlContactManager1.Contact.ContactID Then
                    MsgBox("The contact has already been added as {0}.".Replace("{0}", Me.CtlContactManager1.Contact.ContactTypeDesc), _
                               MsgBoxStyle.OkOnly + MsgBoxStyle.Exclamation, Me.Text)
                    blnDuplicateContact = True
                    Exit For
                End If
            Next
            ' Now clear the information already entered into the contact, do this separately so that
            ' the exact row doesn't get overwritten in the grid.
            If blnDuplicateContact Then
                ' The control is pointed at the first unattached row, so the matching row in the
                ' grid is not overwritten. If no such row exists, the control keeps its contact.
                For Each myContact In AddressAndContactsDs.Contacts.Rows
                    If myContact.ContactCrossRefID <= 0 Then
                        CtlContactManager1.Contact = myContact
                        Exit For
                    End If
                Next
            End If
        End If
    End Sub
#End Region

End Class
