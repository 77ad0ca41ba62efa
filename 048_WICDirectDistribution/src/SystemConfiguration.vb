Imports System.Data.SqlClient
Imports WIC.Utilities

Public Class SystemConfiguration
    Inherits WIC.Common.BusinessManagerBase

    ' Private member variables
    Private mDS As dsSystemConfiguration
    ''' <summary>
    ''' Set to -1 by the constructor when the dataset has no configuration row.
    ''' </summary>
    Private mLocationID As Integer
    Private mAppID As String
    Private mAppName As String
    Private mComputerName As String
    Private mQuickBooksDataName As String
    Private mQuickBooksVersion As String
    Private mScaleConnected As String
    ''' <summary>
    ''' Held as a String here, while both row helpers take the port as an Integer.
    ''' </summary>
    Private mScaleCommPort As String
    Private mScaleSettings As String
    Private mModifyFlag As String

    ' Properties
    Public Property Dataset() As dsSystemConfiguration
        Get
            Return mDS
        End Get
        Set(ByVal Value As dsSystemConfiguration)
            mDS = Value
        End Set
    End Property

    Public Property LocationID() As Integer
        Get
            Return mLocationID
        End Get
        Set(ByVal Value As Integer)
            mLocationID = Value
        End Set
    End Property

    Public Property AppID() As String
        Get
            Return Me.mAppID
        End Get
        Set(ByVal Value As String)
            Me.mAppID = Value
        End Set
    End Property

    Public Property AppName() As String
        Get
            Return Me.mAppName
        End Get
        Set(ByVal Value As String)
            Me.mAppName = Value
        End Set
    End Property

    Public Property ComputerName() As String
        Get
            Return Me.mComputerName
        End Get
        Set(ByVal Value As String)
            Me.mComputerName = Value
        End Set
    End Property

    Public Property QuickBooksDataName() As String
        Get
            Return Me.mQuickBooksDataName
        End Get
        Set(ByVal Value As String)
            Me.mQuickBooksDataName = Value
        End Set
    End Property

    Public Property QuickBooksVersion() As String
        Get
            Return Me.mQuickBooksVersion
        End Get
        Set(ByVal Value As String)
            Me.mQuickBooksVersion = Value
        End Set
    End Property

    Public Property ScaleConnected() As String
        Get
            Return Me.mScaleConnected
        End Get
        Set(ByVal Value As String)
            Me.mScaleConnected = Value
        End Set
    End Property

    Public Property ScaleCommPort() As String
        Get
            Return Me.mScaleCommPort
        End Get
        Set(ByVal Value As String)
            Me.mScaleCommPort = Value
        End Set
    End Property

    Public Property ScaleSettings() As String
        Get
            Return Me.mScaleSettings
        End Get
        Set(ByVal Value As String)
            Me.mScaleSettings = Value
        End Set
    End Property

    Public Property ModifyFlag() As String
        Get
            Return Me.mModifyFlag
        End Get
        Set(ByVal Value As String)
            Me.mModifyFlag = Value
        End Set
    End Property

    ''' <summary>
    ''' Escapes single quotes for the quoted literals in SaveSystemConfigurationItems; Nothing stays
    ''' Nothing, and &amp; concatenation turns it into an empty string, so a Nothing AppName is
    ''' written as ''.
    ''' </summary>
    Private Shared Function SqlSafe(ByVal Value As String) As String
        If Value Is Nothing Then Return Nothing
        Return Value.Replace("'", "''")
    End Function

    'The private method InsertSystemConfiguraionRow add a new record to the configuration data set.
    Private Sub InsertSystemConfiguraionRow(ByVal LocationID As Integer, ByVal AppID As String, ByVal AppName As String, _
        ByVal ComputerName As String, _
        ByVal QuickBooksDataName As String, ByVal QuickBooksVersion As String, ByVal ScaleConnected As String, ByVal ScaleCommPort As Integer, _
        ByVal ScaleSettings As String)

        Dim mConfigurationRow As dsSystemConfiguration.DirectDistributionConfigurationRow
        ' NewRow gives a detached row that joins the table only at the Add call below.
        mConfigurationRow = mDS.DirectDistributionConfiguration.NewRow()
        mConfigurationRow.LocationID = LocationID
        mConfigurationRow.AppID = AppID
        mConfigurationRow.AppName = AppName
        mConfigurationRow.ComputerName = ComputerName
        mConfigurationRow.QuickBooksDataName = QuickBooksDataName
        mConfigurationRow.QuickBooksVersion = QuickBooksVersion
        mConfigurationRow.ScaleConnected = ScaleConnected
        mConfigurationRow.ScaleCommPort = ScaleCommPort
        mConfigurationRow.ScaleSettings = ScaleSettings
        ' ModifyFlag is not a parameter: the new row takes the flag this object currently holds.
        mConfigurationRow.ModifyFlag = ModifyFlag

        mDS.DirectDistributionConfiguration.AddDirectDistributionConfigurationRow(mConfigurationRow)

    End Sub

    'The private method UpdateSystemConfigurationRow modify the selected record in the configuration data set.
    Private Sub UpdateSystemConfigurationRow(ByVal LocationID As Integer, ByVal AppID As String, ByVal AppName As String, _
         ByVal ComputerName As String, _
         ByVal QuickBooksDataName As String, ByVal QuickBooksVersion As String, ByVal ScaleConnected As String, ByVal ScaleCommPort As Integer, _
         ByVal ScaleSettings As String)

        Dim mConfigurationRow As dsSystemConfiguration.DirectDistributionConfigurationRow
        ' Rows.Find looks the row up by primary key value, so the table must have a primary key;
        ' when no row matches, nothing changes.
        mConfigurationRow = mDS.DirectDistributionConfiguration.Rows.Find(LocationID)
        If Not mConfigurationRow Is Nothing Then
            mConfigurationRow.LocationID = LocationID
            mConfigurationRow.AppID = AppID
            mConfigurationRow.AppName = AppName
            mConfigurationRow.ComputerName = ComputerName
            mConfigurationRow.QuickBooksDataName = QuickBooksDataName
            mConfigurationRow.QuickBooksVersion = QuickBooksVersion
            mConfigurationRow.ScaleConnected = ScaleConnected
            mConfigurationRow.ScaleCommPort = ScaleCommPort
            mConfigurationRow.ScaleSettings = ScaleSettings
            ' As on insert, the flag comes from this object's ModifyFlag property.
            mConfigurationRow.ModifyFlag = ModifyFlag

        End If
    End Sub

    ''' <summary>
    ''' Takes the caller's dataset and loads every field from row 0; with an empty table only
    ''' mLocationID is set, to -1, and the string fields stay Nothing.
    ''' </summary>
    Public Sub New(ByVal SystemConfigurationDataset As dsSystemConfiguration)

        'Save a reference to the Data Set
        mDS = SystemConfigurationDataset

        ' Get the table above setting in the session of the default configuration.
        'There is only one row for a specific site.
        If mDS.DirectDistributionConfiguration.Rows.Count > 0 Then
            mLocationID = mDS.DirectDistributionConfiguration(0).LocationID
            mAppID = mDS.DirectDistributionConfiguration(0).AppID
            mAppName = mDS.DirectDistributionConfiguration(0).AppName
            mComputerName = mDS.DirectDistributionConfiguration(0).ComputerName
            mQuickBooksDataName = mDS.DirectDistributionConfiguration(0).QuickBooksDataName
            mQuickBooksVersion = mDS.DirectDistributionConfiguration(0).QuickBooksVersion
            mScaleConnected = mDS.DirectDistributionConfiguration(0).ScaleConnected
            mScaleCommPort = mDS.DirectDistributionConfiguration(0).ScaleCommPort
            mScaleSettings = mDS.DirectDistributionConfiguration(0).ScaleSettings
            mModifyFlag = mDS.DirectDistributionConfiguration(0).ModifyFlag
        Else
            mLocationID = -1
        End If
    End Sub

    ''' <summary>
    ''' Writes the current property values, not the dataset rows, to the database. There is no
    ''' Catch, so any database error reaches the caller after the Finally block.
    ''' </summary>
    Public Sub SaveSystemConfigurationItems()
        Try
            Dim strSQL As String
            Dim strUserId As String = DBHelper.User

            'Make sure they actually put in their own id or we will use 'BATCHUSER'
            If strUserId.Trim.Length = 0 Then
                strUserId = "BATCHUSER"
            End If

            'Clear any filters on the table
            mDS.DirectDistributionConfiguration.DefaultView.RowFilter = ""
            mDS.DirectDistributionConfiguration.DefaultView.Sort = ""


            'This has to be an insert
            If ModifyFlag = "I" Then
                strSQL = "INSERT INTO dbo.DirectDistributionConfiguration "
                strSQL = strSQL & " (LocationID, AppID, AppName, ComputerName, QuickBooksDataName, QuickBooksVersion, "
                strSQL = strSQL & "  ScaleConnected,  ScaleCommPort, ScaleSettings, CreateUserID, CreateDtTm, ModifyUserID, ModifyDtTm, ModifyFlag) "

                ' LocationID is an Integer and goes in unquoted, while every string value is
                ' escaped and single-quoted.
                strSQL = strSQL & " VALUES (" & LocationID & ", '" & SqlSafe(AppID) & "', '" & SqlSafe(AppName) & "', '" & SqlSafe(ComputerName) & "', '" & SqlSafe(QuickBooksDataName) & "', '" & SqlSafe(QuickBooksVersion) & "', "
                strSQL = strSQL & "'" & SqlSafe(ScaleConnected) & "', '" & SqlSafe(ScaleCommPort) & "', '" & SqlSafe(ScaleSettings) & "', "
                strSQL = strSQL & "'" & SqlSafe(strUserId) & "', getdate(), '" & SqlSafe(strUserId) & "', getdate(), ' ')"

                'Execute the command
                DBHelper.ExecuteScalar(strSQL)
                ModifyFlag = " "
            Else
                'This has to be an update
                strSQL = "Update dbo.DirectDistributionConfiguration Set "
                strSQL = strSQL & "LocationID = " & LocationID & ", "
                strSQL = strSQL & "AppID = '" & SqlSafe(AppID) & "', "
                strSQL = strSQL & "AppName = '" & SqlSafe(AppName) & "', "
                strSQL = strSQL & "ComputerName = '" & SqlSafe(ComputerName) & "', "
                strSQL = strSQL & "QuickBooksDataName = '" & SqlSafe(QuickBooksDataName) & "', "
                strSQL = strSQL & "QuickBooksVersion = '" & SqlSafe(QuickBooksVersion) & "', "
                strSQL = strSQL & "ScaleConnected = '" & SqlSafe(ScaleConnected) & "', "
                strSQL = strSQL & "ScaleCommPort = '" & SqlSafe(ScaleCommPort) & "', "
                strSQL = strSQL & "ScaleSettings = '" & SqlSafe(ScaleSettings) & "', "
                strSQL = strSQL & "ModifyUserID = '" & SqlSafe(strUserId) & "', "
                strSQL = strSQL & "ModifyDtTm = getdate(), "
                ' The update stores the current ModifyFlag as it is, while the insert always
                ' stores a single space.
                strSQL = strSQL & "ModifyFlag = '" & SqlSafe(ModifyFlag) & "' "
                strSQL = strSQL & "WHERE LocationID = @LocationID"

                'Execute the command
                Using cmd As New SqlCommand(strSQL)
                    cmd.Parameters.Add("@LocationID", SqlDbType.Int).Value = LocationID
                    ' Enlists the command in the open DBHelper transaction, if there is one, so
                    ' the update commits or rolls back with it.
                    If DBHelper.inTransaction Then cmd.Transaction = DBHelper.Transaction
                    WIC.Common.DBUtil.ExecuteNonQuery(cmd, DBHelper.DatabaseConnection)
                End Using

            End If

        Finally
            If Not DBHelper.inTransaction AndAlso DBHelper.DatabaseConnection.State = ConnectionState.Open Then
                DBHelper.DatabaseConnection.Close()
            End If
        End Try

    End Sub

End Class
