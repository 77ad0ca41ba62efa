' Gives one place to reach the business-rule, age-category and risk-factor lookups, creating each
' helper only when its property is first read, and gathers their NeedsSaved events into one flag
' that stays True until a caller sets it back to False.
Imports WIC.Utilities.dsReferenceDataTableAdapters

Public Class WebReferenceData


	Dim WithEvents mWebBusinessRules As WebBusinessRules
	Dim WithEvents mWebAgeCategories As WebAgeCategories
	Dim WithEvents mWebRiskFactorReferences As WebRiskFactorReferences

	Private mNeedsSaved As Boolean = False


	Public Property NeedsSaved As Boolean
		Get
			Return mNeedsSaved
		End Get
		Set(ByVal value As Boolean)
			mNeedsSaved = value
		End Set
	End Property

	Public ReadOnly Property BusinessRules() As WebBusinessRules
		Get
			If mWebBusinessRules Is Nothing Then
				mWebBusinessRules = New WebBusinessRules
			End If
			Return mWebBusinessRules
		End Get
	End Property


	Public ReadOnly Property AgeCategories() As WebAgeCategories
		Get
			If mWebAgeCategories Is Nothing Then
				mWebAgeCategories = New WebAgeCategories
			End If
			Return mWebAgeCategories
		End Get
	End Property

	Public ReadOnly Property RiskFactorReferences() As WebRiskFactorReferences
		Get
			If mWebRiskFactorReferences Is Nothing Then
				mWebRiskFactorReferences = New WebRiskFactorReferences
			End If
			Return mWebRiskFactorReferences
		End Get
	End Property


	''' <summary>
	''' One handler serves all three helpers; WithEvents hooks it up as each field is assigned, so a
	''' helper's events arrive only after its property has created it.
	''' </summary>
	Private Sub mChild_NeedsSaved() Handles mWebBusinessRules.NeedsSaved, mWebRiskFactorReferences.NeedsSaved, mWebAgeCategories.NeedsSaved
		mNeedsSaved = True
	End Sub

End Class
