' Gives client code one vendor-data API that works both connected and disconnected. Methods that
' test IsOnLine either call the remote ServiceInstance.VendorServices web methods or, when not
' online, hand the same arguments to a local VendorManager. On the remote path, business objects
' and datasets are first serialized to XML strings. The reply is usually screened by
' DataSetTranslator.CheckForException or ExceptionTranslator, then read back into typed datasets
' or business objects through DataAccess.Translator, ObjectTranslator or Common.Utilities. On the
' local path the VendorManager result is returned as it is, so callers get the same types either
' way. A few methods always go to the service (vendor names, owners, signature user IDs, violation
' types, monitor areas, vendor communication), and the Catch blocks rethrow, so errors from either
' path reach the caller.
Imports System.IO
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Vendor
Imports WIC.Vendor.Mapping
Imports WIC.FoodInstruments

''' <summary>
''' Each public member reads IsOnLine once, at the start, to pick its path, so a change of
''' connection state takes effect on the next call. Callers never have to know which path served
''' them, as long as both paths return the declared type.
''' </summary>
Public Class VendorServicesAgent
	Inherits ServiceAgentBase

#Region " Vendor Geographic Areas "

#Region " Vendor Geographic Area Mode "

	''' <summary>
	''' Both paths use the string xmlBO to carry the mode. Online, the translator writes the raw
	''' value into it; offline, the manager's enum is converted to its integer and then implicitly
	''' to text. The final CInt turns it back into the enum. Example: the manager reports the member
	''' whose value is 2, xmlBO becomes "2", and CInt yields 2, which is returned as that member.
	''' </summary>
	Public Function GetVendorGeographicAreaMode() As Common.Utilities.VendorGeographicAreaMode

		Dim xmlBO As String = String.Empty

		Try

			If IsOnLine Then

				Dim resultXml As String = String.Empty

				resultXml = ServiceInstance.VendorServices().GetVendorGeographicAreaMode()
				Dim oTranslator As New DataAccess.Translator
				' fromXML is given the string variable itself, so the response must hold a value
				' that CInt can later parse as a whole number.
				oTranslator.fromXML(resultXml, xmlBO)
				oTranslator = Nothing

			Else

				Dim oManager As New VendorManager
				xmlBO = CInt(oManager.GetVendorGeographicAreaMode())
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		' This conversion sits after End Try, so non-numeric text from the service raises
		' InvalidCastException straight to the caller instead of passing through the Catch block.
		Return CInt(xmlBO)

	End Function

	''' <summary>
	''' Saves the mode and returns the mode the save reports back, not the argument. It uses the
	''' same string round trip as GetVendorGeographicAreaMode, including the CInt outside the Try
	''' block.
	''' </summary>
	Public Function SaveVendorGeographicAreaMode(ByVal areaMode As Common.Utilities.VendorGeographicAreaMode) As Common.Utilities.VendorGeographicAreaMode
		Dim xmlBO As String = String.Empty

		Try

			If IsOnLine Then
				Dim resultXml As String = String.Empty

				' The enum is passed to the web method directly; the reply is an XML-wrapped value
				' that is read into xmlBO.
				resultXml = ServiceInstance.VendorServices().SaveVendorGeographicAreaMode(areaMode)
				Dim oTranslator As New DataAccess.Translator

				oTranslator.fromXML(resultXml, xmlBO)
				oTranslator = Nothing

			Else
				Dim oManager As New VendorManager
				xmlBO = CInt(oManager.SaveVendorGeographicAreaMode(areaMode))
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return CInt(xmlBO)
	End Function

#End Region

	''' <summary>
	''' Get dataset containing all vendors with their geographical area IDs currently.
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetVendorGeographicalAreas() As dsVendorGeographicalAreas
		' The typed dataset created here is the container for the remote result. Offline it is
		' replaced by whatever instance VendorManager returns.
		Dim objAll As New dsVendorGeographicalAreas

		Try

			If IsOnLine Then

				' create new instance of the translator class
				Dim objTransaltor As New DataSetTranslator

				' call service to get data in XML format
				Dim strAll As String = ServiceInstance.VendorServices.GetVendorGeographicalAreas

				' check the XML
				objTransaltor.CheckForException(strAll)

				' load the XML into the data set
				Dim sr As New StringReader(strAll)
				' ReadXml fills the typed tables of dsVendorGeographicalAreas from the reply text.
				' The error check on the line above runs first, so an error payload is handled
				' before any rows are loaded.
				objAll.ReadXml(sr)

				' return The data set
				Return objAll

			Else

				Dim oManager As New VendorManager
				' Offline, the manager's dataset is returned as it is, with no extra processing.
				objAll = oManager.GetVendorGeographicalAreas
				oManager = Nothing

				Return objAll

			End If

		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Save vendor geographical areas to the database.
	''' </summary>
	''' <param name="dsVGA">Dataset containing vendor geographical areas.</param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function SaveVendorGeographicalAreas(ByVal dsVGA As dsVendorGeographicalAreas) As dsVendorGeographicalAreas
		' A save that returns the saved rows. Online, the reply is a fresh dataset, so the caller
		' should use the return value rather than expect dsVGA to be updated.
		Dim objReturn As New dsVendorGeographicalAreas

		Try

			If IsOnLine Then

				' Create new instance of the data set translator
				Dim objTranslator As New DataSetTranslator

				Dim ds As New DataSet
				' Merge copies dsVGA's tables and rows, with their row states, into an untyped
				' DataSet, and that untyped set is what the web method receives. Rows marked
				' Added, Modified or Deleted in the caller's set keep those states in the copy.
				ds.Merge(dsVGA)

				' Call the service to save the data and get the result as xml
				Dim strResult As String = ServiceInstance.VendorServices.SaveVendorGeographicalAreas(ds)

				' check for exceptions
				objTranslator.CheckForException(strResult)

				' load the result xml into the return dataset
				Dim sr As New StringReader(strResult)
				' The reply is loaded into a new typed dataset, separate from the argument.
				objReturn.ReadXml(sr)

				' dispose the temporary dataset
				ds = Nothing

				' return the data set
				Return objReturn

			Else

				Dim oManager As New VendorManager
				' Offline, the typed dataset goes to VendorManager unchanged; there is no untyped
				' copy on this path.
				objReturn = oManager.SaveVendorGeographicalAreas(dsVGA)
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objReturn

	End Function

	''' <summary>
	''' Get all vendors with geographical areas.
	''' </summary>
	''' <param name="excludingAreaId">
	''' The vendors already assigned to the provided area IDs are excluded from the collection.</param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetAllVendorsWithAreas(Optional ByVal excludingAreaId As Integer = -1) As dsVendorGeographicalAreas
		' The default of -1 is forwarded unchanged on both paths. Any filtering that -1 implies
		' happens in the service or the manager, not here.
		Dim objReturn As New dsVendorGeographicalAreas

		Try

			If IsOnLine Then

				' create new instance of the translator class
				Dim objTranslator As New DataSetTranslator

				' call service to get data in XML format
				Dim strResult As String = ServiceInstance.VendorServices.GetAllVendorsWithAreas(excludingAreaId)

				' check the XML
				objTranslator.CheckForException(strResult)

				' load the XML into the data set
				Dim sr As New StringReader(strResult)
				' Loads the filtered vendor and area rows into the typed set after the error
				' check.
				objReturn.ReadXml(sr)

				' return The data set
				Return objReturn

			Else

				Dim oManager As New VendorManager
				objReturn = oManager.GetAllVendorsWithAreas(excludingAreaId)
				oManager = Nothing

				Return objReturn

			End If

		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Gets the selected vendor with area.
	''' </summary>
	''' <param name="areaId">The area id.</param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetSelectedVendorWithArea(ByVal areaId As Integer) As dsVendorGeographicalAreas
		' Reads the vendors tied to one area id into a typed dsVendorGeographicalAreas. The
		' connected path parses XML; the local path returns the manager's dataset.
		Dim objAll As New dsVendorGeographicalAreas

		Try

			If IsOnLine Then

				' create new instance of the translator class
				Dim objTransaltor As New DataSetTranslator

				' call service to get data in XML format
				Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetSelectedVendorWithArea(areaId)

				' check the XML
				objTransaltor.CheckForException(strDataSetAsXml)

				' load the XML into the data set
				Dim sr As New StringReader(strDataSetAsXml)
				' The service returns the dataset as XML text, so it must be parsed here; the
				' typed schema supplies the table layout.
				objAll.ReadXml(sr)

				' return The data set
				Return objAll

			Else

				Dim oManager As New VendorManager
				objAll = oManager.GetSelectedVendorWithArea(areaId)
				oManager = Nothing

				Return objAll

			End If

		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Saves the vendor geographical areas.
	''' </summary>
	''' <param name="dsVGA">The ds VGA.</param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function SaveVendorsWithAreas(ByVal dsVGA As dsVendorGeographicalAreas) As dsVendorGeographicalAreas
		' Follows the same save shape as SaveVendorGeographicalAreas: an untyped copy is sent
		' online, the typed original is sent offline, and a new typed result comes back.
		Dim objReturn As New dsVendorGeographicalAreas

		Try

			If IsOnLine Then

				' Create new instance of the data set translator
				Dim objTranslator As New DataSetTranslator
				Dim ds As New DataSet

				' Merging into a plain DataSet preserves the caller's row states for the service
				' call while leaving dsVGA untouched.
				ds.Merge(dsVGA)

				' Call the service to save the data and get the result as xml
				Dim strResult As String = ServiceInstance.VendorServices.SaveVendorsWithAreas(ds)

				' check for exceptions
				objTranslator.CheckForException(strResult)

				' load the result xml into the return dataset
				Dim sr As New StringReader(strResult)
				objReturn.ReadXml(sr)

				' dispose the temporary dataset
				ds = Nothing


				' return the data set
				Return objReturn

			Else
				Dim oManager As New VendorManager
				' On this path objReturn is assigned and then returned after End Try, because this
				' branch has no Return of its own.
				objReturn = oManager.SaveVendorsWithAreas(dsVGA)
				oManager = Nothing
			End If

		Catch ex As Exception
			Throw ex
		End Try
		Return objReturn
	End Function
#End Region

#Region " Monitoring Visit Schedule "

	''' <summary>
	''' Gets the vendors available for monitoring visit scheduling.
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetVendorsForMonitoring() As dsMonitoringVisit
		' Loads the vendors offered for monitoring-visit scheduling into the typed
		' dsMonitoringVisit, by service XML or from the local manager.
		Dim objAll As New dsMonitoringVisit

		Try

			If IsOnLine Then

				' create new instance of the translator class
				Dim objTransaltor As New DataSetTranslator

				' call service to get data in XML format
				Dim strAll As String = ServiceInstance.VendorServices().GetVendorsForMonitoring()

				' check the XML
				objTransaltor.CheckForException(strAll)

				' load the XML into the data set
				Dim sr As New StringReader(strAll)
				' Rows are read into the typed tables of dsMonitoringVisit; the error check runs
				' before this line.
				objAll.ReadXml(sr)

				' return The data set
				Return objAll

			Else

				Dim oManager As New VendorManager
				objAll = oManager.GetVendorsForMonitoring()
				oManager = Nothing

				Return objAll

			End If

		Catch ex As Exception
			Throw ex
		End Try

	End Function
	''' <summary>
	''' Gets the vendor monitoring resources.
	''' </summary>
	''' <returns></returns>
	Public Function GetVendorMonitoringResources() As DataSet
		' The declarations are initialized to Nothing so the Finally block can clear them
		' whichever branch ran.
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim sData As String = Nothing
		Dim oDS As DataSet = Nothing

		Try

			If Me.IsOnLine Then

				sData = Me.ServiceInstance.VendorServices.GetVendorMonitoringResources()

				' ObjectTranslator deserializes the XML as the typed dsMonitoringResource, and the
				' cast exposes it through the DataSet return type. There is no separate error
				' check on this path.
				oDS = DirectCast(ObjectTranslator.fromXML(sData, GetType(dsMonitoringResource)), DataSet)

			Else

				oVendorManager = New VendorManager
				' Offline, the manager's dataset becomes the result with no conversion.
				oDS = oVendorManager.GetVendorMonitoringResources

			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing
		End Try

		Return oDS

	End Function

	''' <summary>
	''' Save vendor monitoring schedule information.
	''' </summary>
	''' <param name="pMonitoringVisitSchedule"></param>
	''' <param name="pModifyUserId"></param>
	''' <returns></returns>
	Public Function SaveScheduledMonitoringVisits(Optional ByVal pMonitoringVisitSchedule As Object = Nothing, Optional ByVal pModifyUserId As String = Nothing) As dsMonitoringVisit
		' Accepts the schedule as either a DataSet or ready-made XML and returns the saved visits
		' as a typed dsMonitoringVisit. It returns Nothing when neither path produces a result.
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim sXml As String = Nothing
		Dim oResult As DataSet = Nothing
		Dim oDS As dsMonitoringVisit = Nothing

		Try

			'Get the data to be supplied to the service.
			If TypeOf pMonitoringVisitSchedule Is DataSet Then
				' A DataSet argument is serialized by ObjectTranslator. A String is taken as XML
				' already. Any other value, including the default Nothing, leaves sXml as Nothing,
				' and that is what the service or the manager then receives.
				sXml = ObjectTranslator.toXML(pMonitoringVisitSchedule, False)
			ElseIf TypeOf pMonitoringVisitSchedule Is String Then
				sXml = CType(pMonitoringVisitSchedule, String)
			End If

			If Me.IsOnLine Then
				' The same variable is reused: it holds the outgoing XML before this call and the
				' reply afterwards.
				sXml = Me.ServiceInstance.VendorServices.SaveScheduledMonitoringVisits(sXml, pModifyUserId)
				oResult = DirectCast(ObjectTranslator.fromXML(sXml, GetType(dsMonitoringVisit)), DataSet)
			Else
				oVendorManager = New VendorManager
				' Offline, the manager takes the same XML string the service would, not the
				' original object.
				oResult = oVendorManager.SaveScheduledMonitoringVisits(sXml, pModifyUserId)
			End If

			If Not oResult Is Nothing Then
				oDS = New dsMonitoringVisit
				' Merge copies the rows of the untyped result into a new typed dsMonitoringVisit.
				' That copy is why oResult can be disposed in Finally without affecting what is
				' returned.
				oDS.Merge(oResult)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			If Not oResult Is Nothing Then
				' Disposes the intermediate DataSet on success and on failure. The typed oDS
				' already holds copies of its rows.
				oResult.Dispose()
				oResult = Nothing
			End If
		End Try

		Return oDS

	End Function
	''' <summary>
	''' Gets the vendor monitoring schedules based on user input filters.
	''' </summary>
	''' <param name="pScheduleIds"></param>
	''' <param name="pVendorIds"></param>
	Public Function GetScheduledMonitoringVisits(Optional ByVal pScheduleIds As String = Nothing, Optional ByVal pVendorIds As String = Nothing) As dsMonitoringVisit
		' Both filter strings are optional and are passed through unchanged. Their format is
		' defined by the service or the manager, not here.
		Dim sXml As String = Nothing
		Dim oDS As dsMonitoringVisit = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As DataSet = Nothing
		Try

			If Me.IsOnLine Then
				sXml = Me.ServiceInstance.VendorServices.GetScheduledMonitoringVisits(pScheduleIds, pVendorIds)
				' Online, the XML is first deserialized as dsMonitoringVisit and then treated as
				' an untyped DataSet, the same shape the offline branch returns.
				oResult = DirectCast(ObjectTranslator.fromXML(sXml, GetType(dsMonitoringVisit)), DataSet)

			Else
				oVendorManager = New VendorManager
				oResult = oVendorManager.GetScheduledMonitoringVisits(pScheduleIds, pVendorIds)

			End If

			If Not oResult Is Nothing Then
				oDS = New dsMonitoringVisit
				' SyncWithTypedDataSet aligns the loose result with the typed schema of oDS. The
				' synchronized set is merged into oDS and then disposed by the Using block, so
				' only oDS survives.
				Using oSyncedDS As DataSet = DBUtil.SyncWithTypedDataSet(oResult, CType(oDS, DataSet), Nothing)
					oDS.Merge(oSyncedDS)
				End Using
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			sXml = Nothing

			If Not oResult Is Nothing Then
				' The intermediate result is released whether the merge succeeded or not.
				oResult.Dispose()
				oResult = Nothing
			End If

		End Try

		Return oDS

	End Function

#End Region

	''' <summary>
	''' Returns the UPC collection. The offline call is named GetAllUPCsWithADistributionID, which
	''' differs from the service method name.
	''' </summary>
	Public Function GetAllUPCsWithDI() As UPCs

		Dim objAudit As New UPCs

		Try

			If IsOnLine Then

				Dim xmlString As String = String.Empty

				' Call the service to load the data from the server and get the result as xml
				xmlString = ServiceInstance.VendorServices.GetAllUPCsWithDI()

				' new instance of translator
				Dim oTranslator As New Translator
				' fromXML fills the existing UPCs instance in place, so the object created at the
				' top is the one returned.
				oTranslator.fromXML(xmlString, objAudit)

				' Dispose the translator
				oTranslator = Nothing

				' return the business object
				Return objAudit

			Else
				Dim oManager As New VendorManager
				' Offline, the manager's collection replaces the local instance and is returned
				' after End Try.
				objAudit = oManager.GetAllUPCsWithADistributionID()
				oManager = Nothing
			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objAudit

	End Function

#Region " Audit "

	''' <summary>
	''' Gets the dataset containing all the details needed by audit reports for
	''' transactions for the selected vendor. 
	''' </summary>
	Public Function GetInvAudit_RedeemedFoods(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date) As dsInvAudit_RedeemedFoodInsts

		' The typed dataset used by the audit reports. Offline it is replaced by the manager's
		' instance.
		Dim objDS As New dsInvAudit_RedeemedFoodInsts

		' An unset end date, meaning the default Date value, becomes two days after the current
		' moment on the client clock. Example: called at noon with LastDate left unset, the range
		' ends at noon two days later. This check runs before the Try block.
		If LastDate = CDate(Nothing) Then LastDate = Now.AddDays(2)

		Try

			If IsOnLine Then

				' create new instance of the translator class
				Dim objTransaltor As New DataSetTranslator

				' call service to get data in XML format
				Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetInvAudit_RedeemedFoods(VendorId, CStr(FirstDate), CStr(LastDate))

				' check the XML
				objTransaltor.CheckForException(strDataSetAsXml)

				' load the XML into the data set
				Dim oStringReader As StringReader = New StringReader(strDataSetAsXml)
				' The error check on the reply runs first, then ReadXml fills the typed tables.
				objDS.ReadXml(oStringReader)

				' return The data set
				Return objDS

			Else

				Dim oManager As New VendorManager
				' The local path receives real Date values, including any default substituted
				' above.
				objDS = oManager.GetInvAudit_RedeemedFoods(VendorId, FirstDate, LastDate)
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objDS

	End Function

	''' <summary>
	''' Does the same as GetInvAudit_RedeemedFoods but calls the RedeemedFoodInsts service and
	''' manager methods. Here the default end date is applied inside the Try block.
	''' </summary>
	Public Function GetInvAudit_RedeemedFoodInsts(ByVal VendorId As String, ByVal FirstDate As Date, ByVal LastDate As Date) As dsInvAudit_RedeemedFoodInsts
		Dim objDS As New dsInvAudit_RedeemedFoodInsts

		Try
			' Example: an unset LastDate becomes now plus two days before either path sees it.
			If LastDate = CDate(Nothing) Then LastDate = Now.AddDays(2)

			If IsOnLine Then
				Dim objTranslator As New DataSetTranslator
				' Dates are sent as CStr text, as in GetInvAudit_RedeemedFoods.
				Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetInvAudit_RedeemedFoodInsts(VendorId, CStr(FirstDate), CStr(LastDate))
				objTranslator.CheckForException(strDataSetAsXml)
				Dim sr As New StringReader(strDataSetAsXml)
				objDS.ReadXml(sr)
				Return objDS
			Else
				Dim oManager As New VendorManager
				objDS = oManager.GetInvAudit_RedeemedFoodInsts(VendorId, FirstDate, LastDate)
				oManager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objDS
	End Function

	''' <summary>
	''' Gets the dataset containing all the details needed by audit reports for
	''' transactions for the selected vendor. Get the UPCs redeemed.
	''' </summary>
	Public Function GetInvAudit_ReceivedFoodsByUPC(ByVal VendorId As String, _
													ByVal FirstDate As Date, _
													ByVal LastDate As Date) As dsInvAudit_RedeemedFoodInsts
		' Unlike the two methods above, this one applies no default to LastDate, and it passes the
		' Date values to the service without converting them to text.
		Dim objDS As New dsInvAudit_RedeemedFoodInsts

		Try

			If IsOnLine Then

				' create new instance of the translator class
				Dim objTransaltor As New DataSetTranslator

				' call service to get data in XML format
				Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetInvAudit_ReceivedFoodsByUPC(VendorId, FirstDate, LastDate)

				' check the XML
				objTransaltor.CheckForException(strDataSetAsXml)

				' load the XML into the data set
				Dim oStringReader As StringReader = New StringReader(strDataSetAsXml)
				objDS.ReadXml(oStringReader)

				' return The data set
				Return objDS

			Else

				Dim oManager As New VendorManager
				' The local path gets the same three arguments and returns the same typed dataset
				' class.
				objDS = oManager.GetInvAudit_ReceivedFoodsByUPC(VendorId, FirstDate, LastDate)
				oManager = Nothing
			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objDS

	End Function

	''' <summary>
	''' Gets the dataset containing all the details needed by audit reports for
	''' transactions for the selected vendor..
	''' </summary>
	Public Function GetRedeemedFoodInstrumentsByVendor(ByVal vendorID As String, _
													ByVal dateStart As DateTime, _
													ByVal dateEnd As DateTime) As DataSet
		' Has no Try block, so service, parsing and manager errors propagate directly. The result
		' is an untyped DataSet whose schema is inferred from the reply.
		Dim objRedeemedFoodInst As New DataSet
		Dim oTranslator As New DataAccess.Translator

		If IsOnLine Then

			' Call the service to load the data from the server and get the result as xml
			Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetRedeemedFoodInstrumentsByVendor(vendorID, _
																											dateStart.ToString, _
																											dateEnd.ToString)


			' Instantiate data set translator and check the xml
			Dim objTranslator As New DataSetTranslator
			' The reply is checked before parsing. Dates were sent using DateTime.ToString, which
			' follows the client culture.
			objTranslator.CheckForException(strDataSetAsXml)

			' Load the result xml into the return dataset
			Dim sr As New StringReader(strDataSetAsXml)
			' Reading into an untyped DataSet infers the tables and columns from the XML elements,
			' so their names depend entirely on the reply.
			objRedeemedFoodInst.ReadXml(sr)

			' call to accept the changes and reset
			' the properties to flag the rows as being
			' unchanged, inserted, or deleted
			objRedeemedFoodInst.AcceptChanges()

			Return objRedeemedFoodInst

		Else

			Dim oManager As New VendorManager
			' Offline, the DateTime arguments reach the manager unchanged.
			objRedeemedFoodInst = oManager.GetRedeemedFoodInstrumentsByVendor(vendorID, dateStart, dateEnd)
			oManager = Nothing

			Return objRedeemedFoodInst

		End If

	End Function

