' Builds a serializable log record from an exception, capturing the current machine and user, the
' message, a readable text of the exception and up to two nested inner exceptions, and each
' exception's Data entries flattened into "key=value|" lines. Every constructor runs InitObject
' first to load the field mappings and reset all fields, then LoadFromException fills them, so the
' captured values are not overwritten by the defaults. UnFormatData reverses FormatData by parsing
' mDataText back into the public Data dictionary. ExceptionLogs is a typed collection of these
' records.
Imports System
Imports System.Text
Imports RALRIVEL.Common

Namespace WIC.Common
<Serializable()> _
Public Class ExceptionLog
    Inherits DRALENIA.BPDS.BusinessObject

    ''' <summary>
    ''' Filled only by UnFormatData, which splits each stored line at its first "="; a duplicate key
    ''' makes Add throw, and the catch there ends the parse with the entries added so far kept.
    ''' </summary>
    Public Data As New Dictionary(Of String, String)

#Region " Properties and Member Variables "
    Private mExceptionLogID As Integer
    Private mMachineName As String
    Private mUserName As String
    Private mMessage As String
    ''' <summary>
    ''' Holds the multi-line text built by FormatException.
    ''' </summary>
    Private mFormatedException As String
    Private mAdditionalText As String
    ''' <summary>
    ''' Holds the flattened "key=value|" text built by FormatData; UnFormatData parses this same
    ''' text.
    ''' </summary>
    Private mDataText As String
    Private mCREATEUSERID As String
    ''' <summary>
    ''' Stays Date.MinValue after InitObject until the caller sets it; ModifyDate follows the same
    ''' rule.
    ''' </summary>
    Private mCreateDate As Date
    Private mMODIFYUSERID As String
    Private mModifyDate As Date

    Public Property ExceptionLogID() As Integer
        Get
            Return mExceptionLogID
        End Get
        Set(ByVal value As Integer)
            mExceptionLogID = value
        End Set
    End Property

    Public Property MachineName() As String
        Get
            Return mMachineName
        End Get
        Set(ByVal value As String)
            mMachineName = value
        End Set
    End Property

    Public Property UserName() As String
        Get
            Return mUserName
        End Get
        Set(ByVal value As String)
            mUserName = value
        End Set
    End Property

    Public Property Message() As String
        Get
            Return mMessage
        End Get
        Set(ByVal value As String)
            mMessage = value
        End Set
    End Property

    Public Property FormatedException() As String
        Get
            Return mFormatedException
        End Get
        Set(ByVal value As String)
            mFormatedException = value
        End Set
    End Property

    Public Property AdditionalText() As String
        Get
            Return mAdditionalText
        End Get
        Set(ByVal value As String)
            mAdditionalText = value
        End Set
    End Property

    Public Property DataText() As String
        Get
            Return mDataText
        End Get
        Set(ByVal value As String)
            mDataText = value
        End Set
    End Property

    Public Property CREATEUSERID() As String
        Get
            Return mCREATEUSERID
        End Get
        Set(ByVal value As String)
            mCREATEUSERID = value
        End Set
    End Property

    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal value As Date)
            mCreateDate = value
        End Set
    End Property

    Public Property MODIFYUSERID() As String
        Get
            Return mMODIFYUSERID
        End Get
        Set(ByVal value As String)
            mMODIFYUSERID = value
        End Set
    End Property

    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal value As Date)
            mModifyDate = value
        End Set
    End Property

#End Region

#Region " Object Life Cycle Methods "

    Public Sub New()
        InitObject()
    End Sub

    ''' <summary>
    ''' Ex must not be Nothing, because LoadFromException reads Ex.Message and Ex.Data directly.
    ''' </summary>
    Public Sub New(ByVal Ex As Exception)
        InitObject()
        LoadFromException(Ex)
    End Sub

    Public Sub New(ByVal ex As Exception, ByVal additionalText As String)
        InitObject()
        LoadFromException(ex)
        ' Assigned after LoadFromException, which never touches mAdditionalText, so the caller's
        ' text survives.
        mAdditionalText = additionalText
    End Sub

    ' handbacks from exception fields
    Private Sub LoadFromException(ByVal Ex As Exception)
        ' Machine and user come from the process that builds this record, which may differ from
        ' where the exception was first raised.
        mMachineName = System.Environment.MachineName
        mUserName = System.Environment.UserName
        mMessage = Ex.Message
        mFormatedException = FormatException(Ex)
        mDataText = FormatData(Ex)
    End Sub

    ''' <summary>
    ''' Loads the mappings into FieldValues, then sets strings to "" and dates to Date.MinValue;
    ''' constructors depend on this running before LoadFromException.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = Mapping.ExceptionLogMapping.GetMappings
        FieldValues.Load(FieldMappings)
        mExceptionLogID = 0
        mMachineName = ""
        mMessage = ""
        mDataText = ""
        mUserName = ""
        mFormatedException = ""
        mAdditionalText = ""
        mCREATEUSERID = ""
        mCreateDate = Date.MinValue
        mMODIFYUSERID = ""
        mModifyDate = Date.MinValue
    End Sub

#End Region

#Region " State Control Operations "
    ''' <summary>
    ''' Has an empty body, so this object adds no checks of its own.
    ''' </summary>
    Public Overrides Sub Verify()
    End Sub

