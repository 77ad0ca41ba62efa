' Edits the county and city of a ZIP code using two dependent combo boxes. The county list comes
' from the county information returned by the system services, and the city list is that
' information's local municipalities filtered to the chosen county. Load binds the counties first.
' In edit mode it then selects the stored county, rebinds the cities for that county and selects
' the stored city; a later committed county change rebinds the cities again. btnOK_Click verifies
' the input, saves the item as XML, reads the reply back and adds the display values the list
' needs. Errors go to HandleException and keep the dialog open.
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Utilities
Imports WIC.Windows.Common

''' <summary>
''' Adds or edits the county and city of one ZIP code. FormMode and, for an edit,
''' SelectedCountyCityByZip (with its CountyCode and City set) are set before it is shown; after OK
''' SelectedCountyCityByZip holds the saved item with its county and city names filled in and its
''' ZIP code formatted, as the list shows them.
''' </summary>
Public Class frmUpdateCountyCityByZip
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region "Declarations"

    Private mFormMode As FormModeTypeEnum
    Private mSelectedCountyCityByZip As CountyCityByZip
    ''' <summary>
    ''' Holds both the counties and all local municipalities. LoadCounties fills it once and
    ''' LoadCities only filters it, so changing the county needs no second service call.
    ''' </summary>
    Private mCountyInfo As New CountyInfo
    Private mResourceManager As New ResourceManager
    Private mBrokenRules As New DRALENIA.BPDS.Rules
    ''' <summary>
    ''' Set only after Load finishes without error; until then a county change does not rebuild the
    ''' city list.
    ''' </summary>
    Private mLoaded As Boolean

    Private Const FormTitleAddMode As String = "Add County/City by ZIP Code"
    Private Const FormTitleEditMode As String = "Edit County/City by ZIP Code"

#End Region

#Region "Properties"

    Public Property FormMode() As FormModeTypeEnum
        Get
            Return mFormMode
        End Get
        Set(ByVal Value As FormModeTypeEnum)
            mFormMode = Value
        End Set
    End Property

    Public Property SelectedCountyCityByZip() As CountyCityByZip
        Get
            Return mSelectedCountyCityByZip
        End Get
        Set(ByVal Value As CountyCityByZip)
            mSelectedCountyCityByZip = Value
        End Set
    End Property

#End Region