#Region " Follow-up Activities "

	''' <summary>
	''' Records a completed monitoring visit under the given parent event or follow-up and returns
	''' the follow-up activity the save produced.
	''' </summary>
	Public Function SaveMonitoringVisitCompleted(ByVal startDate As Date, _
										ByVal parentId As Integer, _
										ByVal vendorId As String, _
										ByVal isEvent As Boolean) As FollowupActivity

		Dim objBO As New FollowupActivity

		Try

			If IsOnLine Then

				Dim oTranslator As New DataAccess.Translator
				' The Date, Integer, String and Boolean arguments go to the web method as they
				' are; only the reply is XML.
				Dim resultXml As String = ServiceInstance.VendorServices.SaveMonitoringVisitCompleted(startDate, parentId, vendorId, isEvent)
				' The reply is read into the new FollowupActivity created above, which is what the
				' caller receives.
				oTranslator.fromXML(resultXml, objBO)
				oTranslator = Nothing

			Else

				Dim oManager As New VendorManager
				objBO = oManager.SaveMonitoringVisitCompleted(startDate, parentId, vendorId, isEvent)
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objBO

	End Function

	''' <summary>
	''' The parameter order differs from SaveMonitoringVisitCompleted: here isEvent comes before
	''' vendorID. Callers and the forwarding calls below must keep that order.
	''' </summary>
	Public Function SaveWaitingList(ByVal startDate As Date, _
									ByVal parentId As Integer, _
									ByVal isEvent As Boolean, _
									ByVal vendorID As String) As FollowupActivity

		Dim objBO As New FollowupActivity

		Try

			If IsOnLine Then

				Dim oTranslator As New DataAccess.Translator
				' Forwards the four arguments in the same order to the service, and to the manager
				' on the other path.
				Dim resultXml As String = ServiceInstance.VendorServices.SaveWaitingList(startDate, parentId, isEvent, vendorID)
				oTranslator.fromXML(resultXml, objBO)
				oTranslator = Nothing

			Else

				Dim oManager As New VendorManager
				objBO = oManager.SaveWaitingList(startDate, parentId, isEvent, vendorID)
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objBO

	End Function

	''' <summary>
	''' Saves a corrective action under a parent and returns the resulting follow-up activity.
	''' Online, the action object and the start date are both sent as text.
	''' </summary>
	Public Function SaveCorrectiveAction(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal oBO As CorrectiveAction) As FollowupActivity

		Dim objBO As New FollowupActivity

		Try

			If IsOnLine Then
				Dim resultXml As String

				Dim strXML As String = ""
				Dim oTranslator As New Translator
				' The action is serialized through its BusinessObject base type. Online, startDate
				' goes as CStr text in the client culture; offline it stays a Date.
				oTranslator.toXML(CType(oBO, DRALENIA.BPDS.BusinessObject), strXML)
				resultXml = ServiceInstance.VendorServices.SaveCorrectiveAction(CStr(startDate), parentId, isEvent, strXML)
				' The same translator instance reads the reply into the new FollowupActivity.
				oTranslator.fromXML(resultXml, objBO)
				oTranslator = Nothing

			Else

				Dim oManager As New VendorManager
				objBO = oManager.SaveCorrectiveAction(startDate, parentId, isEvent, oBO)
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objBO

	End Function

	''' <summary>
	''' Loads one corrective action by id. The online result is filled into the CorrectiveAction
	''' created here; offline, the manager's object is returned.
	''' </summary>
	Public Function GetCorrectiveAction(ByVal CorrectiveActionID As Integer) As CorrectiveAction

		Dim objBO As New CorrectiveAction

		Try

			If IsOnLine Then

				Dim resultXml As String = ""
				Dim oTranslator As New Translator
				' The id is sent as an integer, and the XML reply is deserialized in place.
				resultXml = ServiceInstance.VendorServices.GetCorrectiveAction(CorrectiveActionID)
				oTranslator.fromXML(resultXml, objBO)
				oTranslator = Nothing

			Else

				Dim oManager As New VendorManager
				objBO = oManager.GetCorrectiveAction(CorrectiveActionID)
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objBO

	End Function
	''' <summary>
	''' Mirrors SaveCorrectiveAction for plans: the plan is serialized through BusinessObject, and
	''' the start date goes as CStr text online.
	''' </summary>
	Public Function SaveCorrectiveActionPlan(ByVal startDate As Date, ByVal parentId As Integer, ByVal isEvent As Boolean, ByVal oBO As CorrectiveActionPlan) As FollowupActivity

		Dim objBO As New FollowupActivity

		Try

			If IsOnLine Then
				Dim resultXml As String

				Dim strXML As String = ""
				Dim oTranslator As New Translator
				oTranslator.toXML(CType(oBO, DRALENIA.BPDS.BusinessObject), strXML)
				' The reply describes the follow-up activity, not the plan, and is read into the
				' FollowupActivity created above.
				resultXml = ServiceInstance.VendorServices.SaveCorrectiveActionPlan(CStr(startDate), parentId, isEvent, strXML)
				oTranslator.fromXML(resultXml, objBO)
				oTranslator = Nothing

			Else

				Dim oManager As New VendorManager
				objBO = oManager.SaveCorrectiveActionPlan(startDate, parentId, isEvent, oBO)
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objBO

	End Function

	''' <summary>
	''' Loads a corrective action plan by id, filling the new CorrectiveActionPlan from XML online
	''' or taking the manager's object offline.
	''' </summary>
	Public Function GetCorrectiveActionPlan(ByVal CorrectiveActionPlanID As Integer) As CorrectiveActionPlan

		Dim objBO As New CorrectiveActionPlan

		Try

			If IsOnLine Then

				Dim resultXml As String = ""
				Dim oTranslator As New Translator
				resultXml = ServiceInstance.VendorServices.GetCorrectiveActionPlan(CorrectiveActionPlanID)
				oTranslator.fromXML(resultXml, objBO)
				oTranslator = Nothing

			Else

				Dim oManager As New VendorManager
				objBO = oManager.GetCorrectiveActionPlan(CorrectiveActionPlanID)
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objBO

	End Function

	''' <summary>
	''' Records a scanned-document activity. The argument order matches SaveMonitoringVisitCompleted
	''' (vendorId before isEvent), not SaveWaitingList.
	''' </summary>
	Public Function SaveScanDocumentActivity(ByVal startDate As Date, _
									ByVal parentId As Integer, _
									ByVal vendorId As String, _
									ByVal isEvent As Boolean) As FollowupActivity

		Dim objBO As New FollowupActivity

		Try

			If IsOnLine Then

				Dim oTranslator As New DataAccess.Translator
				' The reply is the saved follow-up, read into the FollowupActivity instance
				' created above.
				Dim resultXml As String = ServiceInstance.VendorServices.SaveScanDocumentActivity(startDate, parentId, vendorId, isEvent)
				oTranslator.fromXML(resultXml, objBO)
				oTranslator = Nothing

			Else

				Dim oManager As New VendorManager
				objBO = oManager.SaveScanDocumentActivity(startDate, parentId, vendorId, isEvent)
				oManager = Nothing

			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objBO

	End Function

