' Loads the system configuration through SystemConfigurationManager when the form opens, copies
' the first row's fields into the boxes, and on OK writes the boxes back into that row or a new
' one before saving. The dataset loaded on Load is kept in mConfiguration and reused on OK, so
' InitializeInterface must run before SaveConfiguration. ModifyFlag marks the row "U" when it
' already existed and "I" when it was added here.
Imports WIC.DirectDistribution

''' <summary>
''' Edits the Direct Distribution system configuration: the point-of-sale program the redemption
''' screen reads prices from and posts sales to, and the scale. OK saves it through the service.
''' </summary>
Public Class frmConfigureSystems

#Region "Declarations"
    ''' <summary>
    ''' One manager instance serves both the load and the save.
    ''' </summary>
    Private mSystemConfigurationManager As New SystemConfigurationManager
    ''' <summary>
    ''' Replaced on each save by the dataset the manager returns.
    ''' </summary>
    Private mConfiguration As dsSystemConfiguration
    Private mResourceManager As WIC.Common.ResourceManager
#End Region

#Region "User Defined Functions"
    ''' <summary>
    ''' There is one configuration row; without one the boxes start empty and OK adds it.
    ''' </summary>
    Private Sub InitializeInterface()
        mConfiguration = mSystemConfigurationManager.LoadSystemConfiguration()

        If mConfiguration.DirectDistributionConfiguration.Rows.Count > 0 Then
            Dim config As New SystemConfiguration(mConfiguration)
            txtAppID.Text = config.AppID
            txtAppName.Text = config.AppName
            txtComputerName.Text = config.ComputerName
            txtQuickBooksDataName.Text = config.QuickBooksDataName
            txtQuickBooksVersion.Text = config.QuickBooksVersion
            ' The scale flag is stored as "Y" or "N"; any other stored value shows unchecked.
            chkScaleConnected.Checked = (config.ScaleConnected = "Y")
            txtScaleCommPort.Text = config.ScaleCommPort
            txtScaleSettings.Text = config.ScaleSettings
        End If
    End Sub

    Private Sub SaveConfiguration()
        Dim row As dsSystemConfiguration.DirectDistributionConfigurationRow

        If mConfiguration.DirectDistributionConfiguration.Rows.Count > 0 Then
            ' Only the first row is edited, as the dialog handles a single configuration.
            row = mConfiguration.DirectDistributionConfiguration(0)
            row.ModifyFlag = "U"
        Else
            row = CType(mConfiguration.DirectDistributionConfiguration.NewRow(), dsSystemConfiguration.DirectDistributionConfigurationRow)
            ' A newly added configuration row gets location 0.
            row.LocationID = 0
            row.ModifyFlag = "I"
            mConfiguration.DirectDistributionConfiguration.AddDirectDistributionConfigurationRow(row)
        End If

        ' Each value is trimmed, so spaces typed around the text are not saved.
        row.AppID = txtAppID.Text.Trim
        row.AppName = txtAppName.Text.Trim
        row.ComputerName = txtComputerName.Text.Trim
        row.QuickBooksDataName = txtQuickBooksDataName.Text.Trim
        row.QuickBooksVersion = txtQuickBooksVersion.Text.Trim
        If chkScaleConnected.Checked Then
            row.ScaleConnected = "Y"
        Else
            row.ScaleConnected = "N"
        End If
        row.ScaleCommPort = txtScaleCommPort.Text.Trim
        row.ScaleSettings = txtScaleSettings.Text.Trim

        ' If the save throws, btnOK_Click reports it and the dialog stays open without an OK
        ' result.
        mConfiguration = mSystemConfigurationManager.SaveSystemConfiguration(mConfiguration)
    End Sub
#End Region

#Region " Form Event Procedures "
    Private Sub frmConfigureSystems_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Me.Cursor = Cursors.WaitCursor

        Try
            mResourceManager = New WIC.Common.ResourceManager()
            Me.Icon = mResourceManager.GetIcon(4196D)

            InitializeInterface()

        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub

    Private Sub btnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOK.Click
        Me.Cursor = Cursors.WaitCursor

        Try
            SaveConfiguration()
            Me.DialogResult = Windows.Forms.DialogResult.OK
        Catch ex As Exception
            HandleException(ex, Me.Text)
        Finally
            Me.Cursor = Cursors.Default
        End Try
    End Sub
#End Region

End Class
