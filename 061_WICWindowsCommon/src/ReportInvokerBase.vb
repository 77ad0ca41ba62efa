Imports WIC.Reporting

''' <summary>
''' Base of the report invokers: what a report is (type, name, description, path, group), how its
''' dialog looks (InterfaceStyle) and what the dialog chose (dates, report by, summary, destination).
''' The report dialog (frmReportDialogBase) and the input panel (CtlReportInputBase) read it;
''' WIC.Windows.Reporting.ReportInvoker runs the dialog and hands the definition on.
''' </summary>
Public MustInherit Class ReportInvokerBase

#Region " Member Variables "

    Private mUserInteractive As Boolean = True
    Private mReportType As WIC.Common.CrystalReportTypeEnum
    Private mReportIcon As System.Drawing.Icon
    Private mReportData As DataSet
    Private mInterfaceStyle As New ReportInvokerInterfaceStyleBase
    Private mReportName As String
    Private mReportDescription As String
    Private mReportPath As String
    Private mReportID As String
    Private mReportPeriod As String = String.Empty
    Private mReportSubTitle As String = String.Empty
    Private mOutputDestination As OutputDestination = OutputDestination.Viewer
    Private mPaperOrientation As PaperOrientation = PaperOrientation.Default
    Private mHelpTopicID As String = String.Empty
    Private mHelpKeyword As String = String.Empty
    Private mFromDate As Date
    Private mToDate As Date
    Private mIsSummary As Boolean
    Private mReportBy As WIC.Common.StateOfficeReportEnum
    Private mProcessControl As WIC.Utilities.ProcessControl
    Private mDBHelper As DRALENIA.BPDS.DataAccess.DBHelper

#End Region

#Region " Report "

    ''' <summary>
    ''' True: the invoker shows its dialog and reports errors to the user; False: it runs unattended
    ''' from the values set on it and rethrows errors.
    ''' </summary>
    Public Property UserInteractive() As Boolean
        Get
            Return mUserInteractive
        End Get
        Set(ByVal value As Boolean)
            mUserInteractive = value
        End Set
    End Property

    Public Property ReportType() As WIC.Common.CrystalReportTypeEnum
        Get
            Return mReportType
        End Get
        Set(ByVal value As WIC.Common.CrystalReportTypeEnum)
            mReportType = value
        End Set
    End Property

    Public Property ReportIcon() As System.Drawing.Icon
        Get
            Return mReportIcon
        End Get
        Set(ByVal value As System.Drawing.Icon)
            mReportIcon = value
        End Set
    End Property

    Public Property ReportData() As DataSet
        Get
            Return mReportData
        End Get
        Set(ByVal value As DataSet)
            mReportData = value
        End Set
    End Property

    ''' <summary>
    ''' The options the report dialog shows for this report.
    ''' </summary>
    Public ReadOnly Property InterfaceStyle() As ReportInvokerInterfaceStyleBase
        Get
            Return mInterfaceStyle
        End Get
    End Property

    ''' <summary>
    ''' The report's title; until one is set, the title the resources give its report type.
    ''' </summary>
    Public Overridable Property ReportName() As String
        Get
            If mReportName Is Nothing Then
                Return WIC.Common.ResourceManager.GetReportTitle(mReportType)
            End If
            Return mReportName
        End Get
        Set(ByVal value As String)
            mReportName = value
        End Set
    End Property

    Public Overridable Property ReportDescription() As String
        Get
            If mReportDescription Is Nothing Then
                Return WIC.Common.ResourceManager.GetReportDescription(mReportType)
            End If
            Return mReportDescription
        End Get
        Set(ByVal value As String)
            mReportDescription = value
        End Set
    End Property

    Public Overridable Property ReportID() As String
        Get
            If mReportID Is Nothing Then
                Return WIC.Common.ResourceManager.GetReportID(mReportType)
            End If
            Return mReportID
        End Get
        Set(ByVal value As String)
            mReportID = value
        End Set
    End Property

    ''' <summary>
    ''' The group the report is listed under; none unless a report names one.
    ''' </summary>
    Public Overridable ReadOnly Property ReportGroup() As String
        Get
            Return Nothing
        End Get
    End Property

    Public Overridable Property ReportPath() As String
        Get
            Return mReportPath
        End Get
        Set(ByVal value As String)
            mReportPath = value
        End Set
    End Property

    Public Property ReportPeriod() As String
        Get
            Return mReportPeriod
        End Get
        Set(ByVal value As String)
            mReportPeriod = value
        End Set
    End Property

    Public Property ReportSubTitle() As String
        Get
            Return mReportSubTitle
        End Get
        Set(ByVal value As String)
            mReportSubTitle = value
        End Set
    End Property

    Public Property OutputDestination() As OutputDestination
        Get
            Return mOutputDestination
        End Get
        Set(ByVal value As OutputDestination)
            mOutputDestination = value
        End Set
    End Property

    Public Property PaperOrientation() As PaperOrientation
        Get
            Return mPaperOrientation
        End Get
        Set(ByVal value As PaperOrientation)
            mPaperOrientation = value
        End Set
    End Property

    ''' <summary>
    ''' Help topic id of the report's dialog (help opened by topic id).
    ''' </summary>
    Public Property HelpTopicID() As String
        Get
            Return mHelpTopicID
        End Get
        Set(ByVal value As String)
            mHelpTopicID = value
        End Set
    End Property

    ''' <summary>
    ''' Help page of the report's dialog (help opened by page name).
    ''' </summary>
    Public Property HelpKeyword() As String
        Get
            Return mHelpKeyword
        End Get
        Set(ByVal value As String)
            mHelpKeyword = value
        End Set
    End Property

#End Region

#Region " Selection "

    Public Property FromDate() As Date
        Get
            Return mFromDate
        End Get
        Set(ByVal value As Date)
            mFromDate = value
        End Set
    End Property

    Public Property ToDate() As Date
        Get
            Return mToDate
        End Get
        Set(ByVal value As Date)
            mToDate = value
        End Set
    End Property

    Public Property IsSummary() As Boolean
        Get
            Return mIsSummary
        End Get
        Set(ByVal value As Boolean)
            mIsSummary = value
        End Set
    End Property

    Public Property ReportBy() As WIC.Common.StateOfficeReportEnum
        Get
            Return mReportBy
        End Get
        Set(ByVal value As WIC.Common.StateOfficeReportEnum)
            mReportBy = value
        End Set
    End Property

    ''' <summary>
    ''' Database helper of an unattended run; Nothing when the report is run through the services.
    ''' </summary>
    Public Property DBHelper() As DRALENIA.BPDS.DataAccess.DBHelper
        Get
            Return mDBHelper
        End Get
        Set(ByVal value As DRALENIA.BPDS.DataAccess.DBHelper)
            mDBHelper = value
        End Set
    End Property

