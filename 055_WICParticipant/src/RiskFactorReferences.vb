Imports System
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Security
Imports DRALENIA.BPDS.DataAccess


''' <summary>
''' RiskFactorReferences collection class
''' </summary>
''' <remarks>This class implements a collection for the riskFactors
'''	 for an individual.</remarks>
<Serializable()> _
Public Class RiskFactorReferences
	Inherits BusinessObjectCollection


	''' <summary>
	''' Default riskfactor on a participant.
	''' </summary>
	Default Public Shadows Property Item(ByVal index As Integer) As RiskFactorReference
		Get
			Return CType(MyBase.Item(index), RiskFactorReference)
		End Get
		Set(ByVal Value As RiskFactorReference)
			MyBase.Item(index) = Value
		End Set
	End Property

       'WI 33108 Highest Priority Risk Factor
       Public Function GetHighestPriority() As RiskFactorReference
           ' Callers must handle Nothing for an empty collection. Past this check, index 0 always
           ' exists.
           If Me.Count = 0 Then
               Return Nothing
           End If

           'Get Highest RF
           Dim tmpList As New List(Of RiskFactorReference)()
           ' The lowest DfpPriorityCode counts as the highest priority. Order By is stable, so
           ' ties keep collection order.
           tmpList = (From deftypes As RiskFactorReference In Me
            Order By deftypes.DfpPriorityCode Ascending
            Select deftypes).ToList()

           Return tmpList(0)
       End Function

	''' <summary>
	''' Method to return the risk factors not currrently selected by the user in the 
	'''   List maintenance routine. 
	''' </summary>
	''' <param name="riskFactors">current risk factors collection</param>
	''' <returns>
	''' riskFactor objects that are not selected in the current collection.
	''' </returns>
	Public Function GetComplement(ByVal riskFactors As RiskFactors) As RiskFactorReferences
		Dim x As Integer
		Dim y As Integer
		Dim isFound As Integer
		Dim rfcomplement As New RiskFactorReferences

		' Nothing is treated as empty, so every reference is returned.
		If riskFactors Is Nothing Then
			riskFactors = New RiskFactors
		End If

		For x = 0 To Me.Count - 1
			For y = 0 To riskFactors.Count - 1
				' A deleted risk factor never counts as a match, so its reference stays in the
				' complement.
				If Me.Item(x).RiskFactorCode = riskFactors.Item(y).RiskFactorCode And _
				 riskFactors.Item(y).IsDeleted = False Then
					isFound = 1
				End If
			Next

			If isFound <> 1 Then
				rfcomplement.Add(Me.Item(x))
			End If

			' This reset is required; without it, one match would hide every later reference.
			isFound = 0
		Next

		Return rfcomplement
	End Function

	Public Function GetComplement(ByVal riskFactorReferences As RiskFactorReferences) As RiskFactorReferences
		Dim x As Integer
		Dim y As Integer
		Dim isFound As Integer
		Dim rfcomplement As New RiskFactorReferences

		If riskFactorReferences Is Nothing Then
			riskFactorReferences = New RiskFactorReferences
		End If

		For x = 0 To Me.Count - 1
			For y = 0 To riskFactorReferences.Count - 1
				' Same rule as the overload above: deleted entries in the argument do not hide
				' a reference.
				If Me.Item(x).RiskFactorCode = riskFactorReferences.Item(y).RiskFactorCode And _
				 riskFactorReferences.Item(y).IsDeleted = False Then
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
	''' Get the riskFactorReferences whose code matches a risk factor on the
	''' given risk factor list.  (Used to slice a risk factor collection down to the 
	'''   references so we can calculate the changes done to the risk factors 
	'''   by this component.)
	''' </summary>
	''' <param name="riskFactors">risk factors</param>
	''' <param name="copyHighRisk">copy the high risk flag too</param>
	''' <returns>RiskFactorReferences</returns>
	Public Function GetIntersection(ByVal riskFactors As RiskFactors, Optional ByVal copyHighRisk As Boolean = False, Optional ByVal useExtraFilters As Boolean = True) As RiskFactorReferences
		Dim x As Integer
		Dim y As Integer
		Dim intersection As New RiskFactorReferences

		If Not riskFactors Is Nothing Then
			For y = 0 To riskFactors.Count - 1
				For x = 0 To Me.Count - 1
					If Me.Item(x).RiskFactorCode = riskFactors.Item(y).RiskFactorCode And _
					 Not riskFactors.Item(y).IsDeleted Then
					    ' Continue For skips only the current reference, not the risk factor.
					    ' A blank AgeCategoryId, AmountBreastfeeding or AmountBreastfeeding2
					    ' on the risk factor matches any reference value. Visual Basic treats
					    ' Nothing as equal to "", so a Nothing field also matches anything.
					    ' WicStatusCode must always match exactly.
					    If useExtraFilters AndAlso Not (Me.Item(x).WicStatusCode = riskFactors.Item(y).WicStatusCode And _
                           (Me.Item(x).AgeCategoryCode = riskFactors.Item(y).AgeCategoryId Or riskFactors.Item(y).AgeCategoryId = "") And _
                           (Me.Item(x).AmountBreastfeeding = riskFactors.Item(y).AmountBreastfeeding Or riskFactors.Item(y).AmountBreastfeeding = "") And _
                           (Me.Item(x).AmountBreastfeeding2 = riskFactors.Item(y).AmountBreastfeeding2 Or riskFactors.Item(y).AmountBreastfeeding2 = "")) Then Continue For
                           ' Matched references are changed in place. IsDeleted is cleared, and
                           ' AssignmentMethod (plus IsHighRisk when copyHighRisk is set) is
                           ' copied from the risk factor.
                           Me.Item(x).IsDeleted = False
                           Me.Item(x).AssignmentMethod = riskFactors.Item(y).AssignmentMethod
                           If copyHighRisk Then
                               Me.Item(x).IsHighRisk = riskFactors.Item(y).IsHighRisk
                           End If
                           intersection.Add(Me.Item(x))
                           ' Only the first matching reference is taken for each risk factor. Two
                           ' risk factors matching one reference add it twice.
                           Exit For
                       End If
                   Next
               Next
           End If

		Return intersection
	End Function

	''' <summary>
	''' Computes the changes between a collection of riskFactors and a collection of
	'''   riskfactorreferences. The reason for this code is so that the save
	'''   methods can take the list of risk factors and return only the risk
	'''   factor references (the changes.)
	''' </summary>
	''' <param name="riskFactors">A collection of RiskFactor objects with a Deleted member</param>
	''' <returns>RiskFactorReferences collection of changes</returns>
	''' <remarks>This Method was not using the Code/Description properly and was causing the 
	''' optimizer to get the incorrect information. 
	''' </remarks>
	Public Function GetChanges(ByVal riskFactors As RiskFactors) As RiskFactorReferences
		Dim changes As New RiskFactorReferences
		If Not riskFactors Is Nothing Then
			Dim i As Integer
			For i = 0 To riskFactors.Count - 1
				Dim newrf As RiskFactor = riskFactors.Item(i)
				If newrf.IsDeleted Then
					'The risk factor reference should be deleted
					'In newrf, the RiskCodeDescription is really referred to
					' by RiskFactorCode (which stores the code)
					Dim after As New RiskFactorReference
					' A deleted risk factor always yields a new reference with IsDeleted True,
					' whether or not this collection holds a match.
					after.RiskFactorCode = newrf.RiskFactorCode
					after.WicStatusCode = newrf.WicStatusCode
					after.AgeCategoryCode = newrf.AgeCategoryId
					after.AmountBreastfeeding = newrf.AmountBreastfeeding
                       after.AmountBreastfeeding2 = newrf.AmountBreastfeeding2
					' IsCpaAssigned is True only for assignment method "C" or "B". Any other
					' value, blank included, gives False.
					after.IsCpaAssigned = newrf.AssignmentMethod = "C" Or newrf.AssignmentMethod = "B"
					after.IsDeleted = newrf.IsDeleted
					after.IsHighRisk = newrf.IsHighRisk
					after.AssignmentMethod = newrf.AssignmentMethod
					changes.Add(after)
				Else
					'Not deleted so check list for traits (new or changed)
					Dim j As Integer
					For j = 0 To Me.Count - 1
						Dim before As RiskFactorReference = Me.Item(j)
						' All five fields must be equal here, so a blank age or breastfeeding
						' value matches only another blank. Every matching reference is
						' updated and added. A non-deleted risk factor with no match adds
						' nothing.
						If before.RiskFactorCode = newrf.RiskFactorCode AndAlso
						before.WicStatusCode = newrf.WicStatusCode AndAlso
						before.AgeCategoryCode = newrf.AgeCategoryId AndAlso
						before.AmountBreastfeeding = newrf.AmountBreastfeeding AndAlso
                           before.AmountBreastfeeding2 = newrf.AmountBreastfeeding2 Then
							'Risk Code Description Code 
							' is the unique ID. Code is used to store Code
							' (which goes against documentation, so forgive me)
							before.IsCpaAssigned = newrf.AssignmentMethod = "C" Or newrf.AssignmentMethod = "B"
							before.IsDeleted = newrf.IsDeleted
							before.IsHighRisk = newrf.IsHighRisk
							before.AssignmentMethod = newrf.AssignmentMethod
                               changes.Add(before)
                           End If
                       Next j
				End If
			Next i
		End If
		Return changes
	End Function
End Class
