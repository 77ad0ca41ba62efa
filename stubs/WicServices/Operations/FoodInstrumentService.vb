' WicServicesStandIn: a plain stand-in of the central web services server for this project's runs and tests.
' Operations.FoodInstrumentService: the food-instrument operations that no manager serves as the client calls them,
' written from their callers: whether a household's EBT benefits are pending with the EBT processor (050 EBTIssuance,
' which the agent's offline branch calls; the Participant Folder asks it as it opens a participant of an EBT clinic), as
' the Translator's XML of the mode's number that the agent reads; the active food distribution items as one table (064
' frmComplianceBuyManagement's benefit grids list each one's DESCRIPTION by its DISTRIBUTIONITEMID), the rows 050's
' FoodDistributionItemMapping reads with the food item its purchase size names (FOODITEMID, which the benefit set takes); the EBT categories and subcategories (064 frmEBTRedemption, the EBT transaction
' history, 066 frmCatSubcatMaint), as the agent's offline branch loads them (050 EbtCategories), and their save
' (frmCatSubcatMaint, frmAddCategory send the data set's XML with each row's flag and read back the categories and subcategories as saved, as they load them: those deleted are gone); the
' food price multipliers' save (040 frmMaintainFoodPriceMultipliers); the national UPC file's import (066 frmUPCImport);
' a benefit set's batch issue detail (062 ctlFIHistory), the empty text for a set in no batch, which the agent reads as an
' empty detail; an EBT issuance's number, its pending log and its cross-reference update (009 EBTIssuanceSender), by 050 EBTIssuance
' as the agent's offline branch calls it, the lists and data set read from the XML the agent sends; the state office's
' Overpriced Checks, Bank Reconciliation Control and Initial and Closeout Participation reports (062 frmStateOfficeReportList)
' over 050's report classes (OverpricedChecks, BankReconciliation, InitAndClosoutParticipation); its EBT Issuance
' Reconciliation (050 EBTReconciliation's data set of the period, which the window reads with ReadXml); a participant's food
' prescription of a day (062's food adjustment wizard) by 050's GetFoodPrecription, which the agent's offline branch calls
' with the date as text; the text of an EBT processor's return code (009 EBTIssuance, CheckProcess.SendEBTVoid) by 052
' QUALATIATransactionOutcome; a void left pending at the processor, logged by 055 EBTBenefitMessage; the UPCs' MAR calculation
' methods and each EBT category and subcategory's most common one (040 frmMARCalculationMethod, 066 frmUPC) and their save
' by 050's EBTMARCalculationMethod; the national UPC file of the authorized UPCs (066 frmUPCs' exports), the previous
' version the import keeps (050 NationalUPCFile's backup) and its restore; the category/subcategory and approved product
' list files sent to the EBT processor (066 frmUPCs), as 041's SendEbtBatchFiles sends them; a UPC's delete (066 frmUPCs);
' a food item deleted (066 frmFoodItems) by 050's DeleteFoodItem, answering nothing or the error as <ERROR Type="...">
' message</ERROR>, in which the window finds the manager's refusal (FOODITEMINUSE, FOODITEMREFERRED).

