#Region " List of revisions "
' CHG0032510 08/05/2022 Added code for corporate alert to be added and edited to the new members of the corporate
#End Region

Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.CommonUtilities
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports System.Data
Imports System.Xml.Serialization
Imports System.Xml.Linq
Imports System.IO
Imports WIC.Common

''' <summary>
''' Reads and writes VendorAlert rows. Selects build SQL text and run it through GetData. Add, edit
''' and remove parse an XML element, turn it into a map from parameter name to string value, and run
''' parameterized SQL through Execute. Alert type 2 is handled as a corporate alert that is copied
''' to, edited across and deleted across vendors that share a CorporateParentID.
''' </summary>
Public Class VendorAlertDataManager

    Inherits WIC.Common.BusinessManagerBase

#Region "Data Structure"

    ''' <summary>
    ''' The field names double as XML element names. Serialize writes them, and ExtractParameterInfo
    ''' and AddCorporateParentAlerts read elements by these names, so renaming a field changes what
    ''' the insert receives.
    ''' </summary>
    Public Structure Data
        Public AlertID As Integer
        Public ActiveDate As String
        Public AlertType As Integer
        Public IsHidden As String
        Public Description As String
        Public VendorID As String
        Public CorporateParentID As Nullable(Of Integer)
        Public CreateUserID As String
        Public CreateDttm As Date
        Public ModifyUserID As String
        Public ModifyDttm As Date

        ''' <summary>
        ''' Only VendorID is set here; the other fields keep their defaults until the initializer in
        ''' BuildData assigns them.
        ''' </summary>
        Public Sub New(ByVal vendorID As String)
            Me.VendorID = vendorID
        End Sub
    End Structure

#End Region

#Region "Enumerations"

    ''' <summary>
    ''' Selects both the parameter set that ExtractParameterInfo builds and whether Execute calls
    ''' ExecuteScalar or ExecuteNonQuery.
    ''' </summary>
    Protected Enum QueryType As Integer
        Insert = 0
        Update = 1
        Delete = 2
    End Enum

#End Region

#Region "Public Subroutines"

    ''' <summary>
    ''' Returns every alert of one vendor, oldest ActiveDate first, with a Type label column.
    ''' </summary>
    Public Function GetAlertData(ByVal vendorID As String) As DataSet

        ' Build the sql to execute
        Dim sql As String = Me.BuildSelectSql(vendorID)

        ' Execute the query
        Return Me.GetData(sql)

    End Function

    '*** CHG0022130 ***
    Public Function GetOverdueAlertData(ByVal vendorID As String, ByVal AlertType As Nullable(Of Integer)) As DataSet

        ' Build the sql to execute
        Dim sql As String = Me.BuildOverdueAlertSelectSql(vendorID, AlertType)

        ' Execute the query
        Return Me.GetData(sql)

    End Function

    ''' <summary>
    ''' Lookup list of alert type IDs and their descriptions.
    ''' </summary>
    Public Function GetAlertTypeData() As DataSet

        ' Build the sql to execute
        Dim sql As String = "SELECT [VendorAlertTypeID], [Description] FROM [dbo].[VendorAlertType]"

        ' Execute the query
        Return Me.GetData(sql)

    End Function

    ''' <summary>
    ''' All vendors, with TradeName exposed as VendorName.
    ''' </summary>
    Public Function GetVendorData() As DataSet

        ' Build the sql to execute
        Dim sql As String = "SELECT [VendorID], [TradeName] AS [VendorName] FROM [dbo].[Vendor]"

        ' Execute the query
        Return Me.GetData(sql)

    End Function

    ''' <summary>
    ''' Expects ActiveDate, IsHidden, Description, AlertType and VendorID children, plus the
    ''' AlertID, CorporateParentID, CreateDttm and ModifyDttm children that AddCorporateParentAlerts
    ''' reads for type 2. The source row is inserted first. This order matters because the corporate
    ''' member lookup only finds the parent through a vendor that already holds a type 2 alert. Only
    ''' the identity of this first row is returned, not the identities of the copies.
    ''' </summary>
    Public Function AddData(ByVal xmlData As String) As Integer

        ' Parse the data for insertion
        Dim data As XElement = XElement.Parse(xmlData)

        ' Build the sql that will create the record
        Dim sql As String = Me.BuildInsertSql(Me.GetOptionalParameterNames(data))

        ' Get the parameter info for the sql statement
        Dim parameterInfo As Dictionary(Of String, String) = Me.ExtractParameterInfo(data, QueryType.Insert)

        ' Execute the insert query
        Dim newID As Integer = Me.Execute(sql, parameterInfo, QueryType.Insert)

        'Add corporate parent alerts if any are present
        Me.AddCorporateParentAlerts(data)

        ' Return the new identity value
        Return newID

    End Function

    ''' <summary>
    ''' Updates a single row by AlertID, unless AlertType is 2 and selectedVendorOnly is False; in
    ''' that case the matching corporate alerts of all vendors under the CorporateParentID are
    ''' updated in one statement.
    ''' </summary>
    Public Sub EditData(ByVal xmlData As String, ByVal selectedVendorOnly As Boolean)

        ' Parse the data for update
        Dim data As XElement = XElement.Parse(xmlData)

        ' Get the parameter info for the sql statement
        Dim parameterInfo As Dictionary(Of String, String) = Me.ExtractParameterInfo(data, QueryType.Update)

        ' Build the sql to execute
        Dim sql As String = Me.BuildUpdateSql(parameterInfo, Me.GetOptionalParameterNames(data), selectedVendorOnly)

        ' Execute the query
        Me.Execute(sql, parameterInfo, QueryType.Update)

    End Sub

    ''' <summary>
    ''' A type 2 alert is removed from each vendor of the corporate parent whose alert shares
    ''' ActiveDate and Description with the alert named by AlertID; any other type removes one row.
    ''' </summary>
    Public Sub RemoveData(ByVal xmlData As String)

        ' Parse the data for deletion
        Dim data As XElement = XElement.Parse(xmlData)

        ' Get the parameter info for the sql statement
        Dim parameterInfo As Dictionary(Of String, String) = Me.ExtractParameterInfo(data, QueryType.Delete)

        ' Build the sql to execute
        Dim sql As String = Me.BuildDeleteSql(parameterInfo, Me.GetOptionalParameterNames(data))

        ' Execute the query
        Me.Execute(sql, parameterInfo, QueryType.Delete)

    End Sub

    ''' <summary>
    ''' Copies each existing type 2 alert to the vendors of the same corporate parent that
    ''' BuildCorporateParentMatchSelectSql returns. Each copy is a separate insert through Execute,
    ''' which opens its own connection per call.
    ''' </summary>
    Public Sub RefreshCorporateAlerts()

        ' Retrieve all of the corporate alerts
        Dim alertDV As New DataView(Me.GetData(Me.BuildCorporateAlertSelectSql()).Tables(0))
        ' ActiveDate here is the varchar text produced by convert style 101, so the view sorts by
        ' month first. A January date of a later year therefore comes before a December date of an
        ' earlier year.
        alertDV.Sort = "ActiveDate"

        ' Enumerate the rows
        Dim alertDRV As DataRowView
        Dim alertData As Data
        Dim corporateParentID As Nullable(Of Integer)
        Dim vendorsDV As DataView
        Dim alertXML As XElement
        Dim insertParameterInfo As Dictionary(Of String, String)
        Dim insertSql As String
        ' These variables are reused across iterations: alertData is rebuilt for each alert, and
        ' only its VendorID changes for each matched vendor.
        For Each alertDRV In alertDV

            ' Grab the corporate parent ID and modify as needed
            corporateParentID = Nothing
            ' DBNull means the vendor has no corporate parent, so the Nullable stays Nothing
            ' instead of failing the Integer cast.
            If alertDRV("CorporateParentID") IsNot DBNull.Value Then corporateParentID = CType(alertDRV("CorporateParentID"), Integer)

            ' Build the structure
            alertData = Me.BuildData(CType(alertDRV("VendorAlertID"), Integer), CType(alertDRV("ActiveDate"), String), CType(alertDRV("AlertType"), Integer), CType(alertDRV("IsHidden"), String), CType(alertDRV("Description"), String), CType(alertDRV("VendorID"), String), corporateParentID, alertDRV("CreateUserID").ToString, IIf(IsDate(alertDRV("CreateDttm")) = False, Date.MinValue, alertDRV("CreateDttm")), alertDRV("ModifyUserID").ToString, IIf(IsDate(alertDRV("ModifyDttm")) = False, Date.MinValue, alertDRV("ModifyDttm")))

            ' Retrieve all of the vendors (in this corporate parent) that do not have a corporate parent alert
            vendorsDV = New DataView(Me.GetData(Me.BuildCorporateParentMatchSelectSql(alertData.VendorID, alertData.ActiveDate)).Tables(0))

            ' For each vendor, add the corporate alert
            For Each vendorDRV As DataRowView In vendorsDV

                ' Add the data for the new vendor (we essentially modify the vendor ID, serialize the structure and then have an XElement to pass into the insert statement
                alertData.VendorID = CType(vendorDRV("VendorID"), String)
                ' Data is a structure, so changing VendorID alters only this local value.
                ' Serializing it yields a Data element whose children ExtractParameterInfo reads
                ' exactly like caller-supplied XML.
                alertXML = XElement.Parse(Me.Serialize(alertData))

                ' Build the sql that will create the record
                insertSql = Me.BuildInsertSql(Me.GetOptionalParameterNames(alertXML))

                ' Get the parameter info for the sql statement
                insertParameterInfo = Me.ExtractParameterInfo(alertXML, QueryType.Insert)

                ' Execute the insert query
                Me.Execute(insertSql, insertParameterInfo, QueryType.Insert)

            Next

        Next

    End Sub

    ''' <summary>
    ''' Does anything only for AlertType 2; other types return without a query. A CorporateParentID
    ''' of 0 is left as Nothing. Each vendor returned by BuildCorporateParentAddMatchSelectSql gets
    ''' a copy of the alert under its own VendorID, inserted by the same path as the main insert in
    ''' AddData.
    ''' </summary>
    Public Sub AddCorporateParentAlerts(ByVal data As XElement)

        ' Retrieve all of the vendors (in this corporate parent) that do not have a corporate parent alert
        Dim corporateParentID As Nullable(Of Integer) = Nothing
        If CType(data.Element("AlertType").Value, Integer) = 2 Then
            If CType(data.Element("CorporateParentID").Value, Integer) = 0 Then

            Else
                corporateParentID = data.Element("CorporateParentID")
            End If

            Dim alertData As Data
            ' The user IDs are left empty because the insert stamps the current principal instead.
            ' Date values that IsDate rejects fall back to Date.MinValue.
            alertData = Me.BuildData(data.Element("AlertID"), data.Element("ActiveDate"), data.Element("AlertType"), data.Element("IsHidden"), data.Element("Description"), data.Element("VendorID"), corporateParentID, "", IIf(IsDate(data.Element("CreateDttm")) = False, Date.MinValue, data.Element("CreateDttm")), "", IIf(IsDate(data.Element("ModifyDttm")) = False, Date.MinValue, data.Element("ModifyDttm")))


            Dim vendorsDV As DataView
            ' Finds the other vendors under the source vendor's corporate parent; this relies on
            ' the source row inserted just before in AddData.
            vendorsDV = New DataView(Me.GetData(Me.BuildCorporateParentAddMatchSelectSql(data.Element("VendorID"), data.Element("ActiveDate"))).Tables(0))
            Dim alertXML As XElement
            Dim insertParameterInfo As Dictionary(Of String, String)
            Dim insertSql As String
            For Each vendorDRV As DataRowView In vendorsDV


                ' Only VendorID differs between copies; every other field comes from the source
                ' alert.
                alertData.VendorID = CType(vendorDRV("VendorID"), String)
                alertXML = XElement.Parse(Me.Serialize(alertData))

                ' Build the sql that will create the record
                insertSql = Me.BuildInsertSql(Me.GetOptionalParameterNames(alertXML))

                ' Get the parameter info for the sql statement
                insertParameterInfo = Me.ExtractParameterInfo(alertXML, QueryType.Insert)

                ' Execute the insert query
                Me.Execute(insertSql, insertParameterInfo, QueryType.Insert)
            Next

        End If
    End Sub
#End Region

#Region "Private Subroutines"

    ''' <summary>
    ''' Normalizes ActiveDate: CDate parses any form it accepts, and Format rewrites it as a
    ''' two-digit month, two-digit day and four-digit year. Text that CDate cannot parse throws
    ''' InvalidCastException.
    ''' </summary>
    Private Function BuildData(ByVal alertID As Integer, ByVal activeDate As String, ByVal alertType As Integer, ByVal isHidden As String, ByVal description As String, ByVal vendorID As String, ByVal corporateParentID As Nullable(Of Integer), ByVal createUserID As String, ByVal createDttm As Date, ByVal modifyUserID As String, ByVal modifyDttm As Date) As Data

        Return New Data(vendorID) With {.AlertID = alertID, .ActiveDate = Format(CDate(activeDate), "MM/dd/yyyy"), .AlertType = alertType, .IsHidden = isHidden, .Description = description, .VendorID = vendorID, .CorporateParentID = corporateParentID, .CreateUserID = createUserID, .CreateDttm = createDttm, .ModifyUserID = modifyUserID, .ModifyDttm = modifyDttm}

    End Function

    ''' <summary>
    ''' Doubles each single quote so the value stays inside a quoted T-SQL literal; for example, A'B
    ''' becomes A''B. Nothing is returned as Nothing, which string concatenation turns into an empty
    ''' literal.
    ''' </summary>
    Private Shared Function EscapeSqlLiteral(ByVal value As String) As String

        If value Is Nothing Then Return value
        Return value.Replace("'", "''")

    End Function

    ''' <summary>
    ''' Style 101 of convert yields mm/dd/yyyy text. The CASE labels types 1 to 3 and gives NULL for
    ''' any other type. The ordering uses the table's date column, not the text alias.
    ''' </summary>
    Private Function BuildSelectSql(ByVal vendorID As String) As String

        Dim sql As String = "SELECT VA.[VendorAlertID], convert(varchar(10),VA.[ActiveDate],101) as ActiveDate, VA.[AlertType], CASE WHEN VA.[AlertType] = 1 THEN 'Vendor' WHEN VA.[AlertType] = 2 THEN 'Corporate' WHEN VA.[AlertType] = 3 THEN 'Violation' END AS Type, VA.[IsHidden], VA.[Description], VA.[VendorID], V.[CorporateParentID], VA.[CreateUserID], VA.[CreateDttm], VA.[ModifyUserID], VA.[ModifyDttm] FROM [dbo].[VendorAlert] VA INNER JOIN [dbo].[Vendor] V ON VA.[VendorID] = V.[VendorID] WHERE VA.[VendorID] = '" + EscapeSqlLiteral(vendorID) + "' order by VA.[ActiveDate]  ASC "
        Return sql

    End Function

    ''' <summary>
    ''' Returns all type 2 alerts across vendors, joined to Vendor for the parent ID; this set
    ''' drives RefreshCorporateAlerts.
    ''' </summary>
    Private Function BuildCorporateAlertSelectSql() As String

        Dim sql As String = "SELECT VA.[VendorAlertID], convert(varchar(10),VA.[ActiveDate],101) as ActiveDate, VA.[AlertType], VA.[IsHidden], VA.[Description], VA.[VendorID], V.[CorporateParentID], VA.[CreateUserID], VA.[CreateDttm], VA.[ModifyUserID], VA.[ModifyDttm] FROM [dbo].[VendorAlert] VA INNER JOIN [dbo].[Vendor] V ON VA.[VendorID] = V.[VendorID] WHERE VA.[AlertType] =2 order by VA.[ActiveDate] ASC "
        Return sql

    End Function

    '*** CHG0022130 ***  
    Private Function BuildOverdueAlertSelectSql(ByVal vendorID As String, ByVal venderAlertTypeID As Nullable(Of Integer)) As String

        Dim sql As String = String.Empty

        ' With a type given, the filter adds AlertType equal to that number, which is appended as
        ' a plain integer. Both branches keep only visible alerts (IsHidden 'N') whose ActiveDate
        ' is not later than the server's current time.
        If (venderAlertTypeID.HasValue = True) Then

            sql = "SELECT VA.[VendorAlertID], convert(varchar(10),VA.[ActiveDate],101)  as ActiveDate, " & _
                  "VA.[AlertType], CASE WHEN VA.[AlertType] = 1 THEN 'Vendor' WHEN VA.[AlertType] = 2 THEN 'Corporate' " & _
                  " WHEN VA.[AlertType] = 3 THEN 'Violation' END AS Type, VA.[IsHidden], VA.[Description], VA.[VendorID], " & _
                  "V.[CorporateParentID], VA.[CreateUserID], VA.[CreateDttm], VA.[ModifyUserID], VA.[ModifyDttm] FROM [dbo].[VendorAlert] " & _
                  "VA INNER JOIN [dbo].[Vendor] V ON VA.[VendorID] = V.[VendorID] WHERE VA.[VendorID] = '" & EscapeSqlLiteral(vendorID) & "' " & _
                  "AND VA.[IsHidden] ='N' AND VA.[AlertType] = " & venderAlertTypeID & " AND VA.[ActiveDate] <= GETDATE() order by VA.[ActiveDate]  ASC "

        Else

            sql = "SELECT VA.[VendorAlertID], convert(varchar(10),VA.[ActiveDate],101)  as ActiveDate, " & _
                  "VA.[AlertType], CASE WHEN VA.[AlertType] = 1 THEN 'Vendor' WHEN VA.[AlertType] = 2 THEN 'Corporate' " & _
                  " WHEN VA.[AlertType] = 3 THEN 'Violation' END AS Type, VA.[IsHidden], VA.[Description], VA.[VendorID], " & _
                  "V.[CorporateParentID], VA.[CreateUserID], VA.[CreateDttm], VA.[ModifyUserID], VA.[ModifyDttm] FROM [dbo].[VendorAlert] " & _
                  "VA INNER JOIN [dbo].[Vendor] V ON VA.[VendorID] = V.[VendorID] WHERE VA.[VendorID] = '" + EscapeSqlLiteral(vendorID) + "' " & _
                  "AND VA.[IsHidden] = 'N' AND VA.[ActiveDate] <= GETDATE() order by VA.[ActiveDate]  ASC "

        End If

        Return sql

    End Function
    Private Function BuildInsertSql(ByVal optionalParameterNames As List(Of String)) As String

        Dim sql As String = "INSERT INTO [dbo].[VendorAlert] ([ActiveDate], [AlertType], [IsHidden], [Description], [VendorID], [CreateUserID], [CreateDttm]) VALUES (@ActiveDate, @AlertType, @IsHidden, @Description, @VendorID, @UserID, GETDATE())"
        sql += ";SELECT @@IDENTITY AS 'Identity'"
        Return sql

    End Function

    ''' <summary>
    ''' Matches vendors whose CorporateParentID equals the given vendor's. The subquery yields a
    ''' parent only if that vendor has a non-null parent and a type 2 alert; otherwise the
    ''' comparison is NULL and no rows return. Among these vendors, one qualifies if it has no
    ''' alerts at all, or if it has a type 1 alert on activeDate and no type 2 alert on that date.
    ''' Example: under one parent, vendor B with no alerts is returned, while vendor C holding only
    ''' a type 2 alert on that date is not.
    ''' </summary>
    Private Function BuildCorporateParentMatchSelectSql(ByVal vendorID As String, ByVal activeDate As String) As String

        Dim sql As String = "SELECT DISTINCT V.[VendorID] FROM [dbo].[Vendor] V LEFT JOIN [dbo].[VendorAlert] VA ON V.[VendorID] = VA.[VendorID] WHERE (VA.[VendorAlertID] IS NULL OR (VA.[AlertType] = 1 AND VA.[ActiveDate] = '" + EscapeSqlLiteral(activeDate.ToString) + "' AND NOT EXISTS(SELECT [VendorID] FROM [dbo].[VendorAlert] WHERE [VendorID] = V.[VendorID] AND [ActiveDate] = '" + EscapeSqlLiteral(activeDate.ToString) + "' AND [AlertType] = 2))) AND V.[CorporateParentID] = (SELECT DISTINCT V.[CorporateParentID] FROM [dbo].[Vendor] V INNER JOIN [dbo].[VendorAlert] VA ON V.[VendorID] = VA.[VendorID] WHERE V.[CorporateParentID] IS NOT NULL AND VA.[AlertType] = 2 AND V.[VendorID] = '" + EscapeSqlLiteral(vendorID) + "')"
        Return sql

    End Function

    ''' <summary>
    ''' Uses the same parent lookup as the previous builder but without the date checks. The NOT IN
    ''' subquery is correlated on V.VendorID, so it lists alert vendor IDs only when V is the given
    ''' vendor. That excludes the given vendor, which already holds the alert, and keeps every other
    ''' vendor of the parent whatever alerts it has. DISTINCT collapses the LEFT JOIN's one row per
    ''' alert into one row per vendor.
    ''' </summary>
    Private Function BuildCorporateParentAddMatchSelectSql(ByVal vendorID As String, ByVal activeDate As String) As String

        Dim sql As String = "SELECT DISTINCT V.[VendorID] FROM [dbo].[Vendor] V LEFT JOIN [dbo].[VendorAlert] VA ON V.[VendorID] = VA.[VendorID] WHERE V.[CorporateParentID] = (SELECT DISTINCT V.[CorporateParentID] FROM [dbo].[Vendor] V INNER JOIN [dbo].[VendorAlert] VA ON V.[VendorID] = VA.[VendorID] WHERE V.[CorporateParentID] IS NOT NULL AND VA.[AlertType] = 2 AND V.[VendorID] = '" + EscapeSqlLiteral(vendorID) + "') AND V.[VendorID] NOT IN (SELECT DISTINCT VendorID FROM [dbo].[VendorAlert]WHERE V.[VendorID] = '" + EscapeSqlLiteral(vendorID) + "')"
        Return sql

    End Function

    Private Function BuildUpdateSql(ByVal parameterInfo As Dictionary(Of String, String), ByVal optionalParameterNames As List(Of String), ByVal selectedVendorOnly As Boolean) As String


        If CType(parameterInfo("@AlertType"), Integer) = 2 AndAlso selectedVendorOnly = False Then
            Dim sql As String
            If selectedVendorOnly Then
                sql = "UPDATE [dbo].[VendorAlert] SET [ActiveDate] = @ActiveDate, [AlertType] = @AlertType, [IsHidden] = @IsHidden, [Description] = @Description, [ModifyUserID] = @UserID, [ModifyDttm] = GETDATE() WHERE [VendorAlertID] = @VendorAlertID"
            Else
                sql = "UPDATE [dbo].[VendorAlert] " & _
                      "SET [ActiveDate] = @ActiveDate, [AlertType] = @AlertType, [IsHidden] = @IsHidden, [Description] = @Description, [ModifyUserID] = @UserID, [ModifyDttm] = GETDATE() " & _
                      "FROM [dbo].[VendorAlert] " & _
                      "INNER JOIN [dbo].[Vendor] ON [dbo].[VendorAlert].[VendorID] = [dbo].[Vendor].[VendorID] " & _
                      "WHERE [VendorAlert].[AlertType] = 2 AND [VendorAlert].ActiveDate = @ActiveDate " & _
                      "AND [VendorAlert].Description = (select Description from VendorAlert where VendorAlertID = @VendorAlertID) " & _
                      "AND [Vendor].[CorporateParentID] = @CorporateParentID"
            End If

            Return sql
        Else
            Dim sql As String = "UPDATE [dbo].[VendorAlert] SET [ActiveDate] = @ActiveDate, [AlertType] = @AlertType, [IsHidden] = @IsHidden, [Description] = @Description, [ModifyUserID] = @UserID, [ModifyDttm] = GETDATE() WHERE [VendorAlertID] = @VendorAlertID"
            Return sql

        End If

    End Function

    Private Function BuildDeleteSql(ByVal parameterInfo As Dictionary(Of String, String), ByVal optionalParameterNames As List(Of String)) As String

        If CType(parameterInfo("@AlertType"), Integer) = 2 Then
            Dim sql As String = "DELETE FROM [dbo].[VendorAlert] WHERE [VendorAlert].[AlertType] = 2 AND [VendorAlert].[ActiveDate] = @ActiveDate AND [VendorAlert].[Description] = (select Description from VendorAlert where VendorAlertID = @VendorAlertID) AND [VendorAlert].[VendorID] in (select vendorID from vendor where corporateParentId = @CorporateParentID)"
            Return sql
        Else
            Dim sql As String = "DELETE FROM [dbo].[VendorAlert] WHERE [VendorAlertID] = @VendorAlertID"
            Return sql

        End If


    End Function

    ''' <summary>
    ''' Parameter names must match the placeholders in the builder SQL, because Execute adds every
    ''' entry as a SqlParameter. Insert gets ActiveDate, IsHidden, Description, AlertType, VendorID
    ''' and UserID. Update gets the same set without VendorID, plus VendorAlertID. Delete gets
    ''' ActiveDate, AlertType and VendorAlertID. Type 2 updates and deletes also get
    ''' CorporateParentID.
    ''' </summary>
    Private Function ExtractParameterInfo(ByVal data As XElement, ByVal queryType As QueryType) As Dictionary(Of String, String)

        Dim parameterInfo As New Dictionary(Of String, String)

        With parameterInfo

            ' Grab the required parameter data
            .Add("@ActiveDate", data.Element("ActiveDate").Value)
            If queryType <> QueryType.Delete Then
                ' Any value other than exactly N, including an empty value or a lowercase n, is
                ' stored as Y.
                If data.Element("IsHidden").Value = "N" Then
                    .Add("@IsHidden", "N")
                Else
                    .Add("@IsHidden", "Y")
                End If
                .Add("@Description", data.Element("Description").Value)
                .Add("@AlertType", data.Element("AlertType").Value)
                If queryType = QueryType.Insert Then .Add("@VendorID", data.Element("VendorID").Value)
                ' The acting user comes from the thread principal rather than the XML, and fills
                ' CreateUserID or ModifyUserID.
                .Add("@UserID", System.Threading.Thread.CurrentPrincipal.Identity.Name)

            Else

                .Add("@AlertType", data.Element("AlertType").Value)

            End If
            ' CorporateParentID is read only for type 2 updates and deletes; if the element is
            ' missing, reading Value throws.
            If (queryType = QueryType.Update Or queryType = QueryType.Delete) AndAlso (CType(data.Element("AlertType").Value, Integer) = 2) Then

                .Add("@CorporateParentID", data.Element("CorporateParentID").Value)
            End If

            ' AlertID becomes the key for the single-row SQL and for the description subqueries of
            ' the group SQL.
            If queryType <> QueryType.Insert Then .Add("@VendorAlertID", data.Element("AlertID").Value)

        End With

        Return parameterInfo

    End Function

    ''' <summary>
    ''' Returns a new, empty list whatever the input.
    ''' </summary>
    Private Function GetOptionalParameterNames(ByVal data As XElement) As List(Of String)

        Dim optionalnames As New List(Of String)

        Return optionalnames

    End Function

    ''' <summary>
    ''' On an exception, assigns Nothing to DBHelper and runs the query once more; an exception from
    ''' that second call reaches the caller.
    ''' </summary>
    Private Function GetData(ByVal sql As String) As DataSet

        Try

            Return DBHelper.ExecuteDataSet(sql)

        Catch ex As Exception

            DBHelper = Nothing
            Return DBHelper.ExecuteDataSet(sql)

        End Try

    End Function

    ''' <summary>
    ''' Every value is added as a string SqlParameter, so SQL Server converts dates and integers
    ''' from text. Update and Delete ignore the affected row count, and the method returns 0 for
    ''' them. The Using blocks dispose the command and the connection on return or on exception.
    ''' </summary>
    Private Function Execute(ByVal sql As String, ByVal parameterInfo As Dictionary(Of String, String), ByVal queryType As QueryType) As Integer

        'Declare the new identities used for future table inserts
        Dim newIdentity As Integer

        ' Executes the query
        Using con As IDbConnection = Me.GetConnection()
            Using cmd As IDbCommand = Me.GetCommand(sql, con)

                ' Add the parameters
                With cmd.Parameters

                    For Each kvp As KeyValuePair(Of String, String) In parameterInfo
                        .Add(New SqlParameter(kvp.Key, kvp.Value))
                    Next

                End With

                ' Determine how to execute
                Select Case queryType

                    Case QueryType.Insert

                        ' Retrieve the result
                        Dim result As Object = cmd.ExecuteScalar()
                        ' The scalar is the identity selected by the insert SQL; its text form is
                        ' parsed back to Integer.
                        newIdentity = Integer.Parse(result.ToString)

                    Case QueryType.Update, QueryType.Delete

                        cmd.ExecuteNonQuery()

                End Select

            End Using
        End Using

        ' Return the new id for inserts.
        Return newIdentity

    End Function

    ''' <summary>
    ''' Uses the same single retry after assigning Nothing to DBHelper as GetData, here for the
    ''' connection.
    ''' </summary>
    Private Function GetConnection() As IDbConnection

        Try

            Return DBHelper.DatabaseConnection

        Catch ex As Exception

            DBHelper = Nothing
            Return DBHelper.DatabaseConnection

        End Try

    End Function

    ''' <summary>
    ''' The cast requires a SqlConnection; any other IDbConnection throws InvalidCastException.
    ''' </summary>
    Private Function GetCommand(ByVal sql As String, ByVal connection As IDbConnection) As IDbCommand

        Return New SqlCommand(sql, CType(connection, SqlConnection))

    End Function

    Private Function GetAdapter(ByVal sql As String, ByVal connection As IDbConnection) As IDbDataAdapter

        Return New SqlDataAdapter(sql, CType(connection, SqlConnection))

    End Function

    ''' <summary>
    ''' XmlSerializer uses the runtime type, so a Data value yields a root element named Data with
    ''' one child per public field, which is the shape ExtractParameterInfo reads.
    ''' </summary>
    Private Shared Function Serialize(ByVal obj As Object) As String

        Dim serializer As New XmlSerializer(obj.GetType)
        Dim builder As New StringWriter

        Using writer As TextWriter = builder
            serializer.Serialize(writer, obj)
            Return builder.GetStringBuilder.ToString()
        End Using

    End Function

#End Region

End Class
