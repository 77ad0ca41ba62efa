' Declares a single parameterless Reset method for implementing types to provide.
Namespace WIC.Common
Public Interface IReset
	Sub Reset()
End Interface

End Namespace