#End Region

#Region " Business Logic Methods "

    '--- Exception Formating -----------------------------------------------------------
    Private Const TEXT_SEPERATOR As String = " "

    ''' <summary>
    ''' Walks at most two levels of InnerException; for a chain of outer, inner, inner2 and inner3,
    ''' the text holds the outer section, an "Inner Exception" section and an "Inner2 Exception"
    ''' section, and inner3 is left out.
    ''' </summary>
    Private Function FormatException(ByVal ex As Exception) As String
        Dim x As Exception = ex
        Dim s As String = ""

        s = s & "Message: " & x.Message & vbCrLf
        s = s & "Stack Trace: " & x.StackTrace & vbCrLf
        If Not x.InnerException Is Nothing Then
            x = x.InnerException
            s = s & "Inner Exception:" & vbCrLf
            s = s & "Message: " & x.Message & vbCrLf
            s = s & "Stack Trace: " & x.StackTrace & vbCrLf
            If Not x.InnerException Is Nothing Then
                x = x.InnerException
                s = s & "Inner2 Exception:" & vbCrLf
                s = s & "Message: " & x.Message & vbCrLf
                s = s & "Stack Trace: " & x.StackTrace & vbCrLf
            End If
        End If
        Return s
    End Function

    ''' <summary>
    ''' Writes one "key=value|" line with a CRLF per Data entry, using "Nothing" for null values and
    ''' prefixing inner and second-inner keys with "Ex1:" and "Ex2:"; for example, outer {Id=5} with
    ''' inner {Sql=null} gives "Id=5|" and "Ex1:Sql=Nothing|".
    ''' </summary>
    Private Function FormatData(ByVal ex As Exception) As String
        Dim x As Exception = ex
        Dim sb As New StringBuilder
        Dim sKey As String
        For Each sKey In x.Data.Keys
            If Not x.Data.Item(sKey) Is Nothing Then
                sb.AppendFormat("{0}={1}|" & vbCrLf, sKey, x.Data.Item(sKey).ToString)
            Else
                sb.AppendFormat("{0}={1}|" & vbCrLf, sKey, "Nothing")
            End If
        Next

        If Not x.InnerException Is Nothing Then
            x = x.InnerException
            For Each sKey In x.Data.Keys
                If Not x.Data.Item(sKey) Is Nothing Then
                    sb.AppendFormat("{0}={1}|" & vbCrLf, "Ex1:" & sKey, x.Data.Item(sKey).ToString)
                Else
                    sb.AppendFormat("{0}={1}|" & vbCrLf, "Ex1:" & sKey, "Nothing")
                End If
            Next
            If Not x.InnerException Is Nothing Then
                x = x.InnerException
                For Each sKey In x.Data.Keys
                    If Not x.Data.Item(sKey) Is Nothing Then
                        sb.AppendFormat("{0}={1}|" & vbCrLf, "Ex2:" & sKey, x.Data.Item(sKey).ToString)
                    Else
                        sb.AppendFormat("{0}={1}|" & vbCrLf, "Ex2:" & sKey, "Nothing")
                    End If
                Next
            End If
        End If
        Return sb.ToString
    End Function

    Private Sub UnFormatData(ByVal ex As Exception)
        Dim th() As String
        Dim key As Integer
        Dim Line As String
        Data.Clear()
        Dim x As Exception
        Try
            ' Splits on the same "|" plus CRLF that FormatData writes, so the empty piece after
            ' the trailing separator has no "=" and is skipped; a value that itself contains "="
            ' stays whole, and "Ex1:Sql=Nothing" gives key "Ex1:Sql" and value "Nothing".
            th = Split(mDataText, "|" & vbCrLf)
            For Each Line In th
                key = Line.IndexOf("=")
                If key <> -1 Then
                    Data.Add(Line.Substring(0, key).Trim, Line.Substring(key + 1).Trim)
                End If
            Next
        Catch ex2 As Exception
            ' Any failure during the parse is held in x and ends the loop; the dictionary keeps
            ' whatever was added before it.
            x = ex2
        End Try
    End Sub

#End Region

End Class

''' <summary>
''' Typed view over the base collection; the getter casts each item, so an item of another type
''' raises InvalidCastException on read.
''' </summary>
Public Class ExceptionLogs
    Inherits DRALENIA.BPDS.BusinessObjectCollection

    Default Public Shadows Property Item(ByVal index As Integer) As ExceptionLog
        Get
            Return CType(MyBase.Item(index), ExceptionLog)
        End Get
        Set(ByVal value As ExceptionLog)
            MyBase.Item(index) = value
        End Set
    End Property

End Class

End Namespace