#End Region

	''' <summary>
	''' Gets the vendor event.
	''' </summary>
	''' <param name="EventId">The event id.</param>
	''' <returns></returns>
	Public Function GetVendorEvent(ByVal EventId As Integer) As VendorEvent

		' Loads a vendor event by id. Online, the XML fills the new VendorEvent; offline, the
		' manager's object is returned after End Try.
		Dim objVendorEvent As New VendorEvent

		Try

			If IsOnLine Then

				' Call the service to load the data from the server and get the result as xml
				Dim xmlString As String = String.Empty
				xmlString = ServiceInstance.VendorServices().GetVendorEvent(EventId)

				' new instance of translator
				Dim oTranslator As New Translator
				' fromXML writes into the existing objVendorEvent instance, which is then returned
				' from inside the branch.
				oTranslator.fromXML(xmlString, objVendorEvent)

				' Dispose the translator
				oTranslator = Nothing

				Return objVendorEvent

			Else
				' not online; use lan
				Dim oManager As New VendorManager
				objVendorEvent = oManager.GetVendorEvent(EventId)
				oManager = Nothing
			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objVendorEvent

	End Function

	''' <summary>
	''' Export Inventory Audit Dataset ForFoodItem To Excel
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetInvAuditDatasetForFoodItemExcelExport() As DataSet
		' Returns the food-item inventory-audit data prepared for spreadsheet export. Online, the
		' schema is inferred from the reply, because the target is an untyped DataSet.
		Dim ds As New DataSet

		Try
			If IsOnLine Then
				'Connected Mode

				' Call the service to load the data from the server
				Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetInvAuditDatasetForFoodItemExcelExport()

				' Instantiate data set translator and check the xml
				Dim dsTranslator As New DataSetTranslator
				dsTranslator.CheckForException(strDataSetAsXml)

				' Load the result xml into the return dataset
				Dim sr As New StringReader(strDataSetAsXml)
				' ReadXml infers tables and columns from the XML because ds has no predefined
				' schema.
				ds.ReadXml(sr)

				' return the data set
				Return ds

			Else
				'Not connected Mode
				Dim objVendor As New VendorManager

				'call data access to get the data set
				ds = objVendor.GetInvAuditDatasetForFoodItemExcelExport()

				objVendor = Nothing

			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return ds

	End Function

	''' <summary>
	''' Same shape as the food-item export, but for the UPC-level inventory-audit data.
	''' </summary>
	Public Function GetInvAuditDatasetForUPCExcelExport() As DataSet
		Dim ds As New DataSet

		Try
			If IsOnLine Then
				'Connected Mode

				' Call the service to load the data from the server
				Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetInvAuditDatasetForUPCExcelExport()

				' Instantiate data set translator and check the xml
				Dim dsTranslator As New DataSetTranslator
				dsTranslator.CheckForException(strDataSetAsXml)

				' Load the result xml into the return dataset
				Dim sr As New StringReader(strDataSetAsXml)
				' The tables and columns come from the reply; the error check on the line above
				' runs before this.
				ds.ReadXml(sr)

				' return the data set
				Return ds

			Else
				'Not connected Mode
				Dim objVendor As New VendorManager

				'call data access to get the data set
				ds = objVendor.GetInvAuditDatasetForUPCExcelExport()

				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return ds
	End Function

	''' <summary>
	''' Gets the inventory audit of the event.
	''' </summary>
	''' <param name="EventID"></param>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetInventoryAuditByEventID(ByVal EventID As Integer) As InvAudit
		' Returns the inventory audit for an event. An empty reply leaves the blank InvAudit
		' created here, so callers get an empty object rather than Nothing.
		Dim ObjInvAudit As New InvAudit

		Try
			If IsOnLine Then
				'connected mode

				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator
				xmlString = ServiceInstance.VendorServices.GetInventoryAuditByEventID(EventID)
				' Skipping the translator on an empty string means no parse is attempted on a
				' reply with no content.
				If Not xmlString = "" Then
					oTranslator.fromXML(xmlString, ObjInvAudit)
				End If
				oTranslator = Nothing

				Return ObjInvAudit
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				' Offline, the manager's result, possibly Nothing, replaces the blank object.
				ObjInvAudit = objVendor.GetInventoryAuditByEventID(EventID)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return ObjInvAudit
	End Function

	''' <summary>
	''' Saves an inventory audit together with the event or follow-up that owns it, and returns that
	''' occurrence. Online, the returned object is the caller's own EorF instance, updated from the
	''' reply rather than a new object.
	''' </summary>
	Public Function SaveInventoryAuditAndEvent(ByVal startDate As Date, _
											ByVal description As String, _
											ByVal invAudit As InvAudit, _
											ByVal EorF As Occurence, _
											ByVal ParentID As Integer, _
											ByVal ParentIsAnEvent As Boolean) As Occurence
		' Declared without a value; each branch assigns it before it is returned.
		Dim objEvent As Occurence

		Try
			If IsOnLine Then
				'connected mode
				objEvent = EorF
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator
				Dim inveString As String = ""

				' The audit is serialized first, so a serialization failure stops the call before
				' any network traffic.
				oTranslator.toXML(invAudit, inveString)

				Dim EandFString As String = ""
				' A missing occurrence is sent as an empty string, so the service receives text in
				' either case.
				If EorF Is Nothing Then
					EandFString = ""
				Else
					oTranslator.toXML(EorF, EandFString)
				End If

				' The last argument is True only when an occurrence is supplied and that
				' occurrence is an event. With EorF as Nothing it is False, and AndAlso keeps
				' IsEvent from being read on Nothing.
				xmlString = ServiceInstance.VendorServices.SaveInventoryAuditAndEvent(startDate, description, inveString, EandFString, ParentID, ParentIsAnEvent, EorF IsNot Nothing AndAlso EorF.IsEvent)
				' Clears the caller's follow-up collection before the reply is read into the same
				' object. If the reply is empty, the object comes back with that collection
				' cleared and nothing reloaded.
				If objEvent IsNot Nothing Then objEvent.FollowupActivities = Nothing
				If Not xmlString = "" Then
					' Writes the reply into objEvent, which is the same reference the caller
					' passed as EorF.
					oTranslator.fromXML(xmlString, objEvent)
				End If
				oTranslator = Nothing

				Return objEvent
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				' Offline, all six arguments go to the manager unchanged, and its return value
				' replaces objEvent.
				objEvent = objVendor.SaveInventoryAuditAndEvent(startDate, description, invAudit, EorF, ParentID, ParentIsAnEvent)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objEvent
	End Function

	''' <summary>
	''' Loads the food instruments of an inventory audit, filtered by a record-type integer that is
	''' passed through as is. An empty reply returns the blank collection created here.
	''' </summary>
	Public Function GetInventoryAuditFIs(ByVal invAuditId As Integer, ByVal recType As Integer) As InvAuditFis
		Dim objInvFIs As New InvAuditFis

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				' The translator is created only when there is something to parse.
				xmlString = ServiceInstance.VendorServices.GetInventoryAuditFIs(invAuditId, recType)
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, objInvFIs)
					oTranslator = Nothing
				End If

				Return objInvFIs
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				objInvFIs = objVendor.GetInventoryAuditFIs(invAuditId, recType)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objInvFIs
	End Function

	''' <summary>
	''' Returns the entries of one inventory audit. An empty reply yields an empty InvAuditEntries,
	''' not Nothing.
	''' </summary>
	Public Function GetInventoryAuditEntries(ByVal InvAuditId As Integer) As InvAuditEntries
		Dim ObjInvEntries As New InvAuditEntries

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty

				xmlString = ServiceInstance.VendorServices.GetInventoryAuditEntries(InvAuditId)
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, ObjInvEntries)
					oTranslator = Nothing
				End If

				Return ObjInvEntries
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				ObjInvEntries = objVendor.GetInventoryAuditEntries(InvAuditId)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return ObjInvEntries
	End Function

	''' <summary>
	''' Loads the audit lists for a vendor identified by stamp and id. This method's Catch uses a
	''' bare Throw.
	''' </summary>
	Public Function GetInvAuditLists(ByVal VendorStamp As String, ByVal VendorID As String) As InvAuditsLists
		Dim ObjectInvAudit As New InvAuditsLists

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				' Both identifiers go to the service in the same order the manager receives them.
				xmlString = ServiceInstance.VendorServices.GetInvAuditLists(VendorStamp, VendorID)
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, ObjectInvAudit)
					oTranslator = Nothing
				End If

				Return ObjectInvAudit
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				ObjectInvAudit = objVendor.GetInvAuditLists(VendorStamp, VendorID)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw
		End Try

		Return ObjectInvAudit
	End Function

	''' <summary>
	''' Returns the vendor's trade name as a string, or an empty string when the service reply is
	''' empty.
	''' </summary>
	Public Function GetVendorTradeName(ByVal VendorStamp As String, ByVal VendorID As String) As String
		Dim VendorName As String = ""

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				xmlString = ServiceInstance.VendorServices.GetVendorTradeName(VendorStamp, VendorID)
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					' fromXML is given the string variable, so the reply carries a single value
					' that becomes the name.
					oTranslator.fromXML(xmlString, VendorName)
					oTranslator = Nothing
				End If
				Return VendorName
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				VendorName = objVendor.GetVendorTradeName(VendorStamp, VendorID)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw
		End Try

		Return VendorName
	End Function

	''' <summary>
	''' Saves an audit and returns what the service or the manager sends back. An empty reply
	''' returns a blank InvAudit, not the argument.
	''' </summary>
	Public Function SaveInventoryAudit(ByVal invAudit As InvAudit) As InvAudit
		Dim objVendor As New InvAudit

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator
				Dim strXML As String = Nothing
				' The audit is serialized into strXML, which starts as Nothing and is filled by
				' toXML.
				oTranslator.toXML(invAudit, strXML)
				xmlString = ServiceInstance.VendorServices.SaveInventoryAudit(strXML)
				If Not xmlString = "" Then
					oTranslator.fromXML(xmlString, objVendor)
				End If
				oTranslator = Nothing

				Return objVendor
			Else
				'disconnected mode
				Dim objService As New VendorManager
				objVendor = objService.SaveInventoryAudit(invAudit)
				objService = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objVendor
	End Function

	''' <summary>
	''' Deletes an inventory audit and its occurrence link by the two ids. Nothing is returned on
	''' either path.
	''' </summary>
	Public Sub DeleteInvAudit(ByVal OccurenceID As Integer, ByVal InvAuditID As Integer)
		Try
			If IsOnLine Then
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator
				xmlString = ServiceInstance.VendorServices.DeleteInvAudit(OccurenceID, InvAuditID)
				If Not xmlString = "" Then
					Dim strXML As String = ""
					' The reply is read into a local string that goes out of scope immediately, so
					' its content does not reach the caller.
					oTranslator.fromXML(xmlString, strXML)
				End If
				oTranslator = Nothing

			Else
				Dim objService As New VendorManager
				objService.DeleteInvAudit(OccurenceID, InvAuditID)
				objService = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

	End Sub

	''' <summary>
	''' Saves a follow-up activity. Online, the result is a new instance filled from the reply, so
	''' the argument itself is not updated.
	''' </summary>
	Public Function SaveFollowupActivity(ByVal FollowupActivity As FollowupActivity) As FollowupActivity
		Dim objFollowupActivity As New FollowupActivity
		Try
			If IsOnLine Then
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator
				Dim strXML As String = Nothing
				oTranslator.toXML(FollowupActivity, strXML)
				xmlString = ServiceInstance.VendorServices.SaveFollowupActivity(strXML)
				If Not xmlString = "" Then
					' The reply fills objFollowupActivity; an empty reply returns the blank
					' instance created at the top.
					oTranslator.fromXML(xmlString, objFollowupActivity)
				End If
				oTranslator = Nothing

				Return objFollowupActivity
			Else
				Dim objVendor As New VendorManager
				objFollowupActivity = objVendor.SaveFollowupActivity(FollowupActivity)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objFollowupActivity

	End Function

	''' <summary>
	''' Saves an event relationship and returns a new instance built from the reply, or a blank one
	''' when the reply is empty.
	''' </summary>
	Public Function SaveEventRelationship(ByVal EventRelationship As EventRelationship) As EventRelationship
		Dim objRelationship As New EventRelationship

		Try
			If IsOnLine Then
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator
				Dim strXML As String = Nothing
				oTranslator.toXML(EventRelationship, strXML)
				xmlString = ServiceInstance.VendorServices.SaveEventRelationship(strXML)
				If Not xmlString = "" Then
					oTranslator.fromXML(xmlString, objRelationship)
				End If
				oTranslator = Nothing

				Return objRelationship
			Else
				Dim objVendor As New VendorManager
				objRelationship = objVendor.SaveEventRelationship(EventRelationship)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objRelationship
	End Function

	''' <summary>
	''' Shortcut for a top-level event: parent id 0 and ParentIsAnEvent False are passed to the
	''' general overload below.
	''' </summary>
	Public Function SaveOccurence(ByVal VE As VendorEvent) As Occurence
		Return SaveOccurence(VE, 0, False)
	End Function

	Public Function SaveOccurence(ByVal EorF As Occurence, ByVal ParentID As Integer, ByVal ParentIsAnEvent As Boolean) As Occurence
		' GetNewObjectOfSameType produces an empty object of the argument's concrete type, so the
		' reply is read into a VendorEvent or a FollowupActivity to match whatever was saved. It
		' also means EorF cannot be Nothing here.
		Dim objEvent As Occurence = EorF.GetNewObjectOfSameType

		Try
			If IsOnLine Then
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator

				Dim strXML As String = Nothing
				oTranslator.toXML(EorF, strXML)

				' EorF.IsEvent tells the service which kind of occurrence the XML describes,
				' alongside the parent id and the parent's kind.
				xmlString = ServiceInstance.VendorServices.SaveOccurence(strXML, ParentID, ParentIsAnEvent, EorF.IsEvent)
				If Not xmlString = "" Then
					oTranslator.fromXML(xmlString, objEvent)
				End If
				oTranslator = Nothing

				Return objEvent
			Else
				Dim objVendor As New VendorManager
				' Offline, the manager returns its own object, which replaces the empty one
				' prepared above.
				objEvent = objVendor.SaveOccurence(EorF, ParentID, ParentIsAnEvent)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objEvent
	End Function

	''' <summary>
	''' Saves the audit food instruments. Nothing is returned: the reply is read into a local
	''' InvAudit that is discarded when the method ends.
	''' </summary>
	Public Sub SaveInventoryAuditfis(ByVal FIs As InvAuditFis)
		Dim objInvAudit As New InvAudit
		Try
			If IsOnLine Then
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator

				Dim strXML As String = Nothing
				oTranslator.toXML(FIs, strXML)
				' The serialized collection is sent as one XML string.
				xmlString = ServiceInstance.VendorServices.SaveInventoryAuditfis(strXML)
				If Not xmlString = "" Then
					oTranslator.fromXML(xmlString, objInvAudit)
				End If
				oTranslator = Nothing

			Else
				Dim objVendor As New VendorManager
				objVendor.SaveInventoryAuditfis(FIs)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Returns the vendors that have inventory audits, as combo-box items, with the usual
	''' empty-reply handling.
	''' </summary>
	Public Function GetVendorsWithInvAudits() As VendorComboItems
		Dim ObjInvAudits As New VendorComboItems

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				xmlString = ServiceInstance.VendorServices.GetVendorsWithInvAudits()
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, ObjInvAudits)
					oTranslator = Nothing
				End If

				Return ObjInvAudits
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				ObjInvAudits = objVendor.GetVendorsWithInvAudits()
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return ObjInvAudits
	End Function

	''' <summary>
	''' Returns the vendor's audits as a plain string, not a collection. It is empty when the
	''' service reply is empty.
	''' </summary>
	Public Function GetVendorInvAudits(ByVal VendorID As String) As String
		Dim ObjInvAudits As String = ""

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				xmlString = ServiceInstance.VendorServices.GetVendorInvAudits(VendorID)
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, ObjInvAudits)
					oTranslator = Nothing
				End If

				Return ObjInvAudits
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				ObjInvAudits = objVendor.GetVendorInvAudits(VendorID)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return ObjInvAudits
	End Function

	''' <summary>
	''' Unlike its neighbours, this method starts from Nothing rather than a new collection, so an
	''' empty online reply returns Nothing.
	''' </summary>
	Public Function GetVendorInvAuditDates(ByVal VendorID As String) As InvAudits
		Dim ObjInvAudit As InvAudits = Nothing

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				Dim oTranslator As DataAccess.Translator

				xmlString = ServiceInstance.VendorServices.GetVendorInvAuditDates(VendorID)
				If Not xmlString = "" Then
					oTranslator = New DataAccess.Translator
					' fromXML is called with the variable that was declared as Nothing just above.
					oTranslator.fromXML(xmlString, ObjInvAudit)
					oTranslator = Nothing
				End If

				Return ObjInvAudit
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				ObjInvAudit = objVendor.GetVendorInvAuditDates(VendorID)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return ObjInvAudit
	End Function

#End Region

	''' <summary>
	''' Gets all corporate parents.
	''' </summary>
	Public Function GetCorporateParents() As CorporateParents

		' Loads all corporate parents. Online they are sorted ascending by Name after
		' deserialization; offline they keep the order VendorManager returns.
		Dim objCorporateParents As New CorporateParents

		Try

			If Me.IsOnLine Then
				Dim result As String = String.Empty

				' Call the service to load the data from the server and get the result as xml
				result = Me.ServiceInstance.VendorServices.GetCorporateParents

				' deserialize the xml that was returned
				If (result <> String.Empty) Then
					' FromXMLToObject is told the target type through the placeholder instance's
					' GetType. The sort that follows only runs when deserialization yields an
					' object.
					objCorporateParents = DirectCast(Common.Utilities.FromXMLToObject(result, objCorporateParents.GetType), CorporateParents)

					' sort in ascending order by name
					If Not objCorporateParents Is Nothing Then objCorporateParents.Sort("Name", DataAccess.SortDirection.Ascending)

				End If

			Else
				' get the corporate parents from LAN manager
				Dim oManager As New VendorManager
				' Offline, no sort is applied here.
				objCorporateParents = oManager.GetCorporateParents()
				oManager = Nothing
			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objCorporateParents

	End Function

	''' <summary>
	''' Looks up returned compliance-buy checks by a numeric serial number. An empty reply leaves
	''' the blank collection created here.
	''' </summary>
	Public Function GetReturnedComplianceBuyChecksBySerialNo(ByVal serialno As Integer) As ReturnedComplianceBuyChecks

		Dim objReturnedComplianceBuyChecks As New ReturnedComplianceBuyChecks

		Try

			If IsOnLine Then

				Dim result As String = String.Empty
				' Call the service to load the data from the server and get the result as xml
				result = ServiceInstance.VendorServices.GetReturnedComplianceBuyChecksBySerialNo(serialno)

				' deserialize the xml that was returned
				If (result <> String.Empty) Then
					' The placeholder instance only supplies the type. It is replaced by the
					' deserialized object.
					objReturnedComplianceBuyChecks = DirectCast(Common.Utilities.FromXMLToObject(result, objReturnedComplianceBuyChecks.GetType), ReturnedComplianceBuyChecks)
				End If

			Else
				' get the Returned Compliance BuyChecks from LAN manager
				Dim oManager As New VendorManager
				objReturnedComplianceBuyChecks = oManager.GetReturnedComplianceBuyChecksBySerialNo(serialno)
				oManager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objReturnedComplianceBuyChecks

	End Function

	''' <summary>
	''' Saves audit entries without returning anything. The reply is parsed into a local InvAudit
	''' and then dropped.
	''' </summary>
	Public Sub SaveInventoryAuditEntries(ByVal IAEs As InvAuditEntries)
		Dim objInvAudit As New InvAudit
		Try
			If IsOnLine Then
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator

				Dim strXML As String = ""
				' strXML starts empty and is filled by toXML before the call.
				oTranslator.toXML(IAEs, strXML)
				xmlString = ServiceInstance.VendorServices.SaveInventoryAuditEntries(strXML)
				If Not xmlString = "" Then
					oTranslator.fromXML(xmlString, objInvAudit)
					oTranslator = Nothing
				End If
			Else
				Dim objVendor As New VendorManager
				objVendor.SaveInventoryAuditEntries(IAEs)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Saves audit invoices. The online reply is read into the local string strInvoice, which is
	''' never returned.
	''' </summary>
	Public Sub SaveInventoryAuditInvoices(ByVal IAIs As InvAuditInvoices)
		Dim strInvoice As String = ""
		Try

			If IsOnLine Then

				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator

				Dim strXML As String = ""
				oTranslator.toXML(IAIs, strXML)
				xmlString = ServiceInstance.VendorServices.SaveInventoryAuditInvoices(strXML)
				If Not xmlString = "" Then
					oTranslator.fromXML(xmlString, strInvoice)
					oTranslator = Nothing
				End If

			Else

				Dim objVendor As New VendorManager
				objVendor.SaveInventoryAuditInvoices(IAIs)
				objVendor = Nothing

			End If

		Catch ex As Exception

			Throw ex

		End Try
	End Sub

	''' <summary>
	''' Returns an audit's invoices. An empty reply leaves the blank collection, and offline the
	''' manager's collection is returned.
	''' </summary>
	Public Function GetInventoryAuditInvoices(ByVal invAuditId As Integer) As InvAuditInvoices
		Dim objInvInvoices As New InvAuditInvoices

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				xmlString = ServiceInstance.VendorServices.GetInventoryAuditInvoices(invAuditId)
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, objInvInvoices)
					oTranslator = Nothing
				End If

				Return objInvInvoices
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				objInvInvoices = objVendor.GetInventoryAuditInvoices(invAuditId)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objInvInvoices
	End Function

	''' <summary>
	''' Sends the include and exclude lists for an audit. The method returns nothing, and the reply
	''' is read into a local InvAuditInvoices that is then dropped.
	''' </summary>
	Public Sub GetInvAudit_ChangeExcludeList(ByVal invAuditID As Integer, ByVal includeList As String, ByVal excludeList As String)
		Dim strInvoice As New InvAuditInvoices
		Try

			If IsOnLine Then

				Dim xmlString As String = String.Empty
				Dim oTranslator As DataAccess.Translator


				' Both lists are strings whose format is set by the service or the manager; this
				' code passes them through untouched.
				xmlString = ServiceInstance.VendorServices.GetInvAudit_ChangeExcludeList(invAuditID, includeList, excludeList)
				If Not xmlString = "" Then
					oTranslator = New DataAccess.Translator
					oTranslator.fromXML(xmlString, strInvoice)
					oTranslator = Nothing
				End If

			Else

				Dim objVendor As New VendorManager
				objVendor.GetInvAudit_ChangeExcludeList(invAuditID, includeList, excludeList)
				objVendor = Nothing

			End If

		Catch ex As Exception

			Throw ex

		End Try

	End Sub

	''' <summary>
	''' Returns the high-risk criteria collection, blank when the online reply is empty.
	''' </summary>
	Public Function GetHighRiskCriterias() As HighRiskCriterias

		Dim objHighRiskCriterias As New HighRiskCriterias

		Try

			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				xmlString = ServiceInstance.VendorServices.GetHighRiskCriterias()
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, objHighRiskCriterias)
					oTranslator = Nothing
				End If

				Return objHighRiskCriterias
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				objHighRiskCriterias = objVendor.GetHighRiskCriterias()
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objHighRiskCriterias

	End Function

	''' <summary>
	''' Gets a dataset containing a list of fiscal years.
	''' </summary>
	''' <remarks></remarks>
	Public Function GetHighRiskFiscalYears() As DataSet
		' Returns the fiscal years for high-risk analysis. An empty reply yields a DataSet with no
		' tables, not Nothing.
		Dim objFiscalYears As New DataSet
		Dim strFiscalYears As String = String.Empty

		Try

			'-----------------------------------------------------------
			' if online, get data from central site
			'-----------------------------------------------------------
			If Me.IsOnLine Then
				' call the service to get the data as xml
				strFiscalYears = ServiceInstance.VendorServices().GetHighRiskFiscalYears()

				' Skips parsing entirely on an empty reply, so the error check only runs on
				' non-empty text.
				If strFiscalYears <> String.Empty Then
					' create new instance of the translator class
					Dim objTransaltor As New DataSetTranslator
					' check the XML
					objTransaltor.CheckForException(strFiscalYears)
					' load the XML into the data set
					Dim sr As New StringReader(strFiscalYears)
					objFiscalYears.ReadXml(sr)
					' ReadXml marks every loaded row as Added. AcceptChanges resets them to
					' Unchanged, so a later GetChanges or save does not treat the fetched rows as
					' new inserts.
					objFiscalYears.AcceptChanges()
					objTransaltor = Nothing
				End If

				' return The data set
				Return objFiscalYears

				'----------------------------------------------------
				' else - not online - get data from local db
				'----------------------------------------------------
			Else

				' Offline, the manager's dataset is returned as delivered, without an
				' AcceptChanges call here.
				Dim objManager As New VendorManager
				' call the data access layer to return the data set
				objFiscalYears = objManager.GetHighRiskFiscalYears()
				' dispose the data access layer object
				objManager = Nothing
				' return dataset
				Return objFiscalYears
			End If


		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Loads the stored high-risk results for one fiscal year into the typed
	''' dsVendorHighRiskResults.
	''' </summary>
	Public Function GetSavedHighRiskValues(ByVal fiscalYear As String) As dsVendorHighRiskResults

		Dim objDataSet As New dsVendorHighRiskResults
		Dim strDataSetAsXml As String = String.Empty

		Try

			If Me.IsOnLine Then

				strDataSetAsXml = ServiceInstance.VendorServices().GetSavedHighRiskValues(fiscalYear)

				If strDataSetAsXml <> String.Empty Then

					' create new instance of the translator class
					Dim objTransaltor As New DataSetTranslator
					' check the XML
					objTransaltor.CheckForException(strDataSetAsXml)
					' load the XML into the data set
					Dim sr As New StringReader(strDataSetAsXml)
					objDataSet.ReadXml(sr)
					' Marks the loaded rows as Unchanged so they read as stored data rather than
					' pending additions.
					objDataSet.AcceptChanges()
					objTransaltor = Nothing
				End If

				Return objDataSet

			Else

				Dim objVendor As New VendorManager
				objDataSet = objVendor.GetSavedHighRiskValues(fiscalYear)
				objVendor = Nothing

				Return objDataSet
			End If

		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Returns the criteria used for a fiscal year. An empty reply gives an empty untyped DataSet.
	''' </summary>
	Public Function GetHighRiskFiscalYearCriteria(ByVal fiscalYear As String) As DataSet
		Dim objdsCriteria As New DataSet
		Dim strCriteria As String = String.Empty

		Try

			If Me.IsOnLine Then

				' call the service to get the data as xml
				strCriteria = ServiceInstance.VendorServices().GetHighRiskFiscalYearCriteria(fiscalYear)

				If Not strCriteria = String.Empty Then
					Dim objTransaltor As New DataSetTranslator
					objTransaltor.CheckForException(strCriteria)
					Dim sr As New StringReader(strCriteria)
					objdsCriteria.ReadXml(sr)
					' After loading, AcceptChanges makes the rows Unchanged, as in the other
					' fiscal-year readers.
					objdsCriteria.AcceptChanges()
					objTransaltor = Nothing
				End If

				Return objdsCriteria

			Else

				Dim objManager As New VendorManager
				objdsCriteria = objManager.GetHighRiskFiscalYearCriteria(fiscalYear)
				objManager = Nothing
				Return objdsCriteria
			End If


		Catch ex As Exception
			Throw ex
		End Try
	End Function

	''' <summary>
	''' Returns data for a vendor investigation in a fiscal year, with the table layout inferred
	''' from the service XML.
	''' </summary>
	Public Function GetTipVendorInvestigation(ByVal vendorID As String, ByVal fiscalYear As String) As DataSet

		Dim objdsVendors As New DataSet
		Dim strVendors As String = String.Empty

		Try


			If Me.IsOnLine Then
				' call the service to get the data as xml
				strVendors = ServiceInstance.VendorServices().GetTipVendorInvestigation(vendorID, fiscalYear)

				If strVendors <> String.Empty Then
					' create new instance of the translator class
					Dim objTransaltor As New DataSetTranslator
					' check the XML
					objTransaltor.CheckForException(strVendors)
					' load the XML into the data set
					Dim sr As New StringReader(strVendors)
					objdsVendors.ReadXml(sr)
					' Clears the Added state that ReadXml gives each row.
					objdsVendors.AcceptChanges()
					objTransaltor = Nothing
				End If

				Return objdsVendors

			Else

				Dim objManager As New VendorManager
				objdsVendors = objManager.GetTipVendorInvestigation(vendorID, fiscalYear)
				objManager = Nothing
				Return objdsVendors

			End If

		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Loads the analysis criteria for a fiscal year into an untyped DataSet, or returns the
	''' manager's dataset offline.
	''' </summary>
	Public Function GetTipAnalysisCriteria(ByVal fiscalYear As String) As DataSet

		Dim objdsCriteria As New DataSet
		Dim strCriteria As String = String.Empty

		Try

			If Me.IsOnLine Then
				' call the service to get the data as xml
				strCriteria = ServiceInstance.VendorServices().GetTipAnalysisCriteria(fiscalYear)

				If strCriteria <> String.Empty Then
					' create new instance of the translator class
					Dim objTransaltor As New DataSetTranslator
					' check the XML
					objTransaltor.CheckForException(strCriteria)
					' load the XML into the data set
					Dim sr As New StringReader(strCriteria)
					objdsCriteria.ReadXml(sr)
					' Rows are accepted so the set starts with no pending changes.
					objdsCriteria.AcceptChanges()
					objTransaltor = Nothing
				End If

				Return objdsCriteria

			Else

				Dim objManager As New VendorManager
				objdsCriteria = objManager.GetTipAnalysisCriteria(fiscalYear)
				objManager = Nothing
				Return objdsCriteria

			End If

		Catch ex As Exception
			Throw ex
		End Try
	End Function

	''' <summary>
	''' Returns the closing follow-up activities, blank when the online reply is empty.
	''' </summary>
	Public Function GetClosingFollowupActivity() As ClosingFollowupActivitys
		Dim objClosingFollowupActivity As New ClosingFollowupActivitys
		Try

			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				xmlString = ServiceInstance.VendorServices.GetClosingFollowupActivity()
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, objClosingFollowupActivity)
					oTranslator = Nothing
				End If

				Return objClosingFollowupActivity
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				objClosingFollowupActivity = objVendor.GetClosingFollowupActivity()
				objVendor = Nothing
			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objClosingFollowupActivity
	End Function

	''' <summary>
	''' Starts from Nothing, so an empty online reply makes the method return Nothing instead of an
	''' empty collection.
	''' </summary>
	Public Function SaveHighRiskCriterias(ByVal objHighRiskCriterias As HighRiskCriterias) As HighRiskCriterias
		Dim objResultHighRiskCriterias As HighRiskCriterias = Nothing

		Try
			If IsOnLine Then
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator
				Dim strHighRiskCriterias As String = ""
				' The criteria are serialized into strHighRiskCriterias before the service call.
				oTranslator.toXML(objHighRiskCriterias, strHighRiskCriterias)
				xmlString = ServiceInstance.VendorServices.SaveHighRiskCriterias(strHighRiskCriterias)
				If Not xmlString = "" Then
					oTranslator.fromXML(xmlString, objResultHighRiskCriterias)
					oTranslator = Nothing
				End If
			Else
				Dim objService As New VendorManager
				objResultHighRiskCriterias = objService.SaveHighRiskCriterias(objHighRiskCriterias)
				objService = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objResultHighRiskCriterias

	End Function

	''' <summary>
	''' Same shape as SaveHighRiskCriterias: an empty reply returns Nothing, and offline the
	''' manager's result is returned.
	''' </summary>
	Public Function SaveHighRiskCriteriaVendorManualSets(ByVal objHighRiskCriteriaVendorManualSets As HighRiskCriteriaVendorManualSets) As HighRiskCriteriaVendorManualSets
		Dim objResultHighRiskCriteriaVendorManualSets As HighRiskCriteriaVendorManualSets = Nothing

		Try
			If IsOnLine Then
				Dim xmlString As String = String.Empty
				Dim oTranslator As New DataAccess.Translator
				Dim strHighRiskCriteriaVendorManualSets As String = ""
				oTranslator.toXML(objHighRiskCriteriaVendorManualSets, strHighRiskCriteriaVendorManualSets)
				xmlString = ServiceInstance.VendorServices.SaveHighRiskCriteriaVendorManualSets(strHighRiskCriteriaVendorManualSets)
				If Not xmlString = "" Then
					oTranslator.fromXML(xmlString, objResultHighRiskCriteriaVendorManualSets)
					oTranslator = Nothing
				End If
			Else
				Dim objService As New VendorManager
				objResultHighRiskCriteriaVendorManualSets = objService.SaveHighRiskCriteriaVendorManualSets(objHighRiskCriteriaVendorManualSets)
				objService = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objResultHighRiskCriteriaVendorManualSets
	End Function

	''' <summary>
	''' The string argument is passed as is to select which manual criteria sets are loaded. An
	''' empty reply returns the blank collection.
	''' </summary>
	Public Function GetHighRiskCriteriaVendorManualSets(ByVal sManualCrits As String) As HighRiskCriteriaVendorManualSets
		Dim objHighRiskCriteriaVendorManualSets As New HighRiskCriteriaVendorManualSets

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				xmlString = ServiceInstance.VendorServices.GetHighRiskCriteriaVendorManualSets(sManualCrits)
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, objHighRiskCriteriaVendorManualSets)
					oTranslator = Nothing
				End If

				Return objHighRiskCriteriaVendorManualSets
			Else
				'disconnected mode
				Dim objVendor As New VendorManager
				objHighRiskCriteriaVendorManualSets = objVendor.GetHighRiskCriteriaVendorManualSets(sManualCrits)
				objVendor = Nothing
			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objHighRiskCriteriaVendorManualSets
	End Function

	''' <summary>
	''' Get a collection of ids and names for all vendors
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetAllVendorNames() As VendorNames

		' Has no IsOnLine test, so it always calls the service. An empty reply returns the blank
		' VendorNames collection.
		Dim objVendorNames As New VendorNames

		Try
			Dim xmlString As String = String.Empty
			Dim oTranslator As Translator

			'connected mode
			xmlString = ServiceInstance.VendorServices.GetAllVendorNames()
			If Not xmlString = "" Then
				oTranslator = New DataAccess.Translator
				oTranslator.fromXML(xmlString, objVendorNames)
				oTranslator = Nothing
			End If

		Catch ex As Exception
			Throw ex
		End Try

		Return objVendorNames

	End Function

	''' <summary>
	''' Gets the high risk values back from lan.
	''' </summary>
	''' <param name="startDate">The start date.</param>
	''' <param name="endDate">The end date.</param>
	''' <param name="tests">The tests.</param>
	''' <returns></returns>
	Public Function GetHighRiskValues(ByVal startDate As Date, ByVal endDate As Date, ByVal tests As String) As dsVendorHighRiskResults

		' Runs the high-risk tests for a date range. The tests string is passed through and its
		' format is defined by the service or the manager.
		Dim objDS As New dsVendorHighRiskResults

		Try

			If IsOnLine Then

				' create new instance of the translator class
				Dim objTransaltor As New DataSetTranslator

				' call service to get data in XML format
				Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetHighRiskValues(startDate, endDate, tests)

				' check the XML
				objTransaltor.CheckForException(strDataSetAsXml)

				' load the XML into the data set
				Dim oStringReader As StringReader = New StringReader(strDataSetAsXml)
				objDS.ReadXml(oStringReader)
				' Resets row states to Unchanged after loading.
				objDS.AcceptChanges()

				' return The data set
				Return objDS

			Else

				Dim oManager As New VendorManager
				objDS = oManager.GetHighRiskValues(startDate, endDate, tests)
				oManager = Nothing
			End If

		Catch ex As Exception
			' A bare Throw is used here.
			Throw
		End Try

		Return objDS

	End Function

	''' <summary>
	''' Gets the peer group assessment options.
	''' </summary>
	''' <param name="PeerGroup">The peer group.</param>
	''' <returns></returns>
	Public Function GetPeerGroupAssessmentOptions(ByVal PeerGroup As Integer) As dsPeerGroupOptions

		' Has no Try block. Returns the typed dsPeerGroupOptions for one peer group from the
		' service or the manager.
		Dim objDS As New dsPeerGroupOptions

		If IsOnLine Then

			' create new instance of the translator class
			Dim objTransaltor As New DataSetTranslator

			' call service to get data in XML format
			Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetPeerGroupAssessmentOptions(PeerGroup)

			' check the XML
			objTransaltor.CheckForException(strDataSetAsXml)

			' load the XML into the data set
			Dim oStringReader As StringReader = New StringReader(strDataSetAsXml)
			objDS.ReadXml(oStringReader)
			' AcceptChanges leaves the options as an unmodified baseline, so later edits are the
			' only pending changes.
			objDS.AcceptChanges()

			' return The data set
			Return objDS

		Else

			Dim oManager As New VendorManager
			objDS = oManager.GetPeerGroupAssessmentOptions(PeerGroup)
			oManager = Nothing
		End If

		Return objDS

	End Function

	''' <summary>
	''' Saves the peer group assessment options.
	''' </summary>
	''' <param name="PeerGroupOptionsDS">The peer group options DS.</param>
	''' <returns></returns>
	Public Function SavePeerGroupAssessmentOptions(ByVal PeerGroupOptionsDS As dsPeerGroupOptions) As dsPeerGroupOptions

		' Has no Try block. Online it sends an untyped copy of the options and parses the reply
		' into a fresh typed set; offline the manager's result is returned.
		If IsOnLine Then
			' Create new instance of the data set translator
			Dim objTranslator As New DataSetTranslator

			Dim ds As New DataSet
			' Merge copies the typed rows and their row states into a plain DataSet for the
			' service call.
			ds.Merge(PeerGroupOptionsDS)

			' Call the service to save the data and get the result as xml
			Dim strResult As String = ServiceInstance.VendorServices.SavePeerGroupAssessmentOptions(ds)

			' check for exceptions
			objTranslator.CheckForException(strResult)

			' load the result xml into the return dataset
			Dim objReturn = New dsPeerGroupOptions
			Dim sr As New StringReader(strResult)
			objReturn.ReadXml(sr)

			' The reloaded rows are marked Unchanged so the returned set has no pending edits.
			objReturn.AcceptChanges()

			Return objReturn

		Else

			Dim oManager As New VendorManager
			Dim objResult As dsPeerGroupOptions = oManager.SavePeerGroupAssessmentOptions(PeerGroupOptionsDS)
			oManager = Nothing
			Return objResult
		End If

	End Function

	''' <summary>
	''' Gets the peer group match.
	''' </summary>
	''' <param name="Vendor">The vendor.</param>
	Public Function GetPeerGroupMatchingPercentage(ByVal Vendor As Vendor_App) As DataSet

		' Asks the service or the manager how the vendor matches the peer groups. Online, the
		' vendor is serialized to XML, and the result's schema is inferred from the reply.
		Dim objDS As New DataSet

		Dim oTranslator As New Translator
		If IsOnLine Then

			Dim strVendor As String = ""
			' The Translator created before the branch is used only on the online path, to
			' serialize the vendor.
			oTranslator.toXML(Vendor, strVendor)

			' Call the service to save the data and get the result as xml
			Dim strDS As String = ServiceInstance.VendorServices.GetPeerGroupMatchingPercentage(strVendor)

			' Instantiate data set translator and check the xml
			Dim objTranslator As New DataSetTranslator
			objTranslator.CheckForException(strDS)

			' Load the result xml into the return dataset
			Dim sr As New StringReader(strDS)
			objDS.ReadXml(sr)
			' Loaded rows are accepted so the returned set starts clean.
			objDS.AcceptChanges()

			' return the data set
			Return objDS

		Else

			Dim manager As New VendorManager
			objDS = manager.GetPeerGroupMatchingPercentage(Vendor)
			manager = Nothing

		End If

		Return objDS

	End Function

	''' <summary>
	''' Calls the stored procedure which reassess the all vendor's peer groups
	''' </summary>
	''' <returns></returns>
	Public Function ReassessPeerGroups() As dsPeerGroupReassessment

		' Asks for a reassessment of peer groups. Online, the service result goes straight into
		' FromXMLToObject using the typed dataset's type, with no separate error check.
		Dim objPeerGroupReassessmentDS As New dsPeerGroupReassessment
		If IsOnLine Then

			objPeerGroupReassessmentDS = DirectCast(Common.Utilities.FromXMLToObject(ServiceInstance.VendorServices.ReassessPeerGroups, objPeerGroupReassessmentDS.GetType), dsPeerGroupReassessment)

		Else
			Dim objManager As New VendorManager
			' Offline, the manager's dataset replaces the placeholder created above.
			objPeerGroupReassessmentDS = objManager.ReassessPeerGroups()
			objManager = Nothing
		End If

		Return objPeerGroupReassessmentDS

	End Function

	''' <summary>
	''' Saves all vendor peer group re-assessments.
	''' </summary>
	''' <param name="EffectiveDate">The effective date.</param>
	''' <param name="Reassesments">The reassesments.</param>
	''' <remarks></remarks>
	Public Sub SavePeerGroupReassessments(ByVal EffectiveDate As Date, ByVal Reassesments As dsPeerGroupReassessment)

		' Saves the reassessment rows with an effective date. Nothing is returned; online, the
		' only outcome checked is the error check on the reply.
		Dim objTranslator As New DataSetTranslator

		Try

			If IsOnLine Then

				Dim strResult As String = String.Empty
				Dim strPeerGroupReassessments As String = Nothing
				' DataSetTranslator serializes the typed dataset into strPeerGroupReassessments
				' before the call.
				objTranslator.toXML(Reassesments, strPeerGroupReassessments)

				strResult = ServiceInstance.VendorServices.SavePeerGroupReassessments(EffectiveDate, strPeerGroupReassessments)
				objTranslator.CheckForException(strResult)

			Else

				Dim objService As New VendorManager
				objService.SavePeerGroupReassessments(EffectiveDate, Reassesments)
				objService = Nothing

			End If

		Catch ex As Exception
			Throw ex
		Finally
			objTranslator = Nothing
		End Try

	End Sub

	''' <summary>
	''' Sends imported records to be reassessed and returns the result shaped as
	''' dsPeerGroupReassessment. Online, the reply is merged table by table into the typed set.
	''' </summary>
	Public Function ReassessImportedPeerGroups(ByVal ImportedRecords As DataSet) As dsPeerGroupReassessment

		Dim objPeerGroupReassessmentDS As New dsPeerGroupReassessment

		If IsOnLine Then

			Dim strXml As String = String.Empty
			Dim objTranslator As New DataSetTranslator

			' The imported DataSet is turned into XML so it can be sent as a string.
			objTranslator.toXML(ImportedRecords, strXml)
			Dim result As String = ServiceInstance.VendorServices.ReassessImportedPeerGroups(strXml)
			objTranslator.CheckForException(result)
			objTranslator = Nothing
			Dim sr As New StringReader(result)
			Dim oResultDataSet As New DataSet
			oResultDataSet.ReadXml(sr)
			' Tables are matched by position, not name. Example: if the typed set has 2 tables and
			' the reply has 3, reply tables 0 and 1 are merged into typed tables 0 and 1, and
			' reply table 2 is copied in as a new table.
			For tableCount As Integer = 0 To oResultDataSet.Tables.Count - 1
				If (objPeerGroupReassessmentDS.Tables.Count - 1 < tableCount) Then
					objPeerGroupReassessmentDS.Tables.Add(oResultDataSet.Tables(tableCount).Copy())
				Else
					objPeerGroupReassessmentDS.Tables(tableCount).Merge(oResultDataSet.Tables(tableCount))
				End If
			Next
			' Makes every merged or copied row Unchanged before the set is returned.
			objPeerGroupReassessmentDS.AcceptChanges()

			Return objPeerGroupReassessmentDS

		Else

			Dim manager As New VendorManager
			objPeerGroupReassessmentDS = manager.ReassessImportedPeerGroups(ImportedRecords)
			manager = Nothing

		End If

		Return objPeerGroupReassessmentDS

	End Function

	''' <summary>
	''' Returns all events of a vendor. Offline, a second argument of Nothing is passed to the
	''' manager's GetVendorEvents.
	''' </summary>
	Public Function GetVendorEvents(ByVal VendorId As String) As VendorEvents
		Dim objVendor As New VendorEvents

		Try
			If IsOnLine Then
				'connected mode
				Dim xmlString As String = String.Empty
				xmlString = ServiceInstance.VendorServices.GetVendorEvents(VendorId)
				If Not xmlString = "" Then
					Dim oTranslator As New DataAccess.Translator
					oTranslator.fromXML(xmlString, objVendor)
					oTranslator = Nothing
				End If

				Return objVendor
			Else
				'disconnected mode
				Dim objService As New VendorManager
				objVendor = objService.GetVendorEvents(VendorId, Nothing)
				objService = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objVendor
	End Function