Namespace Global.WicServicesStandIn.Operations

    Public Class FoodInstrumentService
        Inherits WIC.Common.BusinessManagerBase

        Public Function EBTIssuanceIsHouseholdPendingByStateWICID(ByVal StateWICID As String) As String
            Return AsText(New WIC.FoodInstruments.EBTIssuance().IsHouseholdPendingByStateWICID(StateWICID))
        End Function

        Public Function EBTIssuanceIsHouseholdPendingByHHID(ByVal HHid As String) As String
            Return AsText(New WIC.FoodInstruments.EBTIssuance().IsHouseholdPendingByHHID(HHid))
        End Function

        Public Function EBTIssuanceGetNewIssuanceID(ByVal FISetID As Integer, ByVal MachineName As String) As String
            Return Answers.TranslatorXml(CStr(New WIC.FoodInstruments.EBTIssuance().GetNewIssuanceID(FISetID, MachineName)))
        End Function

        Public Sub EBTIssuanceLogAsEBTPending(ByVal ErrorCode As String, ByVal FIIssuanceListXML As WIC.FoodInstruments.FoodInstrumentIssuanceList, ByVal ebtIssXML As WIC.FoodInstruments.dsEBTIssuance)
            Call New WIC.FoodInstruments.EBTIssuance().LogAsEBTPending(ErrorCode, FIIssuanceListXML, ebtIssXML)
        End Sub

        Public Sub EBTIssuanceUpdateEBTIssuanceCrossRef(ByVal FIIssuanceListXML As WIC.FoodInstruments.FoodInstrumentIssuanceList, ByVal ebtIssXML As WIC.FoodInstruments.dsEBTIssuance)
            Call New WIC.FoodInstruments.EBTIssuance().UpdateEBTIssuanceCrossRef(FIIssuanceListXML, ebtIssXML)
        End Sub

        Public Function GetActiveFoodDistributionItems() As DataTable
            Dim items As New DataTable("FOODDISTRIBUTIONITEM")
            Try
                DBHelper.FillTable("SELECT D.*, (SELECT MIN(P.FOODITEMID) FROM ITEMPURCHASESIZE P WHERE P.DISTRIBUTIONITEMID = D.DISTRIBUTIONITEMID) AS FOODITEMID FROM FOODDISTRIBUTIONITEM D WHERE D.ACTIVE = 'Y' ORDER BY D.DESCRIPTION", items)
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return items
        End Function

        Public Function GetEbtCatSubcats(ByVal LoadOnlyUnused As Boolean) As DataSet
            Dim categories As New WIC.FoodInstruments.EbtCategories(New WIC.FoodInstruments.dsFoodInstruments())
            categories.LoadCatSubcats(LoadOnlyUnused)
            Return categories.DataSet
        End Function

        Public Function DeletefoodItem(ByVal foodItem As WIC.FoodInstruments.FoodItem) As String
            Try
                Call New WIC.FoodInstruments.FoodInstrumentsManager().DeleteFoodItem(foodItem)
                Return ""
            Catch ex As Exception
                Return "<ERROR Type=""" & ex.GetType().Name & """>" & System.Security.SecurityElement.Escape(ex.Message) & "</ERROR>"
            End Try
        End Function

        Public Function SaveEBTCatsSubcats(ByVal dsXML As String) As DataSet
            Dim data As New WIC.FoodInstruments.dsFoodInstruments()
            data.ReadXml(New IO.StringReader(dsXML))
            Dim categories As New WIC.FoodInstruments.EbtCategories(data)
            categories.SaveCatSubcats()
            Return GetEbtCatSubcats(False)
        End Function

        ''' <summary>The food price multipliers (040 frmMaintainFoodPriceMultipliers), by 050's SaveVendorDistPriceMultiplier,
        ''' which the agent's offline branch calls under another name; the data set saved, as the XML the agent reads back.</summary>
        Public Function SaveVendorFoodPriceMultiplier(ByVal ds As DataSet) As String
            Dim data As New WIC.FoodInstruments.dsDistFoodPriceMultiplier()
            data.Merge(ds)
            Return New WIC.FoodInstruments.FoodInstrumentsManager().SaveVendorDistPriceMultiplier(data).GetXml()
        End Function

        ''' <summary>The national UPC file's import (066 frmUPCImport sends the file's records as the data set's XML, added to
        ''' or replacing the current UPCs), by 050's NationalUPCFile; the data set with its counts, as the XML the window reads.</summary>
        Public Function SaveNationalUPCFile(ByVal dsXML As String, ByVal appendUPCs As Boolean) As String
            Dim data As New WIC.FoodInstruments.dsNationalUPCFile()
            data.ReadXml(New IO.StringReader(dsXML))
            Dim upcFile As New WIC.FoodInstruments.NationalUPCFile(data)
            upcFile.BackupExistingUpcData()
            upcFile.BackupExistingAplTypeData()
            upcFile.CleanUpUpcHistory()
            upcFile.CleanUpAplTypeHistory()
            upcFile.SaveNationalUPCData(appendUPCs)
            Return upcFile.DataSet.GetXml()
        End Function

        ''' <summary>The version of the UPCs kept on the date given put back (066 frmUPCRestore), by 050's NationalUPCFile.</summary>
        Public Function RestoreNationalUPCFile(ByVal restoreDate As Date) As String
            Dim upcFile As New WIC.FoodInstruments.NationalUPCFile(New WIC.FoodInstruments.dsNationalUPCFile())
            upcFile.RestoreUpcData(restoreDate)
            upcFile.RestoreAplTypeData(AplTypeVersionKeptWith(restoreDate))
            Return ""
        End Function

        ''' <summary>The time of the APL types' version kept with the UPCs' version given: the import keeps each by its own
        ''' GETDATE() (050 BackupExistingUpcData, then BackupExistingAplTypeData), so the first APL version from the UPCs'
        ''' time and before the next UPC version; the UPCs' time when none was kept (no APL types then).</summary>
        Private Function AplTypeVersionKeptWith(ByVal upcVersion As Date) As Date
            Dim version As New DataTable()
            Using command As New SqlClient.SqlCommand("SELECT MIN(SAVEDDTTM) FROM EBTUPCAPLTYPEHISTORY WHERE SAVEDDTTM >= @upcVersion AND SAVEDDTTM < " &
                    "COALESCE((SELECT MIN(SAVEDDTTM) FROM EBTAUTHORIZEDUPCHISTORY WHERE SAVEDDTTM > @upcVersion), '9999-12-31')", CType(DBHelper.DatabaseConnection, SqlClient.SqlConnection))
                command.Parameters.AddWithValue("@upcVersion", upcVersion)
                Call New SqlClient.SqlDataAdapter(command).Fill(version)
            End Using
            Return If(IsDBNull(version.Rows(0)(0)), upcVersion, CDate(version.Rows(0)(0)))
        End Function

        ''' <summary>The authorized UPCs as the national UPC file's records (066 frmUPCs writes them out): amounts in hundredths,
        ''' dates as yyyyMMdd, the category and subcategory's descriptions and the UPC's approved product list types.</summary>
        Public Function LoadNationalUPCFile() As String
            Dim data As New WIC.FoodInstruments.dsNationalUPCFile()
            Try
                DBHelper.FillTable("SELECT 'D1' AS RecordIdentificationCode, CAST(ROW_NUMBER() OVER (ORDER BY u.UPCCD) + 1 AS varchar(6)) AS RecordSequenceNumber, " &
                    "'01' AS MessageTypeIdentifier, u.UPCCD AS UPC_PLU, COALESCE(u.UPCDESCRIPTION, '') AS ItemDescription, COALESCE(u.FOODCATEGORYCD, '') AS CategoryCode, " &
                    "COALESCE(c.FOODCATDESCRIPTION, '') AS CategoryDescription, COALESCE(u.FOODSUBCATEGORYCD, '') AS SubcategoryCode, COALESCE(c.FOODSUBCATDESCRIPTION, '') AS SubcategoryDescription, " &
                    "COALESCE(u.UNITOFMEASURECD, '') AS UnitOfMeasure, CAST(CAST(ROUND(COALESCE(u.UPCPACKAGESIZEUNITS, 0) * 100, 0) AS int) AS varchar(5)) AS PackageSize, " &
                    "CAST(CAST(ROUND(COALESCE(u.QUANTITY, 0) * 100, 0) AS int) AS varchar(5)) AS BenefitQuantity, COALESCE(u.BENEFITUNIT, '') AS BenefitUnit, " &
                    "CAST(CAST(ROUND(COALESCE(u.ITEMPRICE, 0) * 100, 0) AS int) AS varchar(6)) AS ItemPrice, COALESCE(u.PRICETYPE, '') AS PriceType, " &
                    "COALESCE(u.CARDACCEPTORIDENTIFICATIONCODE, '') AS CardAcceptorIdentificationCode, COALESCE(strftime('%Y%m%d', u.STARTDATE), '') AS EffectiveDate, " &
                    "COALESCE(strftime('%Y%m%d', u.ENDDATE), '') AS EndDate, COALESCE(NULLIF(u.UPCPLUDATALENGTH, ''), CAST(length(u.UPCCD) AS varchar(2))) AS UPCPluDataLength, " &
                    "CAST(COALESCE(u.PURCHASEINDICATOR, 0) AS varchar(1)) AS PurchaseIndicator, COALESCE(u.REBATEITEM, '') AS RebateItem, COALESCE(u.SHORTPRODUCTDESCRIPTION, '') AS ShortProductDescription, " &
                    "COALESCE((SELECT group_concat(a.APLTYPE, ',') FROM EBTUPCAPLTYPE a WHERE a.UPCCD = u.UPCCD), '') AS APLTypes, " &
                    "COALESCE((SELECT group_concat(d.DESCRIPTION, ', ') FROM EBTUPCAPLTYPE a JOIN REFERENCEDICTIONARY d ON d.CATEGORY = 'APLTYPE' AND d.EXTERNALID = a.APLTYPE WHERE a.UPCCD = u.UPCCD), '') AS APLTypesDescription " &
                    "FROM EbtAuthorizedUpc u LEFT JOIN EBTFOODCATSUBCATEGORY c ON c.FOODCATEGORYCD = u.FOODCATEGORYCD AND c.FOODSUBCATEGORYCD = u.FOODSUBCATEGORYCD ORDER BY u.UPCCD", data.Tables("UPCFileExport"))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Return data.GetXml()
        End Function

        ''' <summary>The category/subcategory file sent to the EBT processor's folder (EBTCONNECTIONINFO), as 041's
        ''' SendEbtBatchFiles sends it; the outcome's data set as XML.</summary>
        Public Function TransmitCatSubcatFile() As String
            Dim connection As New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo())
            connection.LoadConnectionInfo()
            Dim catSubcatFile As New WIC.FoodInstruments.QUALATIACatSubcatFile(New WIC.FoodInstruments.dsQUALATIACatSubcatFile())
            catSubcatFile.LoadCatSubcatFile(True)
            Dim outcome As New Ralrivel.PrineTix.QUALATIATransactionOutcome(New Ralrivel.PrineTix.QUALATIATransaction().SendBatchFile(catSubcatFile.GetCatSubcatFileText(), connection.CatSubcatTransactionType, catSubcatFile.UserID, connection.CatSubcatFileName, connection.FileSendPath, "", connection.FileArchivePath))
            If Not outcome.HasErrors Then catSubcatFile.UpdateCatSubcatLastTransmitDate()
            Return outcome.DataSet.GetXml()
        End Function

        ''' <summary>The approved product list file sent likewise.</summary>
        Public Function TransmitAPLFile() As String
            Dim connection As New Ralrivel.PrineTix.QUALATIAConnectionInfo(New Ralrivel.PrineTix.dsQUALATIAConnectionInfo())
            connection.LoadConnectionInfo()
            Dim aplFile As New WIC.FoodInstruments.JPMAPLFile(New WIC.FoodInstruments.dsJPMAPLFile())
            aplFile.LoadAPLFile(True)
            Dim outcome As New Ralrivel.PrineTix.QUALATIATransactionOutcome(New Ralrivel.PrineTix.QUALATIATransaction().SendBatchFile(aplFile.GetAPLFileText(), connection.APLTransactionType, aplFile.UserID, connection.APLFileName, connection.FileSendPath, "", connection.FileArchivePath))
            If Not outcome.HasErrors Then aplFile.UpdateAPLLastTransmitDate()
            Return outcome.DataSet.GetXml()
        End Function

        ''' <summary>Each UPC's MAR calculation method (includeUPCs) and each EBT category and subcategory's most common one,
        ''' as the XML of 050's dsEBTMARCalculationMethod.</summary>
        Public Function GetMARCalculationMethods(ByVal includeUPCs As Boolean) As String
            Dim data As New WIC.FoodInstruments.dsEBTMARCalculationMethod()
            Dim counts As New DataTable()
            Try
                DBHelper.FillTable("SELECT FOODCATEGORYCD, FOODSUBCATEGORYCD, MARCalcMethod, COUNT(*) AS N FROM EbtAuthorizedUpc WHERE FOODCATEGORYCD IS NOT NULL AND FOODSUBCATEGORYCD IS NOT NULL AND MARCalcMethod IS NOT NULL GROUP BY FOODCATEGORYCD, FOODSUBCATEGORYCD, MARCalcMethod ORDER BY N DESC", counts)
                If includeUPCs Then DBHelper.FillTable("SELECT UPCCD, COALESCE(MARCalcMethod, '') AS MARCalcMethod, UPCDESCRIPTION, FOODCATEGORYCD, FOODSUBCATEGORYCD, '' AS Flag FROM EbtAuthorizedUpc ORDER BY UPCCD", data.Tables("MARCalculationMethod"))
            Finally
                DBHelper.DatabaseConnection.Close()
            End Try
            Dim mostCommon As DataTable = data.Tables("MostCommonCalculationMethod")
            For Each row As DataRow In counts.Rows
                If mostCommon.Rows.Find({row(0), row(1)}) Is Nothing Then mostCommon.Rows.Add(row(0), row(1), row(2))
            Next
            Return data.GetXml()
        End Function

        ''' <summary>The UPCs' methods changed (flag U) saved by 050's EBTMARCalculationMethod; the methods read back.</summary>
        Public Function SaveMARCalculationMethods(ByVal dsXML As String) As String
            Dim data As WIC.FoodInstruments.dsEBTMARCalculationMethod = CType(WIC.Common.Utilities.FromXMLToObject(dsXML, GetType(WIC.FoodInstruments.dsEBTMARCalculationMethod)), WIC.FoodInstruments.dsEBTMARCalculationMethod)
            Call New WIC.FoodInstruments.EBTMARCalculationMethod(data).SaveMARCalculationMethod()
            Return GetMARCalculationMethods(True)
        End Function

        Public Function GetBatchIssueDetailByFISet(ByVal FoodInstrumentSetId As Integer) As String
            Dim detail As WIC.FoodInstruments.BatchIssueDetail = New WIC.FoodInstruments.FoodInstrumentsManager().GetBatchIssueDetailByFISet(FoodInstrumentSetId)
            Return If(detail Is Nothing, "", Answers.TranslatorXml(detail))
        End Function

        ''' <summary>A participant's food prescription of a day (062's food adjustment wizard), as the agent's offline branch reads it (050's GetFoodPrecription, the date as its text).</summary>
        Public Function GetFoodPrescription(ByVal stateWicId As String, ByVal prescriptionDate As Date) As WIC.FoodInstruments.FoodPrescription
            Return New WIC.FoodInstruments.FoodInstrumentsManager().GetFoodPrecription(stateWicId, CStr(prescriptionDate))
        End Function

        ''' <summary>The text of an EBT processor's return code for a transaction type, as 052 QUALATIATransactionOutcome gives it from the error codes (JPMTRANSCODE).</summary>
        Public Function GetQualatiaErrorMessage(ByVal TransactionType As String, ByVal ErrorCode As String) As String
            Dim outcome As New Ralrivel.PrineTix.QUALATIATransactionOutcome(New Ralrivel.PrineTix.dsQUALATIATransactionOutcome())
            outcome.LoadErrorCodes()
            outcome.AddError(TransactionType, ErrorCode)
            Return outcome.ErrorText()
        End Function

        ''' <summary>A household's void the EBT processor did not answer, logged as pending (EBTPENDING_HOUSEHOLDS) by 055 EBTBenefitMessage.</summary>
        Public Function EbtVoidLogAsEbtPending(ByVal ErrorCode As String, ByVal householdID As String, ByVal StateWicId As String, ByVal HouseholdChangeId As String) As String
            Call New WIC.Participant.EBTBenefitMessage(New WIC.Participant.dsEBTBenefitMessage(), "").LogAsEBTPending(ErrorCode, householdID, StateWicId, HouseholdChangeId)
            Return String.Empty
        End Function

        Private Shared Function AsText(ByVal mode As WIC.Common.Utilities.EBTBenefitMessageMode) As String
            Return Answers.TranslatorXml(CStr(CInt(mode)))
        End Function

        Public Function GetOverpricedChecks(ByVal FromDate As Date, ByVal ToDate As Date) As WIC.FoodInstruments.dsOverpricedChecks
            Return New WIC.FoodInstruments.OverpricedChecks(FromDate, ToDate).LoadData()
        End Function

        Public Function LoadBankReconciliationControl(ByVal FromDate As Date, ByVal ToDate As Date, ByVal AsSummary As Boolean) As WIC.FoodInstruments.dsBankReconciliationControl
            Return New WIC.FoodInstruments.BankReconciliation(FromDate, ToDate, AsSummary).LoadData()
        End Function

        Public Function GetInitAndCloseoutParticipation(ByVal ParticipationCYM As String) As WIC.FoodInstruments.dsInitAndCloseoutParticipation
            Return New WIC.FoodInstruments.InitAndClosoutParticipation(ParticipationCYM).LoadData()
        End Function

        Public Function GetEBTReconciliationData(ByVal StartDate As Date, ByVal EndDate As Date) As DataSet
            Return New WIC.FoodInstruments.EBTReconciliation(StartDate, EndDate, True).ReconciliationDataset
        End Function

        ''' <summary>066 frmUPCs' Delete, by 050's DeleteUPC: nothing once deleted; a UPC it refuses as a vendor's price names it
        ''' answers its error (UPCSURVEYED) as the Translator's XML, whose text the window reads.</summary>
        Public Function DeleteUPC(ByVal UpcXml As WIC.FoodInstruments.UPC) As String
            Try
                Call New WIC.FoodInstruments.FoodInstrumentsManager().DeleteUPC(UpcXml)
                Return String.Empty
            Catch ex As Exception When ex.Message = "UPCSURVEYED"
                Return Answers.TranslatorXml(ex)
            End Try
        End Function

    End Class

End Namespace
