Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' RiskFactors collection class
''' </summary>
''' <remarks>This class implements a collection for the riskFactors
'''	 for an individual.</remarks>
<Serializable()> _
Public Class RiskFactors
	Inherits BusinessObjectCollection
	Implements ICopyable

	''' <summary>
	''' Default riskfactor on a participant.
	''' </summary>
	Default Public Shadows Property Item(ByVal index As Integer) As RiskFactor
		Get
			Return CType(MyBase.Item(index), RiskFactor)
		End Get
		Set(ByVal Value As RiskFactor)
			MyBase.Item(index) = Value
		End Set
	End Property

	''' <summary>Test if multiple gestation risk factor been assigned / used</summary>
	''' <returns>True if the riskfactor has been used </returns>
	Public Function IsMultiGestationRF335Assigned() As Boolean
		Return IsFiskFactorAssigned("335")
	End Function

	''' <summary>
	''' Test if risk factor been assigned/used
	''' </summary>
	''' <param name="sRiskFactor">Risk Factor to check if asigned</param>
	Public Function IsFiskFactorAssigned(ByVal sRiskFactor As String) As Boolean
		Dim x As Integer

		For x = 0 To Me.Count - 1
			' Deleted entries count as assigned, since IsDeleted is not checked.
			If Me.Item(x).RiskFactorCode = sRiskFactor Then
				Return True
			End If
		Next
		Return False
	End Function

	''' <summary>
	''' Returns the Risk Factor Ids
	''' </summary>
	''' <returns>An array of Risk Factors</returns>
	Public Function GetArrayOfRiskFactorIDs() As String()
		Dim tmp As New List(Of String)()
		Dim x As Integer
		' Deleted entries and repeated codes are included in collection order. An empty
		' collection gives an empty array.
		For x = 0 To Me.Count - 1
			tmp.Add(Me.Item(x).RiskFactorCode)
		Next x
		Return tmp.ToArray()
	End Function

	''' <summary>
	''' Copy this instance of risk factors. 
	''' </summary>
	''' <returns>A risk factors object.</returns>
	''' <remarks>We use the risk factors value objects to do a "deep copy" of this 
	'''   object and all the risk factor value objects in this collection.</remarks>
	Public Function Copy() As Object Implements ICopyable.Copy
		Dim translator As Translator
		Dim TmpStr As String
		Dim riskFactors As New RiskFactors

		translator = New Translator
		Try
			TmpStr = String.Empty

			' The collection is written to an XML string and read back into the new
			' RiskFactors created above, so the result is never the same instance as Me.
			translator.toXML(Me, TmpStr)
			translator.fromXML(TmpStr, riskFactors)
		Catch ex As Exception
			Throw ex
		Finally
			translator = Nothing
		End Try
		Return riskFactors
	End Function

	''' <summary>
	''' Method to return the risk factors not currrently selected by the user in the 
	'''   List maintenance routine. 
	''' </summary>
	''' <param name="riskFactorReferences">current risk factors references collection</param>
	''' <returns>
	''' riskFactor objects that are not selected in the current collection.
	''' </returns>
	Public Function GetComplement(ByVal riskFactorReferences As RiskFactorReferences) As RiskFactors
		Dim x As Integer
		Dim y As Integer
		Dim isFound As Integer
           Dim rfcomplement As New RiskFactors

		For x = 0 To Me.Count - 1
			' riskFactorReferences must not be Nothing when this collection has items, because
			' it is read without a Nothing check. Matching uses RiskFactorCode only, and
			' IsDeleted is ignored on both sides.
			For y = 0 To riskFactorReferences.Count - 1
				If Me.Item(x).RiskFactorCode = riskFactorReferences.Item(y).RiskFactorCode Then
					isFound = 1
				End If
			Next

			If isFound <> 1 Then
				rfcomplement.Add(Me.Item(x))
			End If

			isFound = 0
		Next

		Return rfcomplement
	End Function

	''' <summary>
	'''     The intersection of this collection and the references collection.
	'''   The 'intersection' are the risk factor objects that come from this 
	'''   collection that are supposed to be saved.
	''' </summary>
	''' <param name="riskFactorReferences">current risk factors references collection</param>
	''' <returns>
	'''     Returns another riskFactors collection that contains the child elements upon
	'''   which the methods can work. 
	''' </returns>
	Public Function GetIntersection(ByVal riskFactorReferences As RiskFactorReferences) As RiskFactors
		Dim x As Integer
		Dim y As Integer
           Dim intersection As New RiskFactors

		If Not riskFactorReferences Is Nothing Then
			' Result order follows riskFactorReferences. Each reference adds the first risk
			' factor with its code, so a repeated code in the argument adds that risk factor
			' again. Nothing gives an empty result.
			For x = 0 To riskFactorReferences.Count - 1
				For y = 0 To Me.Count - 1
					If Me.Item(y).RiskFactorCode = riskFactorReferences.Item(x).RiskFactorCode Then
						intersection.Add(Me.Item(y))
						Exit For
					End If
				Next
			Next
		End If

		Return intersection
	End Function

	''' <summary>
	''' Return a risk factor with the risk factor code specified in the riskfactors collection.
	''' </summary>
	''' <param name="riskFactorCode"></param>
	Public Function GetRiskFactor(ByVal riskFactorCode As String) As RiskFactor
		Dim i As Integer
		Dim riskFactor As RiskFactor

		For i = 0 To Me.Count - 1
			riskFactor = Me.Item(i)
			' The first match is returned, deleted or not. Nothing is returned when no code
			' matches.
			If riskFactor.RiskFactorCode = riskFactorCode Then
				Return riskFactor
			End If
		Next

		Return Nothing
	End Function

	''' <summary>
	'''  Delete all risk factor with the given code from the collection
	''' </summary>
	''' <param name="riskFactorCode"></param>
	Public Sub DeleteRiskFactor(ByVal riskFactorCode As String)
		Dim i As Integer
		' Walks from the end so that, when Delete removes item i, the items still to check
		' keep their indices.
		For i = Me.Count - 1 To 0 Step -1
			If Me.Item(i).RiskFactorCode = riskFactorCode Then
				Me.Delete(i)
			End If
		Next
	End Sub

	''' <summary>
	''' Returns true if a risk factor has been assigned a high risk indicator.
	''' </summary>
	''' <remarks>Supports risk factor threshold events.</remarks>
	Public Function HasHighRisk() As Boolean
		For Each riskFactor As RiskFactor In Me
			' Deleted entries count too. An empty collection gives False.
			If riskFactor.IsHighRisk Then
				Return True
			End If
		Next
		Return False
	End Function
End Class