#Region "User Signature Methods"

	''' <summary>
	''' Saves the user signature.
	''' </summary>
	''' <param name="signature">The signature.</param>
	Public Function SaveUserSignature(ByVal signature As UserSignature) As UserSignature
		' Stores a signature image and its hash, then stamps audit fields on the caller's object
		' locally and returns that same object.
		Dim ds As DataSetTranslator = Nothing
		Dim oTranslator As DataAccess.Translator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim sXml As String = Nothing
		Dim userId As String = Nothing

		Try

			' Picks the acting user: ModifyUserId if set, otherwise CreateUserId, otherwise the
			' signature's own UserId. Example: with CreateUserId "u1" and ModifyUserId empty, "u1"
			' is chosen.
			If signature.ModifyUserId IsNot Nothing AndAlso signature.ModifyUserId.Length > 0 Then
				userId = signature.ModifyUserId
			ElseIf signature.CreateUserId IsNot Nothing AndAlso signature.CreateUserId.Length > 0 Then
				userId = signature.CreateUserId
			Else
				userId = signature.UserId
			End If

			If Me.IsOnLine Then
				'call data access to save info in the database
				sXml = ServiceInstance.VendorServices.SaveUserSignature(signature.UserId, signature.SignatureData, signature.SignatureHash, userId)
				ds = New DataSetTranslator
				ds.CheckForException(sXml)
			Else
				oVendorManager = New VendorManager
				oVendorManager.SaveUserSignature(signature.UserId, signature.SignatureData, signature.SignatureHash, userId)
			End If

			' A signature with no CreateUserId is treated as new and gets the creation stamp;
			' otherwise the modification stamp is set. Both use the client clock. Example: with
			' CreateUserId "u1", ModifyUserId becomes "u1" and ModifyDate becomes Now.
			If signature.CreateUserId Is Nothing OrElse signature.CreateUserId.Length = 0 Then
				'new record
				signature.CreateUserId = userId
				signature.CreateDate = Now
			Else
				signature.ModifyUserId = userId
				signature.ModifyDate = Now
			End If

			Return signature

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			ds = Nothing
			oVendorManager = Nothing
		End Try

	End Function

	''' <summary>
	''' Gets the user signature.
	''' </summary>
	''' <param name="pUserID">The userID.</param>
	''' <returns></returns>
	Public Function GetUserSignature(ByVal pUserID As String) As UserSignature
		' Returns the first signature found for the id, or Nothing when there is none.
		Dim oUserSignatures As UserSignatures = Nothing

		Try
			' Goes through the overload that loads image data, so the returned signature includes
			' its image.
			oUserSignatures = Me.GetUserSignatures(pUserID)

			If Not oUserSignatures Is Nothing AndAlso oUserSignatures.Count > 0 Then
				Return oUserSignatures.Item(0)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oUserSignatures = Nothing
		End Try

		Return Nothing

	End Function

	''' <summary>
	''' Gets the user signatures.
	''' </summary>
	''' <param name="pUserIDs">The user IDs.</param>
	''' <returns></returns>
	Public Function GetUserSignatures(ByVal pUserIDs As String) As UserSignatures
		' Builds a UserSignatures collection from the DataSet overload, creating one UserSignature
		' per row.
		Dim oDataSet As DataSet = Nothing
		Dim oResults As UserSignatures = Nothing

		Try
			' Passes True to request image data.
			oDataSet = Me.GetUserSignatures(pUserIDs, True)

			' The table is looked up by the UserSignature type name. If it is missing, the method
			' returns Nothing, not an empty collection.
			If Not oDataSet Is Nothing AndAlso oDataSet.Tables.Contains(GetType(UserSignature).Name) Then
				oResults = New UserSignatures
				For Each row As DataRow In oDataSet.Tables(GetType(UserSignature).Name).Rows
					oResults.Add(New UserSignature(row))
				Next
			End If

			Return oResults

		Catch ex As Exception
			Throw ex
		Finally
			If Not oDataSet Is Nothing Then
				' The DataSet is disposed after each row has been turned into an object.
				oDataSet.Dispose()
				oDataSet = Nothing
			End If
		End Try

	End Function

	''' <summary>
	''' Gets the user signatures.
	''' </summary>
	''' <param name="pUserIDs">The user IDs.</param>
	''' <returns></returns>
	Public Function GetUserSignatures(ByVal pUserIDs As String, ByVal pLoadImageData As Object) As DataSet
		' Returns the raw signature rows as a DataSet. pLoadImageData is an Object and is
		' forwarded unchanged.
		Dim oTranslator As DataAccess.Translator = Nothing
		Dim ds As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResultDS As DataSet = Nothing
		Dim sXml As String = Nothing

		Try

			If Me.IsOnLine Then
				'call data access to load info in the database
				sXml = Me.ServiceInstance.VendorServices.GetUserSignature(pUserIDs, pLoadImageData)
				ds = New DataSetTranslator
				ds.CheckForException(sXml)

				' The result DataSet is named after the collection type, and the next line
				' prepares its table schema from the field mappings.
				oResultDS = New DataSet(GetType(UserSignatures).Name)
				' SyncWithFieldMapping builds the UserSignature table so the columns have the
				' mapped types before any XML is read.
				DBUtil.SyncWithFieldMapping(oResultDS, GetType(UserSignature).Name, UserSignatureMapping.GetMappings)

				Using oStringReader As New StringReader(sXml)
					' IgnoreSchema discards any inline schema in the reply and loads the data into
					' the table prepared above.
					oResultDS.ReadXml(oStringReader, System.Data.XmlReadMode.IgnoreSchema)
				End Using
			Else
				oVendorManager = New VendorManager
				' Offline, the manager receives an extra Nothing argument and supplies its own
				' DataSet.
				oResultDS = oVendorManager.GetUserSignature(pUserIDs, pLoadImageData, Nothing)
			End If

			Return oResultDS

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			ds = Nothing
			oVendorManager = Nothing
		End Try

	End Function

	''' <summary>
	''' Gets the has signature user Ids.
	''' </summary>
	''' <returns></returns>
	''' <remarks></remarks>
	Public Function GetHasSignatureUserIDs() As String

		' Has no offline branch. Returns the service reply as it stands, with no XML parsing.
		Dim result As String = String.Empty

		Try

			Dim xmlString As String = String.Empty

			' Call the service to load the data from the server
			xmlString = ServiceInstance.VendorServices.GetHasSignatureUserIDs()
			result = xmlString

		Catch ex As Exception
			Throw ex
		End Try

		Return result

	End Function