#End Region

#Region " Environment "

    ''' <summary>
    ''' The process control dates (current month end ...), fetched once; Nothing when they can't be
    ''' had.
    ''' </summary>
    Public ReadOnly Property ProcessControl() As WIC.Utilities.ProcessControl
        Get
            If mProcessControl Is Nothing Then
                Try
                    Dim xml As String = WIC.ServiceAgents.ServiceInstance.SystemServices().GetProcessControlInfo()
                    mProcessControl = DirectCast(WIC.Common.ObjectTranslator.fromXML(xml, GetType(WIC.Utilities.ProcessControl)), WIC.Utilities.ProcessControl)
                Catch ex As Exception
                    mProcessControl = Nothing
                End Try
            End If
            Return mProcessControl
        End Get
    End Property

    Public ReadOnly Property IncludeGrantees() As Boolean
        Get
            Return WIC.LocalCache.BusinessRules.GetIncludeGranteesEnabled()
        End Get
    End Property

    ''' <summary>
    ''' Full name of the user logged on; empty when no one is.
    ''' </summary>
    Public ReadOnly Property UserName() As String
        Get
            Try
                Dim am As New WIC.Shared.Security.AuthenticationManager
                Return am.CurrentUser.FullName
            Catch ex As Exception
                Return String.Empty
            End Try
        End Get
    End Property

    ''' <summary>
    ''' The state's name as the report headings show it.
    ''' </summary>
    Public ReadOnly Property StateName() As String
        Get
            Return WIC.LocalCache.BusinessRules.GetReportHeading()
        End Get
    End Property

#End Region

#Region " Methods "

    Public MustOverride Sub CreateReport()

    ''' <summary>
    ''' The definition every report starts from: name, path, id, sub-title, period, user, state,
    ''' destination, orientation and data of this invoker. Reports add their mapping and parameters.
    ''' </summary>
    Protected Overridable Function GetReportDefinition() As TTXReportDefinition
        Dim def As New TTXReportDefinition(ReportName, ReportPath, Nothing, ReportData)
        def.ID = ReportID
        def.SubName = ReportSubTitle
        def.Period = ReportPeriod
        def.UserName = UserName
        def.StateName = StateName
        def.OutputDestination = OutputDestination
        def.PaperOrientation = PaperOrientation
        def.ShowProgressDialog = UserInteractive AndAlso InterfaceStyle.ShowProgressDialog
        Return def
    End Function

#End Region

End Class