#Region "Private Methods"

    Private Sub LoadCounties()
        Dim translator As New Translator
        translator.fromXML(WIC.ServiceAgents.ServiceInstance.SystemServices.GetCountyInfo(), mCountyInfo)
        mCountyInfo.Counties.Sort("Name", SortDirection.Ascending)
        With cboCounty
            ' A fresh BindingContext gives this combo its own position, so it does not follow
            ' other controls bound to the same list.
            .BindingContext = New BindingContext
            .DataSource = mCountyInfo.Counties
            .DisplayMember = "Name"
            .ValueMember = "CountyCode"
            ' No county is preselected, so Verify makes the user pick one.
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' The city list holds the local municipalities of the chosen county, by name.
    ''' </summary>
    Private Sub LoadCities()
        Dim cities As New LocalMunicipalities
        ' With no county chosen, the city combo is bound to an empty list, so no city can be
        ' picked before a county.
        If cboCounty.SelectedIndex >= 0 Then
            Dim filters As New Filters
            ' For example, with county "005" selected, only municipalities whose CountyCode is
            ' "005" are kept.
            filters.Add(New Filter("CountyCode", OperatorType.Equal, CStr(cboCounty.SelectedValue)), ComparerType.And)
            cities = CType(mCountyInfo.LocalMunicipalities.Search(filters), LocalMunicipalities)
            cities.Sort("Name", SortDirection.Ascending)
        End If
        With cboCity
            .BindingContext = New BindingContext
            .DataSource = cities
            .DisplayMember = "Name"
            .ValueMember = "LocalMunicipalityId"
            ' Clearing the selection after each rebind drops any city chosen for the previous
            ' county.
            .SelectedIndex = -1
        End With
    End Sub

    ''' <summary>
    ''' A ZIP code of five or nine digits, a county and a city are required.
    ''' </summary>
    Private Sub Verify()
        mBrokenRules.Clear()
        ClearHalo()

        ' Hyphens are removed before the length check. "12345-6789" counts as nine characters and
        ' passes, while "1234" or "123456" gets the invalid-value message.
        Dim zip As String = txtZipCode.Text.Trim.Replace("-", "")
        If zip.Length = 0 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10032D).Replace("{Control Label}", lblZipCode.Text), "", CStr(txtZipCode.Tag))
        ElseIf Not (zip.Length = 5 OrElse zip.Length = 9) OrElse Not IsNumeric(zip) Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10041D).Replace("{Control Label}", lblZipCode.Text), "", CStr(txtZipCode.Tag))
        End If
        If cboCounty.SelectedIndex = -1 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10041D).Replace("{Control Label}", lblCounty.Text), "", CStr(cboCounty.Tag))
        End If
        If cboCity.SelectedIndex = -1 Then
            mBrokenRules.Add(DRALENIA.BPDS.Rule.LevelTypeEnum.Fatal, mResourceManager.GetString(10041D).Replace("{Control Label}", lblCity.Text), "", CStr(cboCity.Tag))
        End If

        If mBrokenRules.Count > 0 Then
            Throw New DRALENIA.BPDS.FormVerificationException(mBrokenRules)
        End If
    End Sub

    ''' <summary>
    ''' The state of the state office, from the first local state profile.
    ''' </summary>
    Private Shared Function GetStateCode() As String
        Dim states As New StateProfiles
        Dim localData As New WIC.LocalCache.LocalReferenceData
        localData.GetData(WIC.LocalCache.LocalReferenceData.TableEnum.StateProfile, WIC.Common.Mapping.StateProfileMapping.GetMappings, states, Nothing, False)
        ' If no state profile is cached, a new item gets an empty state code.
        If states.Count = 0 Then Return String.Empty
        Return states(0).StateCode
    End Function

#End Region

#Region "Form Event Handlers"

    Private Sub frmUpdateCountyCityByZip_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor
        HelpProvider1.HelpNamespace = AppDomain.CurrentDomain.BaseDirectory & "..\help\RefUtil.chm"
        Try
            Me.Icon = mResourceManager.GetIcon(4127D)
            LoadCounties()
            ' A missing item is handled as add mode, whatever FormMode says.
            If mFormMode = FormModeTypeEnum.Add OrElse mSelectedCountyCityByZip Is Nothing Then
                Me.Text = FormTitleAddMode
                LoadCities()
            Else
                Me.Text = FormTitleEditMode
                ' The stored ZIP may be formatted, and its hyphens are stripped here because the
                ' box accepts only digits.
                txtZipCode.Text = mSelectedCountyCityByZip.ZipCode.Replace("-", "").Trim
                ' The county must be selected before LoadCities runs, because LoadCities filters
                ' by this combo's SelectedValue. The city can be selected only after the cities
                ' are bound; in any other order the city stays blank.
                cboCounty.SelectedValue = mSelectedCountyCityByZip.CountyCode
                LoadCities()
                cboCity.SelectedValue = mSelectedCountyCityByZip.City
            End If
            mLoaded = True
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub cboCounty_SelectionChangeCommitted(ByVal sender As Object, ByVal e As System.EventArgs) Handles cboCounty.SelectionChangeCommitted
        Try
            ' SelectionChangeCommitted fires for user picks, not for values set in code, so the
            ' selections Load makes do not trigger a rebuild here.
            If mLoaded Then LoadCities()
        Catch ex As Exception
            HandleException(ex, Me.Text)
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor
        Try
            Dim translator As New Translator
            Dim xml As String = String.Empty

            Verify()

            ' In edit mode the caller's object is updated in place before the save.
            Dim item As CountyCityByZip = mSelectedCountyCityByZip
            If item Is Nothing Then
                item = New CountyCityByZip
                ' Only new items get the state code; edited items keep the one they have.
                item.StateCode = GetStateCode()
            End If
            ' Saved without hyphens; FormatZip restores the display form after the save.
            item.ZipCode = txtZipCode.Text.Trim.Replace("-", "")
            item.CountyCode = CStr(cboCounty.SelectedValue)
            ' City receives the LocalMunicipalityId of the selected municipality, which is the
            ' city combo's ValueMember.
            item.City = CStr(cboCity.SelectedValue)

            translator.toXML(item, xml)
            xml = WIC.ServiceAgents.ServiceInstance.SystemServices().SaveCountyCityByZip(xml)

            mSelectedCountyCityByZip = New CountyCityByZip
            translator.fromXML(xml, mSelectedCountyCityByZip)
            ' The list shows names and the formatted ZIP code, which the reply does not carry.
            mSelectedCountyCityByZip.CountyName = cboCounty.Text
            mSelectedCountyCityByZip.CityName = cboCity.Text
            mSelectedCountyCityByZip.ZipCode = WIC.Common.Utilities.FormatZip(mSelectedCountyCityByZip.ZipCode)

            Me.DialogResult = System.Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
    End Sub

    Private Sub txtZipCode_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtZipCode.KeyPress
        ' Only digits and control keys are accepted, so a hyphen cannot be typed.
        e.Handled = Not (Char.IsDigit(e.KeyChar) OrElse Char.IsControl(e.KeyChar))
    End Sub

#End Region

End Class