#End Region

	''' <summary>
	''' Has no offline branch. The communication is serialized, sent, and the reply is read into a
	''' new VendorCommunication, which is returned.
	''' </summary>
	Public Function SaveVendorCommunication(ByVal communication As VendorCommunication) As VendorCommunication
		Dim ResultVendorCommunication As VendorCommunication = Nothing
		Dim objBO As New VendorCommunication
		Dim oTranslator As New DataAccess.Translator
		Try
			Dim strXML As String = String.Empty
			oTranslator.toXML(communication, strXML)
			strXML = ServiceInstance.VendorServices().SaveVendorCommunication(strXML)
			' A fresh translator is created for reading the reply, and the one used for
			' serialization is dropped.
			oTranslator = New DataAccess.Translator
			oTranslator.fromXML(strXML, objBO)
			oTranslator = Nothing
			ResultVendorCommunication = objBO
		Catch ex As Exception
			Throw ex
		End Try
		Return ResultVendorCommunication
	End Function

	''' <summary>
	''' Online, the service already returns a DataSet, so it is returned directly. Offline, the
	''' manager's dataset is returned after End Try.
	''' </summary>
	Public Function GetEventsandActivities(ByVal pVendorID As String, ByVal pEvents As String, ByVal pActivities As String, ByVal pStartDate As DateTime, ByVal pEndDate As DateTime) As DataSet
		Dim oResultDS As DataSet = Nothing

		Try
			If Me.IsOnLine Then
				Return Me.ServiceInstance.VendorServices.GetEventsandActivities(pVendorID, pEvents, pActivities, pStartDate, pEndDate)
			Else
				Dim oVendorManager As New VendorManager
				oResultDS = oVendorManager.GetEventsandActivities(pVendorID, pEvents, pActivities, pStartDate, pEndDate)
				oVendorManager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return oResultDS

	End Function

	''' <summary>
	''' Moves a follow-up from one parent to another. Both parents are given with a flag saying
	''' whether each is an event. Has no Try block and returns nothing.
	''' </summary>
	Public Sub MoveFollowup(ByVal ChildFollowupID As Integer, ByVal NewParentID As Integer, ByVal NewParentIsAnEvent As Boolean, ByVal OldParentID As Integer, ByVal OldParentIsAnEvent As Boolean)
		If IsOnLine Then

			Dim result As String = ""
			Dim resultXML As String

			'Connected Mode
			resultXML = Me.ServiceInstance.VendorServices.MoveFollowup(ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent)
			Dim oTrans As New DRALENIA.BPDS.DataAccess.Translator
			If resultXML <> "" Then
				' The reply is read into a local string that is not used afterwards.
				oTrans.fromXML(resultXML, result)
			End If
		Else
			'Not connected Mode
			Dim oManager As New VendorManager
			oManager.MoveFollowup(ChildFollowupID, NewParentID, NewParentIsAnEvent, OldParentID, OldParentIsAnEvent)
		End If
	End Sub

	''' <summary>
	''' Passes the tab id to the service or the manager and returns the DataSet each produces, with
	''' no parsing here.
	''' </summary>
	Public Function GetSubTabEventsFollowups(ByVal pTabID As Integer) As DataSet

		Dim oResultDS As DataSet = Nothing

		Try

			If Me.IsOnLine Then
				Return Me.ServiceInstance.VendorServices.GetSubTabEventsFollowups(pTabID)
			Else
				Dim oManager As New VendorManager
				oResultDS = oManager.GetSubTabEventsFollowups(pTabID)
				oManager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return oResultDS

	End Function

	''' <summary>
	''' Returns the event-log sub-tab definitions as delivered by either path.
	''' </summary>
	Public Function GetEventLogSubTabs() As DataSet

		Dim oResultDS As DataSet = Nothing

		Try

			If Me.IsOnLine Then
				Return Me.ServiceInstance.VendorServices.GetEventLogSubTabs
			Else
				Dim oManager As New VendorManager
				oResultDS = oManager.GetEventLogSubTabs
				oManager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return oResultDS

	End Function

	''' <summary>
	''' Returns every event and follow-up except those of the excluded tab id, as delivered.
	''' </summary>
	Public Function GetAllEventsFollowups(ByVal pExcludeTabID As Integer) As DataSet

		Dim oResultDS As DataSet = Nothing

		Try

			If Me.IsOnLine Then
				Return Me.ServiceInstance.VendorServices.GetAllEventsFollowups(pExcludeTabID)
			Else
				Dim oManager As New VendorManager
				oResultDS = oManager.GetAllEventsFollowups(pExcludeTabID)
				oManager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return oResultDS

	End Function

#Region " Event SNAP "

	''' <summary>
	''' Loads SNAP details for a vendor event. The result is held as Object and narrowed to
	''' VendorEventSNAP when returned.
	''' </summary>
	Public Function GetVendorEventSNAP(ByVal pVendorSNAPId As Integer) As VendorEventSNAP
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oResultBO As Object = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim strBO As String = Nothing
		Dim oDataAccessTranslator As DataAccess.Translator = Nothing

		Try
			If Me.IsOnLine Then
				strBO = Me.ServiceInstance.VendorServices().GetVendorEventSNAP(pVendorSNAPId)
				oTranslator = New DataSetTranslator
				' The reply is checked for an error before it is deserialized.
				oTranslator.CheckForException(strBO)
				oDataAccessTranslator = New DataAccess.Translator
				oResultBO = New VendorEventSNAP
				' Reads the reply into a new VendorEventSNAP held through the Object variable.
				oDataAccessTranslator.fromXML(strBO, oResultBO)

			Else
				oVendorManager = New VendorManager
				oResultBO = oVendorManager.GetVendorEventSNAP(pVendorSNAPId)
				oVendorManager = Nothing
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oDataAccessTranslator = Nothing
			oVendorManager = Nothing
			strBO = Nothing
		End Try

		Return oResultBO
	End Function

	''' <summary>
	''' Saves an event and its SNAP details in one call. Online, the reply is read back into the
	''' caller's VendorEvent, so that argument is updated in place.
	''' </summary>
	Public Sub SaveVendorEventSNAP(ByVal VendorEvent As VendorEvent, ByVal VendorEventSNAP As VendorEventSNAP)
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim strResult As String = Nothing
		Dim oDataAccessTranslator As DataAccess.Translator = Nothing
		Dim strEvent As String = Nothing
		Dim strSNAP As String = Nothing

		Try
			If Me.IsOnLine Then
				oDataAccessTranslator = New DataAccess.Translator
				oDataAccessTranslator.toXML(VendorEvent, strEvent)
				' Both objects are serialized separately and sent as two strings.
				oDataAccessTranslator.toXML(VendorEventSNAP, strSNAP)

				strResult = Me.ServiceInstance.VendorServices().SaveVendorEventSNAP(strEvent, strSNAP)
				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(strResult)
				' Overwrites fields of the VendorEvent the caller passed with the values the
				' service returned.
				oDataAccessTranslator.fromXML(strResult, VendorEvent)
			Else
				oVendorManager = New VendorManager
				oVendorManager.SaveVendorEventSNAP(VendorEvent, VendorEventSNAP)
				oVendorManager = Nothing
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oDataAccessTranslator = Nothing
			oVendorManager = Nothing
			strResult = Nothing
			strEvent = Nothing
			strSNAP = Nothing
		End Try
	End Sub

