' Provides a modal dialog for adding or editing one contact. The caller sets the public properties
' and ProgramMode before showing the form. On Load, InitializeInterface fills the salutation list
' from the local reference cache, then either blanks the inputs (Add) or copies the properties
' into them (any other mode). OK runs Verify, copies the trimmed control values into mContact,
' sends them as XML to the SaveContact service and reads the reply back into mContact. Any failure
' goes to HandleException and the dialog stays open.
Imports DRALENIA.BPDS.Windows
Imports WIC.Common
Imports WIC.ServiceAgents
Imports WIC.Utilities
Imports WIC.LocalCache

Public Class frmContact
  Inherits DRALENIA.BPDS.Windows.Forms.Form

	''' <summary>
	''' Window captions chosen in InitializeInterface from ProgramMode.
	''' </summary>
	Private Const AddContact As String = "Add Contact"
	Private Const EditContact As String = "Edit Contact"

  ''' <summary>
  ''' Cleared at the start of each OK attempt; Verify reports its failures through its own local
  ''' list, not this one.
  ''' </summary>
  Private mBrokenRules As New DRALENIA.BPDS.Rules

  ''' <summary>
  ''' Built lazily on the first OK and kept afterwards, so later saves reuse the object returned by
  ''' the service.
  ''' </summary>
  Private mContact As WIC.Common.Contact
  Private mContactID As Integer
  Private mSalutation As String
  Private mFirstName As String
  Private mMiddleInitial As String
  Private mLastName As String
  Private mTelephone As String
  Private mExtension As String
  Private mCellNumber As String
  Private mFaxNumber As String
  Private mSSN As String
  Private mEmailAddress1 As String
  Private mEmailAddress2 As String
  Private mWICStores As Integer
  Private mNonWICStores As Integer
  Private mDateOfBirth As Date
  Private mCreateUserID As String
  Private mCreateDtTm As Date
  Private mModifyUserID As String
  Private mModifyDtTm As Date
  ''' <summary>
  ''' Nothing gives the enum's default value, so the form uses the edit path unless the caller sets
  ''' Add.
  ''' </summary>
  Private mProgramMode As WIC.Windows.Common.FormModeTypeEnum = Nothing

    Public Property ContactID() As Integer
        Get
            Return mContactID
        End Get
        Set(ByVal Value As Integer)
            mContactID = Value
        End Set
    End Property

    Public Property Salutation() As String
        Get
            Return mSalutation
        End Get
        Set(ByVal Value As String)
            mSalutation = Value
        End Set
    End Property

    Public Property FirstName() As String
        Get
            Return mFirstName
        End Get
        Set(ByVal Value As String)
            mFirstName = Value
        End Set
    End Property

	Public Property MiddleInitial() As String
		Get
			Return mMiddleInitial
		End Get
		Set(ByVal Value As String)
			mMiddleInitial = Value
		End Set
	End Property

	Public Property LastName() As String
		Get
			Return mLastName
		End Get
		Set(ByVal Value As String)
			mLastName = Value
		End Set
	End Property

	Public Property Telephone() As String
		Get
			Return mTelephone
		End Get
		Set(ByVal Value As String)
			mTelephone = Value
		End Set
	End Property

	Public Property Extension() As String
		Get
			Return mExtension
		End Get
		Set(ByVal Value As String)
			mExtension = Value
		End Set
	End Property

    Public Property CellNumber() As String
        Get
            Return mCellNumber
        End Get
        Set(ByVal Value As String)
            mCellNumber = Value
        End Set
    End Property

	Public Property FaxNumber() As String
		Get
			Return mFaxNumber
		End Get
		Set(ByVal Value As String)
			mFaxNumber = Value
		End Set
	End Property

	Public Property SSN() As String
		Get
			Return mSSN
		End Get
		Set(ByVal Value As String)
			mSSN = Value
		End Set
	End Property

	Public Property EmailAddress1() As String
		Get
			Return mEmailAddress1
		End Get
		Set(ByVal Value As String)
			mEmailAddress1 = Value
		End Set
	End Property

	Public Property EmailAddress2() As String
		Get
			Return mEmailAddress2
		End Get
		Set(ByVal Value As String)
			mEmailAddress2 = Value
		End Set
	End Property

	Public Property WICStores() As Integer
		Get
			Return mWICStores
		End Get
		Set(ByVal Value As Integer)
			mWICStores = Value
		End Set
	End Property

	Public Property NonWICStores() As Integer
		Get
			Return mNonWICStores
		End Get
		Set(ByVal Value As Integer)
			mNonWICStores = Value
		End Set
	End Property

	Public Property DateOfBirth() As Date
		Get
			Return mDateOfBirth
		End Get
		Set(ByVal Value As Date)
			mDateOfBirth = Value
		End Set
	End Property

	Public Property CreateUserID() As String
		Get
			Return mCreateUserID
		End Get
		Set(ByVal Value As String)
			mCreateUserID = Value
		End Set
	End Property

	Public Property CreateDtTm() As Date
		Get
			Return mCreateDtTm
		End Get
		Set(ByVal Value As Date)
			mCreateDtTm = Value
		End Set
	End Property

	Public Property ModifyUserID() As String
		Get
			Return mModifyUserID
		End Get
		Set(ByVal Value As String)
			mModifyUserID = Value
		End Set
	End Property

	Public Property ModifyDtTm() As Date
		Get
			Return mModifyDtTm
		End Get
		Set(ByVal Value As Date)
			mModifyDtTm = Value
		End Set
	End Property

	Public Property ProgramMode() As WIC.Windows.Common.FormModeTypeEnum
		Get
			Return mProgramMode
		End Get
		Set(ByVal Value As WIC.Windows.Common.FormModeTypeEnum)
			mProgramMode = Value
		End Set
	End Property

  ''' <summary>
  ''' Runs from the Load handler, so properties must be assigned before the form is shown; assigning
  ''' them later does not refresh the controls.
  ''' </summary>
  Public Sub InitializeInterface()
    Try
      LoadSalutation()

      ' The Add path clears the inputs and uses Date.MinValue as the "no date" value for the date
      ' control.
      If mProgramMode = WIC.Windows.Common.FormModeTypeEnum.Add Then
        Me.Text = AddContact

        cboSalutation.SelectedIndex = -1
        txtFirstName.Text = ""
        txtMiddleInitial.Text = ""
        txtLastName.Text = ""
        mtbTelephone.Text = ""
        mtbCellPhone.Text = ""
        mtbFaxLine.Text = ""
        mtbSSN.Text = ""
        txtEMailAddress1.Text = ""
        txtEMailAddress2.Text = ""
        txtNumberWICStores.Text = ""
        txtNumberNonWICStores.Text = ""
        uccDateOfBirth.Value = Date.MinValue
      Else
        Me.Text = EditContact
        cboSalutation.SelectedValue = mSalutation
        txtFirstName.Text = mFirstName
        txtMiddleInitial.Text = mMiddleInitial
        txtLastName.Text = mLastName
        mtbTelephone.Text = mTelephone
        txtExtension.Text = mExtension
        mtbCellPhone.Text = mCellNumber
        mtbFaxLine.Text = mFaxNumber
        mtbSSN.Text = mSSN
        txtEMailAddress1.Text = mEmailAddress1
        txtEMailAddress2.Text = mEmailAddress2
        ' The integer fields are turned into text by implicit conversion, so 3 shows as "3".
        txtNumberWICStores.Text = mWICStores
        txtNumberNonWICStores.Text = mNonWICStores
        uccDateOfBirth.Value = mDateOfBirth
      End If
    Catch ex As Exception
      Throw ex
    End Try
  End Sub

  ''' <summary>
  ''' Collects every failure before reporting, so a blank first and last name give one
  ''' FormVerificationException holding two rules. The Finally block throws it, which means an
  ''' unexpected error inside the checks is also reported as a failed rule.
  ''' </summary>
  Private Sub Verify()
    Dim rm As New WIC.Common.ResourceManager
    Dim lrules As New DRALENIA.BPDS.Rules

    Try
      If txtFirstName.Text.Trim = String.Empty Then
        ' Message 10032 is a template; its "{Control Label}" placeholder is replaced with the
        ' label's caption, and the control's Tag is passed along with the rule.
        lrules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fail, rm.GetString(10032).Replace("{Control Label}", lblFirstName.Text), "", txtFirstName.Tag)
      End If

      If txtLastName.Text.Trim = String.Empty Then
        lrules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fail, rm.GetString(10032).Replace("{Control Label}", lblLastName.Text), "", txtLastName.Tag)
      End If

    Catch ex As Exception
      lrules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fail, ex.Message, "", "")
    Finally
      rm = Nothing
      If lrules.Count > 0 Then Throw New DRALENIA.BPDS.FormVerificationException(lrules)
      lrules = Nothing
    End Try
  End Sub


  ''' <summary>
  ''' Reads the whole ReferenceDictionary table from the local cache, keeps only rows whose Category
  ''' equals "Salutation" and lists their descriptions. If no rows match, the combo is left empty.
  ''' </summary>
  Private Sub LoadSalutation()
    Dim rdcol As New WIC.Utilities.ReferenceDictionaryItems
    Dim lrdLocalCache As New WIC.LocalCache.LocalReferenceData
    Dim lfilters As New DRALENIA.BPDS.DataAccess.Filters
    Dim rdi As WIC.Utilities.ReferenceDictionaryItem

    Try
      lrdLocalCache.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.ReferenceDictionary, WIC.Utilities.Mapping.ReferenceDictionaryItemMapping.GetMappings(), rdcol, Nothing, False)

      lfilters.Add(New DRALENIA.BPDS.DataAccess.Filter("Category", DRALENIA.BPDS.DataAccess.OperatorType.EqualTo, "Salutation"), DRALENIA.BPDS.DataAccess.ComparerType.None)

      rdcol = rdcol.Search(lfilters)

      cboSalutation.Items.Clear()

      If rdcol.Count > 0 Then
        For Each rdi In rdcol
          cboSalutation.Items.Add(rdi.Description)
        Next
      End If
    Catch ex As Exception
      ' Errors are shown through the parent form's handler when this form is embedded, otherwise
      ' through its own. They are not rethrown, so InitializeInterface goes on with an empty
      ' salutation list.
      If MyBase.ParentForm Is Nothing Then
        HandleException(ex, Me.Text)
      Else
        CType(MyBase.ParentForm, DRALENIA.BPDS.Windows.Forms.Form).HandleException(ex, MyBase.ParentForm.Text)
      End If
    Finally
      rdcol = Nothing
    End Try
  End Sub

  ''' <summary>
  ''' Despite its name, this handles this form's own Load event.
  ''' </summary>
  Private Sub frmAddress_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
    InitializeInterface()
  End Sub

  Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
    Dim strResult As String
    Dim xml As String = String.Empty
    Dim t As New DRALENIA.BPDS.DataAccess.Translator

    Me.Cursor = Cursors.WaitCursor

    Try
      ' to make sure that the list is empty before we start a new set
      ' of checks.
      mBrokenRules.Clear()

      ' Verify throws before mContact is touched. A failed check therefore leaves the object
      ' unchanged and DialogResult unset, and the dialog stays open.
      Verify()

      If mContact Is Nothing Then mContact = New WIC.Common.Contact

      With mContact
        .ContactID = mContactID
        .Salutation = cboSalutation.Text.Trim
        .FirstName = txtFirstName.Text.Trim
        .MiddleInitial = txtMiddleInitial.Text.Trim
        .LastName = txtLastName.Text.Trim
        .Suffix = cboSuffix.Text.Trim
        .DateOfBirth = CType(uccDateOfBirth.Value, DateTime)
        .SSN = mtbSSN.Text.Trim
        .Telephone = mtbTelephone.Text.Trim
        .Extension = txtExtension.Text.Trim
        .CellNumber = mtbCellPhone.Text.Trim
        .FaxNumber = mtbFaxLine.Text.Trim
        .EmailAddress1 = txtEMailAddress1.Text.Trim
        .EmailAddress2 = txtEMailAddress2.Text.Trim
        ' Text that is not numeric, including an empty box, is saved as 0. Numeric text goes
        ' through CType, so "1.5" rounds to 2, and a value too large for an Integer throws
        ' OverflowException, which is handled below.
        If IsNumeric(txtNumberWICStores.Text) Then
          .WICStores = CType(txtNumberWICStores.Text.Trim(), Integer)
        Else
          .WICStores = 0
        End If
        If IsNumeric(txtNumberNonWICStores.Text) Then
          .NonWICStores = CType(txtNumberNonWICStores.Text.Trim(), Integer)
        Else
          .NonWICStores = 0
        End If
      End With

      ' toXML writes the serialized contact into xml, which is passed by reference.
      t.toXML(mContact, xml)

			'Save the Contact the following is all you need to do to save and fetch updated values like ids to the business object. 
			strResult = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveContact(xml)
			' The service's reply overwrites mContact, so values assigned on save, such as IDs,
			' land there. The form's public properties are not updated from it.
			t.fromXML(strResult, mContact)

      ' For a form shown modally, setting DialogResult closes it; this line is reached only after
      ' the save call returns without throwing.
      Me.DialogResult = DialogResult.OK
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub

  ''' <summary>
  ''' Only sets the result, so nothing entered is kept in mContact or the properties.
  ''' </summary>
  Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
    Me.Cursor = Cursors.WaitCursor
    Try
      Me.DialogResult = DialogResult.Cancel
    Catch ex As Exception
      HandleException(ex, Me.Text)
    Finally
      Me.Cursor = Cursors.Default
    End Try
  End Sub
End Class
