Option Strict On
Option Explicit On

Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.ReportSource
Imports CrystalDecisions.Shared
Imports System
Imports System.ComponentModel
Imports System.Drawing

''' <summary>
''' Supplies PartChartAudit reports to the report cache. The setters below discard their values, so
''' only overriding a getter changes the behaviour.
''' </summary>
<ToolboxBitmapAttribute(GetType(ExportOptions), "report.bmp")>  _
Public Class CachedPartChartAudit
    Inherits Component
    Implements ICachedReport


Public Sub New()
MyBase.New
End Sub


Public Overridable Property IsCacheable() As Boolean Implements ICachedReport.IsCacheable
	Get
		Return true
	End Get
	Set
		'Do nothing
	End Set
End Property


Public Overridable Property ShareDBLogonInfo() As Boolean Implements ICachedReport.ShareDBLogonInfo
	Get
		Return false
	End Get
	Set
		'Do nothing
	End Set
End Property


Public Overridable Property CacheTimeOut() As TimeSpan Implements ICachedReport.CacheTimeOut
	Get
		Return CachedReportConstants.DEFAULT_TIMEOUT
	End Get
	Set
		'Do nothing
	End Set
End Property


Public Overridable Function CreateReport() As ReportDocument Implements ICachedReport.CreateReport
	' Each call builds a fresh report; no instance is kept here.
	Dim rpt As PartChartAudit = New PartChartAudit
	' Passes on this component's site. An unsited component has Site Nothing, and the report gets
	' Nothing too.
	rpt.Site = Me.Site
	Return rpt
End Function

''' <summary>
''' With Nothing returned, the report name alone is the key, so requests differing only in user or
''' parameter values share one cached copy.
''' </summary>
Public Overridable Function GetCustomizedCacheKey(request As RequestContext) As String Implements ICachedReport.GetCustomizedCacheKey
	'The key is used to match the user request with the cached report.  By default, if this function is not overriden
	'or it returns a NULL/empty string, the Report Name is used as the key.  Otherwise this string will be used.  For
	'example if you have a report that you linked to a data source based on who the user is, then the ReportName
	'is not sufficient.  For example, if you use ASPNET to validate to your database, you could use the username (which you
	'can get from the RequestContext) for the key.  This means that for each user, there will be a seperate
	'cached copy of the report.
	'
	'NOTE: If you are using Prompting, this function will only get called AFTER you have prompted the user for values
	'so you have access to the parameter values in the RequestContext.
	Return Nothing
End Function

End Class