#End Region

	''' <summary>
	''' Finds vendors by id or stamp number. Either filter may be omitted, and both are forwarded
	''' unchanged.
	''' </summary>
	Public Function VendorQuickSearch(Optional ByVal pVendorID As String = Nothing, Optional ByVal pVendorStampNumber As String = Nothing) As DataSet
		Dim oResultsDS As DataSet = Nothing
		Dim oErrorObject As ExceptionTranslator = Nothing
		Dim oManager As VendorManager = Nothing
		Dim oResult As String = Nothing

		Try

			If Me.IsOnLine Then
				oResult = Me.ServiceInstance.VendorServices().VendorQuickSearch(pVendorID, pVendorStampNumber)

				' When the reply holds an exception, it is wrapped in ExceptionTranslator and
				' thrown as an Exception before any parsing.
				If WIC.Common.ExceptionTranslator.ObjectContainsException(oResult) Then
					oErrorObject = New ExceptionTranslator(oResult)
					Throw CType(oErrorObject, Exception)
				End If

				Using oStringReader As New IO.StringReader(oResult)
					oResultsDS = New DataSet
					' Reads the reply into a new untyped DataSet, so the schema comes from the
					' XML.
					oResultsDS.ReadXml(oStringReader)
				End Using
			Else
				oManager = New VendorManager
				oResultsDS = oManager.VendorQuickSearch(pVendorID, pVendorStampNumber)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oErrorObject = Nothing
			oManager = Nothing
		End Try

		Return oResultsDS

	End Function

	''' <summary>
	''' Reassigns an event or follow-up to a new vendor or parent. Ids are passed as strings and all
	''' parameters are optional, forwarded unchanged on both paths.
	''' </summary>
	Public Sub VendorEventReassign(Optional ByVal pOldEventID As String = Nothing, _
									Optional ByVal pOldFollowupID As String = Nothing, _
									Optional ByVal pNewVendorID As String = Nothing, _
									Optional ByVal pNewParentID As String = Nothing, _
									Optional ByVal pNewParentIsEvent As Boolean = False, _
									Optional ByVal pNewParentIsFollowup As Boolean = False, _
									Optional ByVal pModifyUserId As String = Nothing)
		Dim oErrorObject As ExceptionTranslator = Nothing
		Dim oManager As VendorManager = Nothing
		Dim oResult As String = Nothing

		Try

			If Me.IsOnLine Then
				oResult = ServiceInstance.VendorServices.VendorEventReassign(pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId)
				' An error embedded in the reply is turned into a thrown exception, the same way
				' as in VendorQuickSearch.
				If WIC.Common.ExceptionTranslator.ObjectContainsException(oResult) Then
					oErrorObject = New ExceptionTranslator(oResult)
					Throw CType(oErrorObject, Exception)
				End If
			Else
				oManager = New VendorManager
				oManager.VendorEventReassign(pOldEventID, pOldFollowupID, pNewVendorID, pNewParentID, pNewParentIsEvent, pNewParentIsFollowup, pModifyUserId)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oErrorObject = Nothing
			oManager = Nothing
		End Try

	End Sub

	''' <summary>
	''' Deletes an event or follow-up node. The flags say whether the node and its parent are
	''' events.
	''' </summary>
	Public Sub DeleteEventFollowup(ByVal selectedNodeId As Integer, _
									ByVal isEvent As Boolean, _
									ByVal isParentEvent As Boolean, _
									ByVal parentNodeId As Integer)

		Dim oTranslator As DataSetTranslator = Nothing
		Dim oManager As VendorManager = Nothing
		Dim oResult As String = Nothing

		Try

			If Me.IsOnLine Then
				' The reply carries no data; it is only checked for an error.
				oResult = Me.ServiceInstance.VendorServices.DeleteEventFollowup(selectedNodeId, isEvent, isParentEvent, parentNodeId)
				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(oResult)
			Else
				oManager = New VendorManager
				oManager.DeleteEventFollowup(selectedNodeId, isEvent, isParentEvent, parentNodeId)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oManager = Nothing
		End Try

	End Sub

	''' <summary>
	''' Returns monitor resources. The three optional flags are Objects passed through unchanged, so
	''' leaving one as Nothing is a distinct value from False.
	''' </summary>
	Public Function GetMonitorResources(Optional ByVal pLoadUnassignedStaff As Object = Nothing, _
										Optional ByVal pLoadSavedResources As Object = Nothing, _
										Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As String = Nothing
		Dim oDS As DataSet = Nothing

		Try

			If Me.IsOnLine Then

				oResult = Me.ServiceInstance.VendorServices.GetMonitorResources(pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView)
				' Deserializes the XML as the typed dsMonitoringResource and exposes it through
				' DataSet.
				oDS = DirectCast(ObjectTranslator.fromXML(oResult, GetType(dsMonitoringResource)), DataSet)

			Else

				oVendorManager = New VendorManager
				oDS = oVendorManager.GetMonitorResources(pLoadUnassignedStaff, pLoadSavedResources, pUseSingleTableView)

			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing
		End Try

		Return oDS

	End Function

	''' <summary>
	''' Saves monitor resources given as a MonitorResources collection, a DataSet or a DataTable.
	''' All three forms are converted to one XML layout before the call.
	''' </summary>
	Public Sub SaveMonitorResources(Optional ByVal pMonitorResources As Object = Nothing, Optional ByVal pModifyUserId As String = Nothing)
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As String = Nothing
		Dim sResourcesXML As String = Nothing
		Dim ds As dsMonitoringResource = Nothing

		Try
			ds = New dsMonitoringResource

			If Not pMonitorResources Is Nothing Then

				If TypeOf pMonitorResources Is MonitorResources Then
					' Serializes the collection with ObjectTranslator.
					sResourcesXML = ObjectTranslator.toXML(pMonitorResources, False)
					' Replaces every occurrence of the collection type's name with the typed
					' dataset's name, so the XML has the same root as the DataSet and DataTable
					' branches produce.
					sResourcesXML = sResourcesXML.Replace(GetType(MonitorResources).Name, GetType(dsMonitoringResource).Name)

				ElseIf TypeOf pMonitorResources Is DataSet AndAlso pMonitorResources.Tables.Contains(ds.MonitorResource.TableName) Then
					' A DataSet is used only if it has a table named like
					' dsMonitoringResource.MonitorResource, and only that table's rows are merged
					' into the typed set.
					ds.MonitorResource.Merge(pMonitorResources.Tables(ds.MonitorResource.TableName))
					sResourcesXML = ObjectTranslator.toXML(ds, False)

				ElseIf TypeOf pMonitorResources Is DataTable Then
					' A DataTable is accepted only when its name matches the typed table's name.
					' Any other table leaves sResourcesXML as Nothing.
					If pMonitorResources.TableName = ds.MonitorResource.TableName Then
						ds.MonitorResource.Merge(pMonitorResources)
						sResourcesXML = ObjectTranslator.toXML(ds, False)
					End If
				End If

			End If

			If Me.IsOnLine Then
				' The XML, or Nothing if no branch applied, goes to the service together with the
				' modifying user's id.
				oResult = Me.ServiceInstance.VendorServices.SaveMonitorResources(sResourcesXML, pModifyUserId)
				ObjectTranslator.CheckForException(oResult)
			Else
				oVendorManager = New VendorManager
				oVendorManager.SaveMonitorResources(sResourcesXML, pModifyUserId)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing

			If Not ds Is Nothing Then
				' The typed dataset built for serialization is disposed whether or not the save
				' succeeded.
				ds.Dispose()
				ds = Nothing
			End If

		End Try

	End Sub

	''' <summary>
	''' Turns the argument into a comma-separated id list and sends it for deletion. It accepts a
	''' collection, a single resource, a DataSet, a DataTable or a ready-made string.
	''' </summary>
	Public Sub DeleteMonitorResources(Optional ByVal pMonitorResources As Object = Nothing, Optional ByVal pModifyUserId As String = Nothing)
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As String = Nothing
		Dim oDS As DataSet = Nothing
		Dim sIds As String = Nothing
		Dim sb As Text.StringBuilder = Nothing

		Try

			If Not pMonitorResources Is Nothing Then

				If TypeOf pMonitorResources Is MonitorResources Then
					sb = New Text.StringBuilder

					' Each resource adds its id followed by a comma. Example: ids 4 and 9 give
					' "4,9," with a trailing comma.
					For Each oMonitorResource As MonitorResource In pMonitorResources
						sb.Append(CStr(oMonitorResource.MonitorResourceId))
						sb.Append(",")
					Next

					sIds = sb.ToString()

				ElseIf TypeOf pMonitorResources Is MonitorResource Then
					' A single resource sends its id alone, with no comma.
					sIds = CType(pMonitorResources, WIC.Common.MonitorResource).MonitorResourceId

				ElseIf TypeOf pMonitorResources Is DataSet OrElse TypeOf pMonitorResources Is DataTable Then
					Dim oTable As DataTable = Nothing
					Dim oRow As DataRow = Nothing

					If TypeOf pMonitorResources Is DataSet Then
						' A DataSet without a MonitorResource table leaves oTable as Nothing, and
						' sIds stays Nothing.
						If pMonitorResources.Tables.Contains("MonitorResource") Then
							oTable = pMonitorResources.Tables("MonitorResource")
						End If
					Else
						oTable = pMonitorResources
					End If

					If Not oTable Is Nothing AndAlso oTable.Rows.Count > 0 Then
						sb = New Text.StringBuilder

						For Each oRow In oTable.Rows
							' Skips rows whose MonitorResourceId is DBNull, Nothing or an empty
							' string, so only real ids reach the list.
							If Not oRow("MonitorResourceId") Is DBNull.Value AndAlso Not oRow("MonitorResourceId") Is Nothing AndAlso Not (TypeOf oRow("MonitorResourceId") Is String AndAlso CType(oRow("MonitorResourceId"), String) = "") Then
								sb.Append(CStr(oRow("MonitorResourceId")))
								sb.Append(",")
							End If
						Next

						sIds = sb.ToString()
					End If

				ElseIf TypeOf pMonitorResources Is String Then
					' A string argument is sent as is, assumed to be the list already.
					sIds = CType(pMonitorResources, String)
				End If

			End If

			If Me.IsOnLine Then
				' The reply is only checked for an error.
				oResult = Me.ServiceInstance.VendorServices.DeleteMonitorResources(sIds)
				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(oResult)
			Else
				oVendorManager = New VendorManager
				oVendorManager.DeleteMonitorResources(sIds)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing

		End Try

	End Sub

	''' <summary>
	''' Builds the benefits-redeemed report. Both paths apply TransformDataSet, and then long-form
	''' item rows are pivoted into one row per food instrument with one column per item.
	''' </summary>
	Public Function VendorReportBenefitsRedeemed(Optional ByVal pVendorIDs As String = Nothing, _
												Optional ByVal pStampNumbers As String = Nothing, _
												Optional ByVal pStartDate As Object = Nothing, _
												Optional ByVal pEndDate As Object = Nothing, _
												Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As String = Nothing
		Dim oDS As DataSet = Nothing

		Try

			If Me.IsOnLine Then
				oResult = Me.ServiceInstance.VendorServices.VendorReportBenefitsRedeemed(pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView)

				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(oResult)

				Using oStringDataSet As New DataSet
					Using oStringReader As New StringReader(oResult)
						oStringDataSet.ReadXml(oStringReader)
					End Using

					Using oTypedDataSet As New dsReportBenefitsRedeemed

						' Aligns the untyped reply with the dsReportBenefitsRedeemed schema,
						' passing 0 as the third argument.
						oDS = DBUtil.SyncWithTypedDataSet(oStringDataSet, oTypedDataSet, 0)

						' The same TransformDataSet call is made on the offline path, so both
						' paths reach the pivot step in the same shape.
						oDS = DBUtil.TransformDataSet(oDS, 0, True)

					End Using
				End Using

			Else
				oVendorManager = New VendorManager
				oDS = oVendorManager.VendorReportBenefitsRedeemed(pVendorIDs, pStampNumbers, pStartDate, pEndDate, pUseSingleTableView)
				' Offline, the manager's dataset gets the same transform as the online result.
				oDS = DBUtil.TransformDataSet(oDS, 0, True)
			End If

			' The summary table is built only when the data and column-definition tables exist and
			' no summary is present yet.
			If Not oDS Is Nothing AndAlso _
				oDS.Tables.Contains("BenefitsRedeemedSummaryColumns") AndAlso _
				oDS.Tables.Contains("BenefitsRedeemedSummaryData") AndAlso _
				Not oDS.Tables.Contains("BenefitsRedeemedSummary") Then

				Dim oDataTable As DataTable = oDS.Tables("BenefitsRedeemedSummaryData")
				Dim oColumnTable As DataTable = oDS.Tables("BenefitsRedeemedSummaryColumns")
				Dim oTable As DataTable = New DataTable("BenefitsRedeemedSummary")
				Dim oColumn As DataColumn = Nothing

				' Copies only the key columns FOODINSTRUMENTID, VENDORID and STAMPNUMBER, matched
				' without regard to case, from the data table into the summary layout.
				For Each oSourceColumn As DataColumn In oDataTable.Columns
					If oSourceColumn.ColumnName.ToUpper = "FOODINSTRUMENTID" OrElse _
							oSourceColumn.ColumnName.ToUpper = "VENDORID" OrElse _
							oSourceColumn.ColumnName.ToUpper = "STAMPNUMBER" Then

						oColumn = New DataColumn

						With oColumn
							.ColumnName = oSourceColumn.ColumnName
							.Caption = oSourceColumn.Caption
							.AllowDBNull = True
							.DataType = oSourceColumn.DataType
							.DefaultValue = DBNull.Value
						End With

						oTable.Columns.Add(oColumn)
					End If
				Next

				' Each row of the column-definition table becomes a Long column named by ITEMID
				' and captioned by ITEMDESCRIPTION. Example: rows (10, "Milk") and (11, "Eggs")
				' add columns "10" and "11".
				For Each oRow As DataRow In oColumnTable.Rows
					oColumn = New DataColumn

					With oColumn
						.ColumnName = oRow.Item("ITEMID").ToString
						.Caption = oRow.Item("ITEMDESCRIPTION").ToString
						.AllowDBNull = True
						.DataType = GetType(Long)
						.DefaultValue = DBNull.Value
					End With

					oTable.Columns.Add(oColumn)
				Next

				oDS.Tables.Add(oTable)

				' The column-definition table is removed once its rows have become columns.
				oDS.Tables.Remove(oColumnTable)
			End If

			' Runs whenever the data table exists. It expects a BenefitsRedeemedSummary table,
			' either built above or already present.
			If Not oDS Is Nothing AndAlso _
				oDS.Tables.Contains("BenefitsRedeemedSummaryData") Then

				Dim oDataTable As DataTable = oDS.Tables("BenefitsRedeemedSummaryData")
				Dim oTable As DataTable = oDS.Tables("BenefitsRedeemedSummary")
				Dim oLastRow As DataRow = Nothing
				Dim oRow As DataRow = Nothing
				Dim iGroupCount As Integer = 0
				Dim iCount As Integer = 0

				For Each oSourceRow As DataRow In oDataTable.Rows
					' Starts a new summary row whenever FOODINSTRUMENTID changes from the previous
					' source row, so rows for one instrument must be consecutive. The comparison
					' is late-bound on the two Object values.
					If oLastRow Is Nothing OrElse oLastRow.Item("FOODINSTRUMENTID") <> oSourceRow.Item("FOODINSTRUMENTID") Then
						oLastRow = oSourceRow

						If Not oRow Is Nothing Then
							' The finished row for the previous instrument is added before a new
							' one is started.
							oTable.Rows.Add(oRow)
						End If

						oRow = oTable.NewRow()

						oRow.Item("FOODINSTRUMENTID") = oSourceRow.Item("FOODINSTRUMENTID")
						oRow.Item("VENDORID") = oSourceRow.Item("VENDORID")
						oRow.Item("STAMPNUMBER") = oSourceRow.Item("STAMPNUMBER")
						' Writes the quantity into the column named by the row's ITEMID. Example:
						' source rows (FI 5, item 10, qty 2), (FI 5, item 11, qty 1), (FI 6, item
						' 10, qty 3) become row 5 with 10=2 and 11=1, and row 6 with 10=3 and 11
						' null.
						oRow.Item(CStr(oSourceRow.Item("ITEMID"))) = oSourceRow.Item("ITEMQUANTITY")
					Else
						' Further items of the same instrument fill more columns of the row in
						' progress. An ITEMID with no matching column raises an exception.
						oRow.Item(CStr(oSourceRow.Item("ITEMID"))) = oSourceRow.Item("ITEMQUANTITY")
					End If
				Next

				If Not oRow Is Nothing Then
					' Adds the last instrument's row, which the loop itself never adds.
					oTable.Rows.Add(oRow)
				End If

				' The long-form data table is dropped, leaving the pivoted summary in its place.
				oDS.Tables.Remove(oDataTable)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing
		End Try

		Return oDS

	End Function

	''' <summary>
	''' Returns the price-override report for peer groups in a date range. Online, the reply is
	''' shaped with the dsReportPeerGroupPricing schema.
	''' </summary>
	Public Function VendorReportPeerGroupPriceOverride(Optional ByVal pPeerGroupIDs As String = Nothing, _
											Optional ByVal pStartDate As Object = Nothing, _
											Optional ByVal pEndDate As Object = Nothing, _
											Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As String = Nothing
		Dim oDS As DataSet = Nothing

		Try

			If Me.IsOnLine Then
				oResult = Me.ServiceInstance.VendorServices.VendorReportPeerGroupPriceOverride(pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView)

				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(oResult)

				Using oStringDataSet As New DataSet
					Using oStringReader As New StringReader(oResult)
						oStringDataSet.ReadXml(oStringReader)
					End Using

					Using oTypedDataSet As New dsReportPeerGroupPricing

						' SyncWithTypedDataSet fits the loose reply to the typed pricing schema;
						' the third argument is Nothing here.
						oDS = DBUtil.SyncWithTypedDataSet(oStringDataSet, oTypedDataSet, Nothing)

					End Using
				End Using

			Else
				oVendorManager = New VendorManager
				oDS = oVendorManager.VendorReportPeerGroupPriceOverride(pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing
		End Try

		Return oDS

	End Function


	''' <summary>
	''' Returns the peer-group pricing report. It uses the same typed schema and steps as
	''' VendorReportPeerGroupPriceOverride, but a different service and manager call.
	''' </summary>
	Public Function VendorReportPeerGroupPricing(Optional ByVal pPeerGroupIDs As String = Nothing, _
											Optional ByVal pStartDate As Object = Nothing, _
											Optional ByVal pEndDate As Object = Nothing, _
											Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As String = Nothing
		Dim oDS As DataSet = Nothing

		Try

			If Me.IsOnLine Then
				oResult = Me.ServiceInstance.VendorServices.VendorReportPeerGroupPricing(pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView)

				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(oResult)

				Using oStringDataSet As New DataSet
					Using oStringReader As New StringReader(oResult)
						oStringDataSet.ReadXml(oStringReader)
					End Using

					Using oTypedDataSet As New dsReportPeerGroupPricing

						' Fits the parsed reply to dsReportPeerGroupPricing before it is returned.
						oDS = DBUtil.SyncWithTypedDataSet(oStringDataSet, oTypedDataSet, Nothing)

					End Using
				End Using

			Else
				oVendorManager = New VendorManager
				oDS = oVendorManager.VendorReportPeerGroupPricing(pPeerGroupIDs, pStartDate, pEndDate, pUseSingleTableView)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing
		End Try

		Return oDS

	End Function

	''' <summary>
	''' Loads all peer groups. Online, the reply is checked for an error and then read into a new
	''' PeerGroups collection.
	''' </summary>
	Public Function GetPeerGroups() As PeerGroups
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim sXml As String = Nothing
		Dim bo As DRALENIA.BPDS.DataAccess.Translator = Nothing
		Dim oBO As PeerGroups = Nothing

		Try

			If Me.IsOnLine Then
				'call data access to load info from the database
				sXml = Me.ServiceInstance.VendorServices.GetPeerGroups
				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(sXml)
				bo = New DRALENIA.BPDS.DataAccess.Translator
				oBO = New PeerGroups
				' The reply fills the collection created on the line before.
				bo.fromXML(sXml, oBO)
			Else
				'not connected; use lan 
				oVendorManager = New VendorManager
				oBO = oVendorManager.GetPeerGroups()
			End If

		Catch ex As Exception
			Throw ex
		Finally
			bo = Nothing
			oTranslator = Nothing
			oVendorManager = Nothing
		End Try

		Return oBO

	End Function

	''' <summary>
	''' Saves a logo image with its hash and returns the logo id. Online, the id is the reply text
	''' itself, once the error check has passed.
	''' </summary>
	Public Function SaveLogo(Optional ByVal pLogoID As String = Nothing, _
							Optional ByVal pDescription As String = Nothing, _
							Optional ByVal pContents As Byte() = Nothing, _
							Optional ByVal pSHA512Hash As Byte() = Nothing, _
							Optional ByVal pIsActive As Object = Nothing, _
							Optional ByVal pModifyUserId As String = Nothing) As String

		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim sXml As String = Nothing
		Dim sLogoID As String = Nothing

		Try

			If Me.IsOnLine Then
				'call data access to save info in the database
				sXml = Me.ServiceInstance.VendorServices.SaveLogo(pLogoID, pDescription, pContents, pSHA512Hash, pIsActive, pModifyUserId)
				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(sXml)
				' The reply string is used directly as the id, with no XML parsing.
				sLogoID = sXml
			Else
				'not connected; use lan 
				oVendorManager = New VendorManager
				' The manager's SaveLogo takes one extra argument, passed as Nothing between the
				' contents and the hash.
				sLogoID = oVendorManager.SaveLogo(pLogoID, pDescription, pContents, Nothing, pSHA512Hash, pIsActive, pModifyUserId)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			sXml = Nothing
			oTranslator = Nothing
			oVendorManager = Nothing
		End Try

		Return sLogoID

	End Function

	''' <summary>
	''' Builds the VendorLogo table schema used to type logo data in GetLogo and GetMailMergeFields.
	''' Column names are upper-case to match the data they are synchronized with.
	''' </summary>
	Public Function CreateTypedVendorLogoTable() As DataTable
		Dim oTable As New DataTable("VendorLogo")
		Dim oDataColumn As DataColumn = Nothing

		'LogoId
		oDataColumn = New DataColumn("LOGOID")
		oDataColumn.DataType = GetType(Integer)
		' LOGOID defaults to 0 when a row is created without an id.
		oDataColumn.DefaultValue = 0
		oTable.Columns.Add(oDataColumn)

		'Contents
		oDataColumn = New DataColumn("CONTENTS")
		oDataColumn.DataType = GetType(Byte())
		oDataColumn.DefaultValue = Nothing
		oTable.Columns.Add(oDataColumn)

		'SHA512Hash
		oDataColumn = New DataColumn("SHA512HASH")
		oDataColumn.DataType = GetType(Byte())
		oDataColumn.DefaultValue = Nothing
		oTable.Columns.Add(oDataColumn)

		'Description
		oDataColumn = New DataColumn("DESCRIPTION")
		oDataColumn.DataType = GetType(String)
		oDataColumn.DefaultValue = ""
		oTable.Columns.Add(oDataColumn)

		'IsActive
		oDataColumn = New DataColumn("ISACTIVE")
		oDataColumn.DataType = GetType(Byte)
		' ISACTIVE is a Byte defaulting to 1, so new rows start active.
		oDataColumn.DefaultValue = 1
		oTable.Columns.Add(oDataColumn)

		Return oTable
	End Function

	''' <summary>
	''' Returns logos as a DataSet. Online, the parsed reply is synchronized with a dataset holding
	''' the typed VendorLogo table.
	''' </summary>
	Public Function GetLogo(Optional ByVal pLogoIDs As String = Nothing, _
							Optional ByVal pLoadImageData As Object = Nothing, _
							Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet

		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As String = Nothing
		Dim oDS As DataSet = Nothing
		Dim oTypedVendorLogoTable As DataTable = Nothing

		Try

			If Me.IsOnLine Then
				'call data access to load info in the database
				oResult = Me.ServiceInstance.VendorServices.GetLogo(pLogoIDs, pLoadImageData, pUseSingleTableView)
				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(oResult)

				Using oStringDataSet As New DataSet
					Using oStringReader As New StringReader(oResult)
						oStringDataSet.ReadXml(oStringReader)
					End Using

					Using oTypedDataSet As New DataSet("dsVENDORLOGO")
						' Adds the logo schema so synchronization can give the logo columns their
						' declared types, such as Byte() for image data.
						oTypedDataSet.Tables.Add(CreateTypedVendorLogoTable())
						oTypedVendorLogoTable = oTypedDataSet.Tables("VendorLogo")

						' The synchronized result is kept, and the parsed and template datasets
						' are disposed by their Using blocks.
						oDS = DBUtil.SyncWithTypedDataSet(oStringDataSet, oTypedDataSet, Nothing)
					End Using
				End Using
			Else
				'not connected; use lan 
				oVendorManager = New VendorManager
				oDS = oVendorManager.GetLogo(pLogoIDs, pLoadImageData, pUseSingleTableView)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing
		End Try

		Return oDS

	End Function

	''' <summary>
	''' Deletes the logos whose ids are given. Online, the reply is only checked for an error.
	''' </summary>
	Public Sub DeleteLogo(Optional ByVal pLogoIDs As String = Nothing)
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As String = Nothing

		Try

			If Me.IsOnLine Then
				'call data access to save info in the database
				oResult = Me.ServiceInstance.VendorServices.DeleteLogo(pLogoIDs)
				oTranslator = New DataSetTranslator
				oTranslator.CheckForException(oResult)
			Else
				'not connected; use lan 
				oVendorManager = New VendorManager
				oVendorManager.DeleteLogo(pLogoIDs)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing
		End Try

	End Sub

	''' <summary>
	''' Returns the mail-merge fields a user may use. Online, the typed schema is extended with
	''' signature and logo tables only when the matching permission flag is Boolean True.
	''' </summary>
	Public Function GetMailMergeFields(ByVal pUserId As String, _
										Optional ByVal pCanUseOwnSignature As Object = Nothing, _
										Optional ByVal pCanUseOtherSignatures As Object = Nothing, _
										Optional ByVal pCanUseImagesAndLogos As Object = Nothing) As DataSet

		Dim oTranslator As DataAccess.Translator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oDS As DataSet = Nothing
		Dim sResult As String = Nothing

		Try

			If Me.IsOnLine Then
				sResult = Me.ServiceInstance.VendorServices.GetMailMergeFields(pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos)

				' An error payload is thrown as an exception before any parsing happens.
				If ExceptionTranslator.ObjectContainsException(sResult) Then
					Using oErrorObject As New ExceptionTranslator(sResult)
						Throw CType(oErrorObject, Exception)
					End Using
				End If

				Using oStringDataSet As New DataSet
					Using oStringReader As New StringReader(sResult)
						oStringDataSet.ReadXml(oStringReader)
					End Using

					Using oTypedMailMergeItemDataSet As New DataSet("MailMergeFieldItems")

						' The MailMergeFieldItem table is always created from its field mappings.
						DBUtil.SyncWithFieldMapping(oTypedMailMergeItemDataSet, "MailMergeFieldItem", MailMergeFieldsMapping.GetMappings())

						' AndAlso binds more tightly than OrElse, so the signature table is added
						' when either signature flag is a Boolean set to True. A Nothing flag
						' counts as not granted.
						If TypeOf pCanUseOwnSignature Is Boolean AndAlso _
							CBool(pCanUseOwnSignature) OrElse _
								TypeOf pCanUseOtherSignatures Is Boolean AndAlso _
								CBool(pCanUseOtherSignatures) Then

							DBUtil.SyncWithFieldMapping(oTypedMailMergeItemDataSet, GetType(UserSignature).Name, UserSignatureMapping.GetMappings())

						End If

						If TypeOf pCanUseImagesAndLogos Is Boolean AndAlso _
						CBool(pCanUseImagesAndLogos) Then

							' The logo table comes from CreateTypedVendorLogoTable, so logo
							' columns are typed the same way as in GetLogo.
							oTypedMailMergeItemDataSet.Tables.Add(Me.CreateTypedVendorLogoTable())

						End If

						' The parsed reply is fitted to whichever tables were prepared above.
						oDS = DBUtil.SyncWithTypedDataSet(oStringDataSet, oTypedMailMergeItemDataSet, Nothing)

					End Using
				End Using
			Else
				oVendorManager = New VendorManager
				oDS = oVendorManager.GetMailMergeFields(pUserId, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oVendorManager = Nothing
			sResult = Nothing
		End Try

		Return oDS

	End Function

	''' <summary>
	''' Fetches the merge data for the chosen aliases and targets. The optional filters and
	''' overrides are forwarded unchanged on both paths.
	''' </summary>
	Public Function GetMailMergeData(Optional ByVal pAliases As String = Nothing, _
									Optional ByVal pCorporateParentIds As String = Nothing, _
									Optional ByVal pVendorIds As String = Nothing, _
									Optional ByVal pOverrideFields As String = Nothing, _
									Optional ByVal pOverrideFieldValues As String = Nothing, _
									Optional ByVal pUseSingleTableView As Object = Nothing) As DataSet
		Dim oManager As VendorManager = Nothing
		Dim oResult As DataSet = Nothing
		Dim sResult As String = Nothing

		Try

			If Me.IsOnLine Then
				sResult = Me.ServiceInstance.VendorServices.GetMailMergeData(pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView)

				' An error in the reply is thrown before parsing.
				If ExceptionTranslator.ObjectContainsException(sResult) Then
					Using oErrorObject As New ExceptionTranslator(sResult)
						Throw CType(oErrorObject, Exception)
					End Using
				End If

				Using oStringReader As New StringReader(sResult)
					oResult = New DataSet
					' The result is an untyped DataSet whose tables come from the reply.
					oResult.ReadXml(oStringReader)
				End Using
			Else
				oManager = New VendorManager
				oResult = oManager.GetMailMergeData(pAliases, pCorporateParentIds, pVendorIds, pOverrideFields, pOverrideFieldValues, pUseSingleTableView)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oManager = Nothing
			sResult = Nothing
		End Try

		Return oResult

	End Function

	''' <summary>
	''' Searches for vendor list items by the given criteria, delegating to Search and casting the
	''' result to VendorListItems.
	''' </summary>
	Public Function SearchForVendorListItems(ByVal corporateParentId As String, _
												ByVal ownerFirstName As String, _
												ByVal ownerLastName As String, _
												ByVal ownerMiddleInitial As String, _
												ByVal statusCodes As String, _
												ByVal zipCode As String, _
												ByVal cityCode As String, _
												ByVal countyCode As String, _
												ByVal name As String, _
												ByVal peerGroupCode As String, _
												ByVal foodStampNumber As String, _
												ByVal stampNumber As String, _
												ByVal vendorId As String, _
												ByVal Phone As String, _
												ByVal SSN As String, _
												ByVal storeType As String) As VendorListItems

		' Passes the 16 criteria in order, then Nothing for area ids, order-by columns and vendor
		' columns, True for list-item columns, and Nothing for corporate-parent columns. That
		' selects the VendorListItems result type in Search.
		Return CType(Me.Search(corporateParentId, _
								ownerFirstName, _
								ownerLastName, _
								ownerMiddleInitial, _
								statusCodes, _
								zipCode, _
								cityCode, _
								countyCode, _
								name, _
								peerGroupCode, _
								foodStampNumber, _
								stampNumber, _
								vendorId, _
								Phone, _
								SSN, _
								storeType, _
								Nothing, _
								Nothing, _
								Nothing, _
								True, _
								Nothing), VendorListItems)

	End Function

	''' <summary>
	''' General vendor search. Which of the three result types comes back depends on the first of
	''' the return-column flags that is a Boolean True.
	''' </summary>
	Public Function Search(Optional ByVal pCorporateParentIds As String = Nothing, _
							Optional ByVal pOwnerFirstName As String = Nothing, _
							Optional ByVal pOwnerLastName As String = Nothing, _
							Optional ByVal pOwnerMiddleInitial As String = Nothing, _
							Optional ByVal pStatusCodes As String = Nothing, _
							Optional ByVal pZipCode As String = Nothing, _
							Optional ByVal pCityCode As String = Nothing, _
							Optional ByVal pCountyCode As String = Nothing, _
							Optional ByVal pTradeName As String = Nothing, _
							Optional ByVal pPeerGroupCodes As String = Nothing, _
							Optional ByVal pFoodStampNumbers As String = Nothing, _
							Optional ByVal pStampNumbers As String = Nothing, _
							Optional ByVal pVendorIds As String = Nothing, _
							Optional ByVal pOwnerTelephone As String = Nothing, _
							Optional ByVal pOwnerSSN As String = Nothing, _
							Optional ByVal pStoreTypeIds As String = Nothing, _
							Optional ByVal pAreaIds As String = Nothing, _
							Optional ByVal pOrderByColumns As String = Nothing, _
							Optional ByVal pReturnVendorColumns As Object = Nothing, _
							Optional ByVal pReturnVendorListItemColumns As Object = Nothing, _
							Optional ByVal pReturnCorporateParentColumns As Object = Nothing) As Object

		Dim oTranslator As DataSetTranslator = Nothing
		Dim oResults As Object = Nothing
		Dim oManager As VendorManager = Nothing
		Dim oResultsDS As DataSet = Nothing
		Dim sResult As String = Nothing

		Try

			If Me.IsOnLine Then
				' Online, the reply stays a string; offline, the manager returns a DataSet that is
				' converted to XML below, so both paths share the same parsing.
				sResult = Me.ServiceInstance.VendorServices.Search(pCorporateParentIds, _
																	pOwnerFirstName, _
																	 pOwnerLastName, _
																	 pOwnerMiddleInitial, _
																	 pStatusCodes, _
																	 pZipCode, _
																	 pCityCode, _
																	 pCountyCode, _
																	 pTradeName, _
																	 pPeerGroupCodes, _
																	 pFoodStampNumbers, _
																	 pStampNumbers, _
																	 pVendorIds, _
																	 pOwnerTelephone, _
																	 pOwnerSSN, _
																	 pStoreTypeIds, _
																	 pAreaIds, _
																	 pOrderByColumns, _
																	 pReturnVendorColumns, _
																	 pReturnVendorListItemColumns, _
																	 pReturnCorporateParentColumns)

			Else
				oManager = New VendorManager
				' The manager takes one extra trailing argument, passed as Nothing.
				oResultsDS = oManager.Search(pCorporateParentIds, _
												pOwnerFirstName, _
												 pOwnerLastName, _
												 pOwnerMiddleInitial, _
												 pStatusCodes, _
												 pZipCode, _
												 pCityCode, _
												 pCountyCode, _
												 pTradeName, _
												 pPeerGroupCodes, _
												 pFoodStampNumbers, _
												 pStampNumbers, _
												 pVendorIds, _
												 pOwnerTelephone, _
												 pOwnerSSN, _
												 pStoreTypeIds, _
												 pAreaIds, _
												 pOrderByColumns, _
												 pReturnVendorColumns, _
												 pReturnVendorListItemColumns, _
												 pReturnCorporateParentColumns, _
												 Nothing)

			End If

			If Not oResultsDS Is Nothing Then
				' Converts the offline DataSet to XML so one block of code can build the typed
				' result.
				sResult = oResultsDS.GetXml()
			End If

			If Not sResult Is Nothing AndAlso sResult.Length > 0 Then

				' The flags are checked in order: vendor columns, list-item columns,
				' corporate-parent columns. The first Boolean True decides the type, and if none
				' is set the result is Nothing.
				If TypeOf pReturnVendorColumns Is Boolean AndAlso CType(pReturnVendorColumns, Boolean) Then
					oResults = ObjectTranslator.fromXML(sResult, GetType(Vendors_App))

				ElseIf TypeOf pReturnVendorListItemColumns Is Boolean AndAlso CType(pReturnVendorListItemColumns, Boolean) Then
					oResults = ObjectTranslator.fromXML(sResult, GetType(VendorListItems))

				ElseIf TypeOf pReturnCorporateParentColumns Is Boolean AndAlso CType(pReturnCorporateParentColumns, Boolean) Then
					Dim oDS As New dsCorporateParentAC
					' Merges the deserialized data into a new typed dsCorporateParentAC, so the
					' typed tables receive the rows.
					oDS.Merge(ObjectTranslator.fromXML(sResult, GetType(dsCorporateParentAC)))
					oResults = oDS
				Else
					oResults = Nothing
				End If

			Else
				' With an empty or missing reply, the same flag order returns an empty instance of
				' the chosen type rather than Nothing.
				If TypeOf pReturnVendorColumns Is Boolean AndAlso CType(pReturnVendorColumns, Boolean) Then
					oResults = New Vendors_App

				ElseIf TypeOf pReturnVendorListItemColumns Is Boolean AndAlso CType(pReturnVendorListItemColumns, Boolean) Then
					oResults = New VendorListItems

				ElseIf TypeOf pReturnCorporateParentColumns Is Boolean AndAlso CType(pReturnCorporateParentColumns, Boolean) Then
					oResults = New dsCorporateParentAC
				Else
					oResults = Nothing
				End If

			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oManager = Nothing
			sResult = Nothing
		End Try

		Return oResults

	End Function

	''' <summary>
	''' Checks that the given aliases and image hashes are allowed for the user under the permission
	''' flags. The method returns nothing, and any problem comes back as an exception.
	''' </summary>
	Public Sub CheckMailMergeFields(Optional ByVal pUserId As String = Nothing, _
					 Optional ByVal pAliases As String = Nothing, _
					 Optional ByVal pImageHashes As String = Nothing, _
					 Optional ByVal pCanUseOwnSignature As Object = Nothing, _
					 Optional ByVal pCanUseOtherSignatures As Object = Nothing, _
					 Optional ByVal pCanUseImagesAndLogos As Object = Nothing)
		Dim oResultDS As DataSet = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim strResult As String = Nothing

		Try

			If Me.IsOnLine Then

				strResult = Me.ServiceInstance.VendorServices.CheckMailMergeFields(pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos)
				' The service's verdict is only checked for an error.
				ObjectTranslator.CheckForException(strResult)

			Else
				oVendorManager = New VendorManager
				oVendorManager.CheckMailMergeFields(pUserId, pAliases, pImageHashes, pCanUseOwnSignature, pCanUseOtherSignatures, pCanUseImagesAndLogos)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			strResult = Nothing
		End Try

	End Sub

	''' <summary>
	''' Returns vendors and zones for a corporate parent. The default -1 for excludingZoneId is
	''' forwarded unchanged.
	''' </summary>
	Public Function GetAllVendorsWithZones(ByVal corporateparentid As Integer, Optional ByVal excludingZoneId As Integer = -1) As dsVendorZone
		Dim objAll As New dsVendorZone

		Try

			If IsOnLine Then
				'create new instance of the translator class
				Dim objTransaltor As New DataSetTranslator

				'call service to get data in XML format
				Dim strAll As String = ServiceInstance.VendorServices.GetAllVendorsWithZones(corporateparentid, excludingZoneId)

				'check the XML
				objTransaltor.CheckForException(strAll)

				'load the XML into the data set
				Dim sr As New StringReader(strAll)
				' Loads the reply into the typed dsVendorZone after the error check.
				objAll.ReadXml(sr)

				'return The data set
				Return objAll
			Else

				Dim oManager As New VendorManager
				objAll = oManager.GetAllVendorsWithZones(corporateparentid, excludingZoneId)
				oManager = Nothing

				Return objAll
			End If

		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Loads the vendors of one zone. The offline manager method is named
	''' GetSelectedVendorWithZones.
	''' </summary>
	Public Function GetSelectedVendorWithZone(ByVal zoneId As Integer) As dsVendorZone
		Dim objAll As New dsVendorZone

		Try

			If IsOnLine Then
				'create new instance of the translator class
				Dim objTransaltor As New DataSetTranslator

				'call service to get data in XML format
				Dim strDataSetAsXml As String = ServiceInstance.VendorServices.GetSelectedVendorWithZone(zoneId)

				'check the XML
				objTransaltor.CheckForException(strDataSetAsXml)

				'load the XML into the data set
				Dim sr As New StringReader(strDataSetAsXml)
				objAll.ReadXml(sr)

				'return The data set
				Return objAll
			Else

				Dim oManager As New VendorManager
				objAll = oManager.GetSelectedVendorWithZones(zoneId)
				oManager = Nothing

				Return objAll
			End If

		Catch ex As Exception
			Throw ex
		End Try

	End Function

	''' <summary>
	''' Saves zone assignments. Online, an untyped copy of the rows with their states is sent;
	''' offline, the manager's SaveVendorZone receives the typed set.
	''' </summary>
	Public Function SaveVendorZones(ByVal dsVendorZones As dsVendorZone) As dsVendorZone
		Dim objReturn As New dsVendorZone
		Try
			If IsOnLine Then

				'create new instance of the data set translator
				Dim objTranslator As New DataSetTranslator
				Dim ds As New DataSet

				' Merge carries the caller's rows and row states into the plain DataSet the web
				' method accepts.
				ds.Merge(dsVendorZones)

				' call the service to save the data and get the result as xml
				Dim strResult As String = ServiceInstance.VendorServices.SaveVendorZones(ds)

				'check for exceptions
				objTranslator.CheckForException(strResult)

				' load the result xml into the return dataset
				Dim sr As StringReader = New StringReader(strResult)
				objReturn.ReadXml(sr)
				ds = Nothing

				Return objReturn
			Else

				Dim objManager As New VendorManager
				objReturn = objManager.SaveVendorZone(dsVendorZones)
				objManager = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objReturn
	End Function

	''' <summary>
	''' Returns the zones of a corporate parent. The service returns a DataSet directly; the local
	''' call is named GetZone.
	''' </summary>
	Public Function GetZones(ByVal corporateparentid As Integer) As DataSet

		Dim objVendorZone As New DataSet
		Dim oManager As VendorManager = Nothing

		Try

			If Me.IsOnLine Then
				objVendorZone = Me.ServiceInstance.VendorServices.GetZones(corporateparentid)
			Else
				oManager = New VendorManager
				objVendorZone = oManager.GetZone(corporateparentid)
			End If
		Catch ex As Exception
			Throw ex
		Finally
			oManager = Nothing
		End Try

		Return objVendorZone
	End Function


	''' <summary>
	''' Deletes a zone by id. The online call's result is not examined.
	''' </summary>
	Public Sub DeleteZone(ByVal zoneId As Integer)

		Dim objVendorZone As New DataSet
		Dim oManager As VendorManager = Nothing

		Try

			If Me.IsOnLine Then
				Me.ServiceInstance.VendorServices.DeleteZone(zoneId)
			Else
				oManager = New VendorManager
				oManager.DeleteZone(zoneId)
			End If
		Catch ex As Exception
			Throw ex
		Finally
			oManager = Nothing
		End Try

	End Sub

	''' <summary>
	''' Returns scheduled training items for the given vendor ids. The service method is called
	''' GetTrainingScheduled.
	''' </summary>
	Public Function GetTrainingScheduledItems(ByVal pVendorIds As String) As TrainingScheduledItems
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oManager As VendorManager = Nothing
		Dim sResult As String = Nothing
		Dim oTranslator2 As DataAccess.Translator = Nothing
		Dim oResult As TrainingScheduledItems = Nothing

		Try

			If Me.IsOnLine Then
				sResult = Me.ServiceInstance.VendorServices.GetTrainingScheduled(pVendorIds)

				' The error check is skipped for a null or empty reply.
				If Not String.IsNullOrEmpty(sResult) Then
					oTranslator = New DataSetTranslator
					oTranslator.CheckForException(sResult)
				End If

				oTranslator2 = New DataAccess.Translator
				oResult = New TrainingScheduledItems
				' Deserializes whatever the reply is, even an empty one, into the new collection.
				oTranslator2.fromXML(sResult, oResult)

			Else
				oManager = New VendorManager
				oResult = oManager.GetTrainingScheduled(pVendorIds)
			End If

		Catch ex As Exception
			' On failure the result reference is cleared before the exception is rethrown.
			oResult = Nothing
			Throw ex
		Finally
			sResult = Nothing
			oTranslator2 = Nothing
			oManager = Nothing
		End Try

		Return oResult

	End Function

	''' <summary>
	''' Returns term disqualifications for the given vendors, with the same checks as
	''' GetTrainingScheduledItems.
	''' </summary>
	Public Function GetTermDisqualifications(ByVal pVendorIds As String) As TermDisqualifications
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oManager As VendorManager = Nothing
		Dim sResult As String = Nothing
		Dim oTranslator2 As DataAccess.Translator = Nothing
		Dim oResult As TermDisqualifications = Nothing

		Try

			If Me.IsOnLine Then
				sResult = Me.ServiceInstance.VendorServices.GetTermDisqualifications(pVendorIds)

				If Not String.IsNullOrEmpty(sResult) Then
					oTranslator = New DataSetTranslator
					oTranslator.CheckForException(sResult)
				End If

				oTranslator2 = New DataAccess.Translator
				oResult = New TermDisqualifications
				' The reply is read into the new TermDisqualifications, including when it is
				' empty.
				oTranslator2.fromXML(sResult, oResult)

			Else
				oManager = New VendorManager
				oResult = oManager.GetTermDisqualifications(pVendorIds)
			End If

		Catch ex As Exception
			oResult = Nothing
			Throw ex
		Finally
			oTranslator = Nothing
			oTranslator2 = Nothing
			sResult = Nothing
			oManager = Nothing
		End Try

		Return oResult

	End Function

	''' <summary>
	''' Sends an e-mail job. Online the service handles it; offline RemoteCommunication sends it
	''' directly with the same server, port and message XML.
	''' </summary>
	Public Sub SubmitEmailJob(ByVal pSMTPServer As String, ByVal pSMTPPort As String, ByVal pMailMessageXml As String)
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oManager As VendorManager = Nothing
		Dim oResult As String = Nothing

		Try
			If Me.IsOnLine Then
				oResult = Me.ServiceInstance.VendorServices.SubmitEmailJob(pSMTPServer, pSMTPPort, pMailMessageXml)

				' The service reply is only checked for an error.
				ObjectTranslator.CheckForException(oResult)
			Else
				RemoteCommunication.SendEmail(pSMTPServer, pSMTPPort, pMailMessageXml)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oResult = Nothing
			oManager = Nothing
		End Try
	End Sub

	''' <summary>
	''' Sends a fax through RemoteCommunication on both paths. Offline, the server argument is
	''' replaced with Nothing.
	''' </summary>
	Public Sub SubmitFaxJob(ByVal pFaxServer As String, ByVal pFaxMessageXml As String)

		Try
			If Me.IsOnLine Then
				RemoteCommunication.SendFax(pFaxServer, pFaxMessageXml)
			Else
				RemoteCommunication.SendFax(Nothing, pFaxMessageXml)
			End If

		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Records letters sent and returns the resulting occurrence. A parent id of 0 produces a
	''' VendorEvent; any other id produces a FollowupActivity.
	''' </summary>
	Public Function SaveLettersSent(ByVal vendorId As String, _
									ByVal parentId As Integer, _
									ByVal IsParentEvent As Boolean, _
									ByVal followupActivityTypeId As Vendor.FollowupActivitiesTypeEnum, _
									ByVal documentFileName As String, _
									ByVal isGroupLetter As Boolean, _
									ByVal vendorLetterType As Vendor.VendorLetterTypeEnum, _
									ByVal eventDate As Date, _
									ByVal eventDescription As String, _
									ByVal eventSubType As Vendor.EventSubTypeEnum, _
									ByVal letterDescription As String) As Occurence
		Dim oTranslator As DataSetTranslator = Nothing
		Dim oManager As VendorManager = Nothing
		Dim oResult As String = Nothing
		Dim oTranslator2 As DataAccess.Translator = Nothing
		Dim oOccurence As Occurence = Nothing

		Try

			If Me.IsOnLine Then
				' The service call is named SendLetters, and the three enums are sent as their
				' integer values.
				oResult = Me.ServiceInstance.VendorServices.SendLetters(vendorId, _
																		parentId, _
																		IsParentEvent, _
																		CInt(followupActivityTypeId), _
																		documentFileName, _
																		isGroupLetter, _
																		CInt(vendorLetterType), _
																		eventDate, _
																		eventDescription, _
																		CInt(eventSubType), _
																		letterDescription)

				If Not String.IsNullOrEmpty(oResult) Then
					oTranslator = New DataSetTranslator
					oTranslator.CheckForException(oResult)
				End If

				' The reply is read into a VendorEvent when there is no parent, and into a
				' FollowupActivity otherwise. Example: parentId 0 gives a VendorEvent; parentId 42
				' gives a FollowupActivity.
				If parentId = 0 Then
					Dim oVendorEvent As New VendorEvent
					oTranslator2 = New DataAccess.Translator
					oTranslator2.fromXML(oResult, oVendorEvent)
					oOccurence = oVendorEvent
				Else
					Dim oFollowupActivity As New FollowupActivity
					oTranslator2 = New DataAccess.Translator
					oTranslator2.fromXML(oResult, oFollowupActivity)
					oOccurence = oFollowupActivity
				End If

			Else
				oManager = New VendorManager
				' Offline, the enums are passed as enums and the manager decides the concrete
				' type.
				oOccurence = oManager.SaveLettersSent(vendorId, _
														parentId, _
														IsParentEvent, _
														followupActivityTypeId, _
														documentFileName, _
														isGroupLetter, _
														vendorLetterType, _
														eventDate, _
														eventDescription, _
														eventSubType, _
														letterDescription)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oTranslator = Nothing
			oManager = Nothing
			oResult = Nothing
			oTranslator2 = Nothing
		End Try

		Return oOccurence

	End Function

	''' <summary>
	''' Has no offline branch. Loads an owner by id and converts the XML with
	''' Common.Utilities.FromXMLToObject.
	''' </summary>
	Public Function GetOwner(ByVal OwnerID As Integer) As Owner

		Dim objOwner As New Owner
		Dim strOwner As String = ""
		Try
			strOwner = ServiceInstance.VendorServices.GetOwner(OwnerID)
			' The placeholder Owner only supplies the target type and is replaced by the
			' deserialized object.
			objOwner = DirectCast(Common.Utilities.FromXMLToObject(strOwner, objOwner.GetType), Owner)

		Catch ex As Exception
			Throw ex
		End Try

		Return objOwner

	End Function

	''' <summary>
	''' Loads all owners from the service, with no offline path and no error check before
	''' deserializing.
	''' </summary>
	Public Function GetOwners() As Owners

		Dim objOwners As New Owners
		Dim strOwners As String = ""
		Try
			strOwners = ServiceInstance.VendorServices.GetOwners()
			objOwners = DirectCast(Common.Utilities.FromXMLToObject(strOwners, objOwners.GetType), Owners)

		Catch ex As Exception
			Throw ex
		End Try

		Return objOwners

	End Function

	''' <summary>
	''' Serializes the owner with Common.Utilities, sends it, and returns a new Owner built from the
	''' reply.
	''' </summary>
	Public Function SaveOwner(ByVal Owner As Owner) As Owner
		Dim objOwner As New Owner
		Dim strOwner As String = ""
		Try
			strOwner = Common.Utilities.FromObjectToXML(Owner)
			Dim strResultXML As String = ServiceInstance.VendorServices.SaveOwner(strOwner)

			objOwner = DirectCast(Common.Utilities.FromXMLToObject(strResultXML, objOwner.GetType), Owner)

		Catch ex As Exception
			Throw ex
		End Try

		Return objOwner
	End Function

	''' <summary>
	''' Saves an owner collection and returns the collection the service sends back.
	''' </summary>
	Public Function SaveOwners(ByVal Owners As Owners) As Owners
		Dim objOwners As New Owners
		Dim strOwners As String = ""
		Try
			strOwners = Common.Utilities.FromObjectToXML(Owners)
			Dim strResultXML As String = ServiceInstance.VendorServices.SaveOwners(strOwners)

			objOwners = DirectCast(Common.Utilities.FromXMLToObject(strResultXML, objOwners.GetType), Owners)

		Catch ex As Exception
			Throw ex
		End Try

		Return objOwners
	End Function

	''' <summary>
	''' Returns the scanned image of one occurrence, or Nothing. Both paths end as XML so one
	''' deserialization step builds the VendorImages collection.
	''' </summary>
	Public Function GetVendorScanEventImage(ByVal pVendorId As String, ByVal pOccurenceId As Integer) As VendorImage
		Dim oDS As DataSet = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oVendorImages As VendorImages = Nothing
		Dim sXML As String = Nothing

		Try

			If Me.IsOnLine Then
				sXML = Me.ServiceInstance.VendorServices.GetVendorScanEventImage(pVendorId, CStr(pOccurenceId))
			Else
				oVendorManager = New VendorManager
				' Offline, the manager is asked for image data, with True as the load-image-data
				' argument, and the rows are serialized so they can follow the same path as the
				' service reply.
				oDS = oVendorManager.GetVendorImages(pVendorId, Nothing, CStr(pOccurenceId), Nothing, Nothing, Nothing, True, Nothing)
				sXML = ObjectTranslator.toXML(oDS, False)
			End If

			' Deserializes to VendorImages, and the first item is returned when there is one.
			oVendorImages = CType(ObjectTranslator.fromXML(sXML, GetType(VendorImages)), VendorImages)

			If Not oVendorImages Is Nothing AndAlso oVendorImages.Count > 0 Then
				Return oVendorImages.Item(0)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			sXML = Nothing

			If Not oDS Is Nothing Then
				oDS.Dispose()
				oDS = Nothing
			End If
		End Try

		Return Nothing
	End Function

	''' <summary>
	''' Returns the vendor image added at the given date, or Nothing. The offline rows are turned
	''' into XML to share the deserialization step.
	''' </summary>
	Public Function GetVendorImage(ByVal pVendorId As String, ByVal pAddedDate As Date) As VendorImage
		Dim oDS As DataSet = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oVendorImages As VendorImages = Nothing
		Dim sXML As String = Nothing

		Try
			If Me.IsOnLine Then
				sXML = Me.ServiceInstance.VendorServices.GetVendorImage(pVendorId, pAddedDate)
			Else
				oVendorManager = New VendorManager
				oDS = oVendorManager.GetVendorImages(pVendorId, Nothing, Nothing, pAddedDate, Nothing, Nothing, True, Nothing)
				sXML = ObjectTranslator.toXML(oDS, False)
			End If

			' Only the first image is returned when several match.
			oVendorImages = CType(ObjectTranslator.fromXML(sXML, GetType(VendorImages)), VendorImages)

			If Not oVendorImages Is Nothing AndAlso oVendorImages.Count > 0 Then
				Return oVendorImages.Item(0)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			sXML = Nothing

			If Not oDS Is Nothing Then
				oDS.Dispose()
				oDS = Nothing
			End If
		End Try

		Return Nothing

	End Function
	''' <summary>
	''' Returns a VendorImages collection for the filters. Online, pUseSingleTableView is not
	''' forwarded to the service; offline, Nothing is passed in its place.
	''' </summary>
	Public Function GetVendorImages(Optional ByVal pVendorIds As String = Nothing, _
									Optional ByVal pEventTypeIds As String = Nothing, _
									Optional ByVal pOccurenceIds As String = Nothing, _
									Optional ByVal pAddedDate As Object = Nothing, _
									Optional ByVal pStartDate As Object = Nothing, _
									Optional ByVal pEndDate As Object = Nothing, _
									Optional ByVal pLoadImageData As Object = Nothing, _
									Optional ByVal pUseSingleTableView As Object = Nothing) As VendorImages
		Dim oDS As DataSet = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim oVendorImages As VendorImages = Nothing
		Dim sXML As String = Nothing

		Try

			If Me.IsOnLine Then
				sXML = Me.ServiceInstance.VendorServices.GetVendorImages(pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData)
			Else
				oVendorManager = New VendorManager
				oDS = oVendorManager.GetVendorImages(pVendorIds, pEventTypeIds, pOccurenceIds, pAddedDate, pStartDate, pEndDate, pLoadImageData, Nothing)
				' Offline rows are serialized so the same fromXML call below builds the
				' collection.
				sXML = ObjectTranslator.toXML(oDS, False)
			End If

			oVendorImages = CType(ObjectTranslator.fromXML(sXML, GetType(VendorImages)), VendorImages)
			Return oVendorImages

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			sXML = Nothing

			If Not oDS Is Nothing Then
				oDS.Dispose()
				oDS = Nothing
			End If
		End Try

	End Function

	''' <summary>
	''' Saves an image together with its event and follow-up. Online, each object is serialized
	''' separately and the reply becomes a new VendorImage.
	''' </summary>
	Public Function SaveVendorImageAndOccurence(Optional ByVal pVendorEvent As VendorEvent = Nothing, _
												Optional ByVal pFollowupActivity As FollowupActivity = Nothing, _
												Optional ByVal pVendorImage As VendorImage = Nothing, _
												Optional ByVal pModifyUserId As String = Nothing) As VendorImage
		Dim oVendorManager As VendorManager = Nothing
		Dim sVendorEvent As String = Nothing
		Dim sFollowupActivity As String = Nothing
		Dim sVendorImage As String = Nothing
		Dim sResult As String = Nothing

		Try

			If Me.IsOnLine Then
				sVendorEvent = ObjectTranslator.toXML(pVendorEvent, False)
				' Each of the three arguments may be Nothing by default and is serialized as
				' given.
				sFollowupActivity = ObjectTranslator.toXML(pFollowupActivity, False)
				sVendorImage = ObjectTranslator.toXML(pVendorImage, False)
				sResult = Me.ServiceInstance.VendorServices.SaveVendorImageAndOccurence(sVendorEvent, sFollowupActivity, sVendorImage, pModifyUserId)
				Return CType(ObjectTranslator.fromXML(sResult, GetType(VendorImage)), VendorImage)
			Else
				oVendorManager = New VendorManager
				Return oVendorManager.SaveVendorImageAndOccurence(pVendorEvent, pFollowupActivity, pVendorImage, pModifyUserId)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			sVendorEvent = Nothing
			sFollowupActivity = Nothing
			sVendorImage = Nothing
			sResult = Nothing
		End Try

	End Function

	''' <summary>
	''' Saves one image for the given user. Online, the reply is deserialized into a new
	''' VendorImage; offline, the manager's result is returned.
	''' </summary>
	Public Function SaveVendorImage(Optional ByVal pVendorImage As VendorImage = Nothing, _
									Optional ByVal pModifyUserId As String = Nothing) As VendorImage
		Dim oVendorManager As VendorManager = Nothing
		Dim sVendorEvent As String = Nothing
		Dim sFollowupActivity As String = Nothing
		Dim sVendorImage As String = Nothing
		Dim sResult As String = Nothing

		Try

			If Me.IsOnLine Then
				sVendorImage = ObjectTranslator.toXML(pVendorImage, False)
				sResult = Me.ServiceInstance.VendorServices.SaveVendorImage(sVendorImage, pModifyUserId)
				Return CType(ObjectTranslator.fromXML(sResult, GetType(VendorImage)), VendorImage)
			Else
				oVendorManager = New VendorManager
				Return oVendorManager.SaveVendorImage(pVendorImage, pModifyUserId)

			End If

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			sVendorEvent = Nothing
			sFollowupActivity = Nothing
			sVendorImage = Nothing
			sResult = Nothing
		End Try

		Return Nothing
	End Function

	''' <summary>
	''' Returns the monitor resources tied to a feature id. Online, the reply is read with
	''' ReadXMLResponse, which also writes error and count strings.
	''' </summary>
	Public Function GetMonitorResourcesByFeature(ByVal featureid As Integer) As MonitorResources
		Dim objMResources As New MonitorResources

		Try
			Dim oTranslator As DataAccess.Translator
			Dim xmlString As String
			Dim strError As String
			Dim strCount As String

			If IsOnLine Then
				oTranslator = New DataAccess.Translator
				strError = String.Empty
				strCount = String.Empty

				'Call service to get data in XML format
				xmlString = ServiceInstance.VendorServices.GetMonitorResourcesByFeature(featureid)

				' strError and strCount receive the response's error and count values but are not
				' used after this call.
				oTranslator.ReadXMLResponse(xmlString, objMResources, strError, strCount)
				oTranslator = Nothing
			Else
				'disconnected mode
				Dim objService As VendorManager
				objService = New VendorManager
				With objService
					' The With block adds nothing here; the call names objService explicitly.
					objMResources = objService.GetMonitorResourcesByFeature(featureid)
				End With
				objService = Nothing

			End If
		Catch ex As Exception
			Throw ex
		End Try

		Return objMResources
	End Function

	''' <summary>
	''' Deletes an occurrence by id. Online, the reply is only checked for an error.
	''' </summary>
	Public Sub DeleteOccurence(ByVal pOccurenceId As Integer)
		Dim oVendorManager As VendorManager = Nothing
		Dim sResult As String = Nothing

		Try

			If Me.IsOnLine Then
				sResult = Me.ServiceInstance.VendorServices.DeleteOccurence(pOccurenceId)
				ObjectTranslator.CheckForException(sResult)
			Else
				oVendorManager = New VendorManager
				oVendorManager.DeleteOccurence(pOccurenceId)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			sResult = Nothing
		End Try
	End Sub

	''' <summary>
	''' Loads an occurrence with its activities. Online, the concrete type is chosen by which type
	''' name appears in the reply.
	''' </summary>
	Public Function GetOccurenceAndActivities(ByVal pOccurenceId As Integer) As Occurence
		Dim oVendorManager As VendorManager = Nothing
		Dim oResult As Occurence = Nothing
		Dim sResult As String = Nothing

		Try

			If Me.IsOnLine Then
				sResult = Me.ServiceInstance.VendorServices.GetOccurenceAndActivities(pOccurenceId)

				If Not sResult Is Nothing AndAlso sResult.Length > 0 Then
					' VendorEvent is tested first, so a reply mentioning both type names becomes a
					' VendorEvent. A reply mentioning neither returns Nothing.
					If sResult.Contains(GetType(VendorEvent).Name) Then
						oResult = CType(ObjectTranslator.fromXML(sResult, GetType(VendorEvent)), VendorEvent)
					ElseIf sResult.Contains(GetType(FollowupActivity).Name) Then
						oResult = CType(ObjectTranslator.fromXML(sResult, GetType(FollowupActivity)), FollowupActivity)
					End If
				End If

			Else
				oVendorManager = New VendorManager
				oResult = oVendorManager.GetOccurenceAndActivities(pOccurenceId)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			oVendorManager = Nothing
			sResult = Nothing
		End Try

		Return oResult

	End Function

	''' <summary>
	''' Saves the educational-buy value for a compliance buy food instrument. The online call's
	''' result is not examined.
	''' </summary>
	Public Sub SaveComplianceBuyFI(ByVal complianceBuyFIID As String, ByVal educationalBuy As String)
		Dim objComplianceBuyFI As New ComplianceBuyFI
		Try
			If IsOnLine Then
				Dim oTranslator As New DataAccess.Translator
				ServiceInstance.VendorServices.SaveComplianceBuyFI(complianceBuyFIID, educationalBuy)
				oTranslator = Nothing
			Else
				Dim objVendor As New VendorManager
				objVendor.SaveComplianceBuyFI(complianceBuyFIID, educationalBuy)
				objVendor = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Reports whether a server answers on a port. Online the service checks; offline
	''' RemoteCommunication checks from this machine with 1500 as its third argument.
	''' </summary>
	Public Function IsServerAvailable(ByVal pServer As String, ByVal pPort As String) As Boolean
		Dim sResult As String = Nothing

		Try

			If Me.IsOnLine Then
				sResult = Me.ServiceInstance.VendorServices.IsServerAvailable(pServer, pPort)
				ObjectTranslator.CheckForException(sResult)
				' After the error check, the reply text is converted with CBool, so it must read
				' as a Boolean value.
				Return CBool(sResult)
			Else
				Return RemoteCommunication.IsServerAvailable(pServer, pPort, 1500)

			End If

		Catch ex As Exception
			Throw ex
		Finally
			sResult = Nothing
		End Try

	End Function

	''' <summary>
	''' Checks a mail server through IsServerAvailable. The port defaults to "25", the standard SMTP
	''' port.
	''' </summary>
	Public Function IsEmailServerAvailable(ByVal pServer As String, Optional ByVal pPort As String = "25") As Boolean
		Return Me.IsServerAvailable(pServer, pPort)
	End Function

	''' <summary>
	''' Always uses RemoteCommunication, whatever the connection state.
	''' </summary>
	Public Function IsFaxServerAvailable(ByVal pServer As String) As Boolean
		Return RemoteCommunication.IsFaxServerAvailable(pServer)
	End Function

	''' <summary>
	''' Online, the reply is read into a Boolean. When not online, no value is returned explicitly,
	''' so the caller gets False, the Boolean default.
	''' </summary>
	Public Function IsCorporateParentZonesInUse(ByVal corporateParentId As Integer) As Boolean
		Dim bValue As Boolean
		Try
			Dim oTranslator As New DataAccess.Translator
			If Me.IsOnLine Then
				Dim sValue As String = Me.ServiceInstance.VendorServices.IsCorporateParentZonesUse(corporateParentId)
				oTranslator.fromXML(sValue, bValue)
				Return bValue
			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Function

	''' <summary>
	''' Returns whether a retail item is in use. As above, the result is False when not online,
	''' because only the online branch returns a value.
	''' </summary>
	Public Function IsRetailItemInUse(ByVal retailItemId As Integer) As Boolean
		Dim bValue As Boolean
		Try
			Dim oTranslator As New DataAccess.Translator
			If Me.IsOnLine Then
				Dim sValue As String = Me.ServiceInstance.VendorServices.IsRetailItemInUse(retailItemId)
				oTranslator.fromXML(sValue, bValue)
				Return bValue
			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Function

	''' <summary>
	''' Calls the same service method as IsCorporateParentZonesInUse and gives the same result,
	''' including False when not online.
	''' </summary>
	Public Function IsCorporateParentZonesUse(ByVal corporateParentId As Integer) As Boolean
		Dim bValue As Boolean
		Try
			Dim oTranslator As New DataAccess.Translator
			If Me.IsOnLine Then
				Dim sValue As String = Me.ServiceInstance.VendorServices.IsCorporateParentZonesUse(corporateParentId)
				oTranslator.fromXML(sValue, bValue)
				Return bValue
			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Function

	''' <summary>
	''' Returns base food categories as a DataSet, delivered directly by the service or the manager.
	''' </summary>
	Public Function GetBaseFoodCategories() As DataSet
		Dim oRs As DataSet = New DataSet
		Dim objVendor As VendorManager = Nothing

		Try

			If Me.IsOnLine Then
				oRs = Me.ServiceInstance.VendorServices.GetBaseFoodCategories
			Else
				objVendor = New VendorManager
				oRs = objVendor.GetBaseFoodCategories

			End If
		Catch ex As Exception
			Throw ex
		Finally
			objVendor = Nothing
		End Try

		Return oRs
	End Function

	''' <summary>
	''' Returns distribution items as delivered by either path.
	''' </summary>
	Public Function GetDistributionItems() As DataSet
		Dim oRs As DataSet = New DataSet
		Dim objVendor As VendorManager = Nothing

		Try

			If Me.IsOnLine Then
				oRs = Me.ServiceInstance.VendorServices.GetDistributionItems
			Else
				objVendor = New VendorManager
				oRs = objVendor.GetDistributionItems
			End If
		Catch ex As Exception
			Throw ex
		Finally
			objVendor = Nothing
		End Try

		Return oRs
	End Function

	''' <summary>
	''' Builds a Results DataSet with one Result table of two Boolean columns, DuplicateName and
	''' DuplicateHash, used below when reading the CheckLogo reply.
	''' </summary>
	Private Function CreateTypedCheckLogoTable() As DataSet
		Dim oDS As New DataSet
		oDS.DataSetName = "Results"
		oDS.Tables.Add(New DataTable("Result"))
		oDS.Tables(0).Columns.Add(New DataColumn("DuplicateName", GetType(Boolean)))
		oDS.Tables(0).Columns.Add(New DataColumn("DuplicateHash", GetType(Boolean)))
		Return oDS
	End Function

	''' <summary>
	''' Checks a proposed logo's description and hash against stored logos. Online, the reply is
	''' deserialized as a DataSet; offline, the manager's DataSet is returned.
	''' </summary>
	Public Function CheckLogo(Optional ByVal pLogoID As String = Nothing, _
							Optional ByVal pDescription As String = Nothing, _
							Optional ByVal pSHA512Hash As Byte() = Nothing) As DataSet

		Dim oTranslator As DRALENIA.BPDS.DataAccess.Translator = Nothing
		Dim oVendorManager As VendorManager = Nothing
		Dim sXml As String = Nothing

		Try

			If Me.IsOnLine Then
				'call data access to load info in the database
				sXml = Me.ServiceInstance.VendorServices.CheckLogo(pLogoID, pDescription, pSHA512Hash)

				Using oData As DataSet = CreateTypedCheckLogoTable()
					' The template is created only to obtain a type for deserialization, and the
					' Using block disposes it after the Return is evaluated.
					Return CType(ObjectTranslator.fromXML(sXml, oData.GetType), DataSet)
				End Using
			Else
				'not connected; use lan 
				oVendorManager = New VendorManager
				Return oVendorManager.CheckLogo(pLogoID, pDescription, pSHA512Hash)
			End If

		Catch ex As Exception
			Throw ex
		Finally
			sXml = Nothing
			oVendorManager = Nothing
		End Try

	End Function


	''' <summary>
	''' Returns the monitoring events under an occurrence as a DataSet, with no parsing here.
	''' </summary>
	Public Function GetMonitoringEvents(ByVal OccurrenceID As Integer) As DataSet

		Dim oDS As DataSet = New DataSet
		Dim objVendor As VendorManager = Nothing

		Try

			If Me.IsOnLine Then
				oDS = Me.ServiceInstance.VendorServices.GetMonitoringEvents(OccurrenceID)
			Else
				objVendor = New VendorManager
				oDS = objVendor.GetMonitoringEvents(OccurrenceID)
			End If
		Catch ex As Exception
			Throw ex
		Finally
			objVendor = Nothing
		End Try

		Return oDS

	End Function

	''' <summary>
	''' Returns every occurrence nested beneath the given one, as delivered by either path.
	''' </summary>
	Public Function GetAllOccurrencesBelow(ByVal OccurrenceID As Integer) As DataSet

		Dim oDS As DataSet = New DataSet
		Dim objVendor As VendorManager = Nothing

		Try

			If Me.IsOnLine Then
				oDS = Me.ServiceInstance.VendorServices.GetAllOccurrencesBelow(OccurrenceID)
			Else
				objVendor = New VendorManager
				oDS = objVendor.GetAllOccurrencesBelow(OccurrenceID)
			End If
		Catch ex As Exception
			Throw ex
		Finally
			objVendor = Nothing
		End Try

		Return oDS

	End Function

	''' <summary>
	''' Returns valid vendor stamp numbers. Has no Try block; online the XML is read into a
	''' GenericListOfString and converted to a List(Of String).
	''' </summary>
	Public Function GetValidVendorStamps() As List(Of String)
		Dim objVendor As VendorManager = Nothing
		Dim strVendorStamps As New List(Of String)

		If Me.IsOnLine Then
			' Call service to get data in XML format
			Dim oTranslator As New Translator
			Dim sXML As String = String.Empty
			Dim oList As New GenericListOfString(Nothing)

			sXML = Me.ServiceInstance.VendorServices.GetValidVendorStamps()

			' Check the xml
			ExceptionTranslator.CheckForException(sXML)
			' An empty reply is not parsed, so GetList returns whatever the new wrapper holds.
			If sXML <> String.Empty Then
				oTranslator.fromXML(sXML, oList)
			End If

			' return the list
			strVendorStamps = oList.GetList
		Else
			objVendor = New VendorManager
			strVendorStamps = objVendor.GetValidVendorStamps
		End If

		Return strVendorStamps

	End Function

	''' <summary>
	''' Has no offline branch. Loads violation types into the typed dsViolationTypes after the error
	''' check.
	''' </summary>
	Public Function GetViolationTypes() As dsViolationTypes
		'get data from the service
		Dim sDataSetAsXml As String = Me.ServiceInstance.VendorServices.GetViolationTypes
		'get result in DS
		Dim oTrans As New DataSetTranslator
		oTrans.CheckForException(sDataSetAsXml)
		Dim oSR As New StringReader(sDataSetAsXml)
		Dim oDS As New dsViolationTypes
		oDS.ReadXml(oSR)
		Return oDS
	End Function

	''' <summary>
	''' Always calls the service and loads the monitor-area data into the typed dsMonitorArea.
	''' </summary>
	Public Function GetMonitorAreaData() As dsMonitorArea
		' Call the service to load the data from the server and get the result as xml
		Dim xmlString As String = Me.ServiceInstance.VendorServices.GetMonitorAreaData()

		' Instantiate data set translator and check the xml
		Dim translator2 As New DataSetTranslator
		translator2.CheckForException(xmlString)

		' Load the result xml into the return dataset
		Dim sr As New StringReader(xmlString)
		Dim objMonitorArea As New dsMonitorArea
		objMonitorArea.ReadXml(sr)

		' return the data set
		Return objMonitorArea
	End Function

	''' <summary>
	''' Returns the total sanction points for the given vendors from a start date. The start date is
	''' adjusted by GetTimeZoneSafeDate before either path sees it.
	''' </summary>
	Public Function GetSanctionPointTotal(Optional ByVal pVendorIDs As String = Nothing, _
										Optional ByVal pStartDate As Date = #12:00:00 PM#) As Integer
		Dim sResult As String = Nothing
		Dim iResult As Integer

		' The adjustment applies to the default value too, so both paths receive the same
		' normalized date.
		pStartDate = Common.Utilities.GetTimeZoneSafeDate(pStartDate)

		If Me.IsOnLine Then
			sResult = Me.ServiceInstance.VendorServices.GetSanctionPointTotal(pVendorIDs, pStartDate)
			' The reply wraps a single raw value, which is extracted and converted to Integer.
			iResult = CType(Common.ObjectTranslator.fromXMLtoRawValue(sResult), Integer)
		Else
			' not online; use lan 
			Dim oVendorManager As New VendorManager
			iResult = oVendorManager.GetSanctionPointTotal(pVendorIDs, pStartDate)
		End If

		Return iResult
	End Function

	''' <summary>
	''' Saves a monitoring-visit follow-up and returns it. NotUsed_followupIds is forwarded
	''' unchanged on both paths.
	''' </summary>
	Public Function SaveMonitoringVisitFollowup(ByVal startDate As Date, _
												ByVal parentId As Integer, _
												ByVal isEvent As Boolean, _
												ByVal eventId As Integer, _
												ByVal NotUsed_followupIds As String, _
												ByVal monitoringVisit As Vendor.MonitoringVisit) As Vendor.FollowupActivity
		Dim sResult As String
		Dim sMonitoringVisit As String
		Dim oBO As DRALENIA.BPDS.BusinessObject
		Dim result As Vendor.FollowupActivity

		If Me.IsOnLine Then
			'call data access to save info in the database
			Dim oTrans As New DRALENIA.BPDS.DataAccess.Translator
			sMonitoringVisit = String.Empty
			oTrans.toXML(monitoringVisit, sMonitoringVisit)
			sResult = Me.ServiceInstance.VendorServices.SaveMonitoringVisitFollowup(startDate, parentId, isEvent, eventId, NotUsed_followupIds, sMonitoringVisit)
			result = New FollowupActivity
			' result and oBO refer to the same new FollowupActivity, so filling oBO from the reply
			' fills the returned object.
			oBO = CType(result, DRALENIA.BPDS.BusinessObject)
			oTrans.fromXML(sResult, oBO)
		Else
			'not connected; use lan 
			Dim oManager As New VendorManager
			result = oManager.SaveMonitoringVisitFollowup(startDate, parentId, isEvent, eventId, NotUsed_followupIds, monitoringVisit)
		End If

		Return result
	End Function

	''' <summary>
	''' Saves monitor areas and returns nothing. The reply, when present, is read into a local
	''' Object that is then dropped.
	''' </summary>
	Public Sub SaveMonitorAreas(ByVal MAs As Vendor.MonitorAreas)
		Dim strResult As String
		Dim strXML As String = Nothing
		Dim result As New Object

		Try
			If IsOnLine Then
				'connected mode
				strResult = String.Empty
				Dim oTranslator As New DataAccess.Translator
				oTranslator.toXML(MAs, strXML)
				strResult = ServiceInstance.VendorServices.SaveMonitorAreas(strXML)
				If Not strResult = "" Then
					oTranslator.fromXML(strResult, result)
				End If
				oTranslator = Nothing
			Else
				'disconnected mode
				Dim objService As New VendorManager
				objService.SaveMonitorAreas(MAs)
				objService = Nothing
			End If
		Catch ex As Exception
			Throw ex
		End Try
	End Sub

	''' <summary>
	''' Creates an event for a monitoring visit. Online, the visit is serialized and the reply is
	''' read into a new VendorEvent through its BusinessObject reference, so result receives the
	''' data.
	''' </summary>
	Public Function SaveMonitoringVisitEvent(ByVal startDate As Date, _
												ByVal description As String, _
												ByVal eventType As String, _
												ByVal monitoringVisit As Vendor.MonitoringVisit) As Vendor.VendorEvent
		Dim sResult As String
		Dim sMonitoringVisit As String
		Dim oBO As DRALENIA.BPDS.BusinessObject
		Dim result As VendorEvent

		If Me.IsOnLine Then
			'call data access to save info in the database
			Dim oTrans As New DRALENIA.BPDS.DataAccess.Translator
			sMonitoringVisit = String.Empty
			oTrans.toXML(monitoringVisit, sMonitoringVisit)
			sResult = Me.ServiceInstance.VendorServices.SaveMonitoringVisitEvent(startDate, description, eventType, sMonitoringVisit)
			result = New VendorEvent
			oBO = CType(result, DRALENIA.BPDS.BusinessObject)
			oTrans.fromXML(sResult, oBO)
		Else
			'not connected; use lan 
			Dim oManager As New VendorManager
			result = oManager.SaveMonitoringVisitEvent(startDate, description, eventType, monitoringVisit)
		End If

		Return result
	End Function

End Class
