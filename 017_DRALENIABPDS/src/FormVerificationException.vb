' Raises broken validation rules as an exception, either passing an existing rule set to the base
' or wrapping one new rule built from level and message.
Imports WIC.Base
Imports WIC.ServiceAgents.Infrastructure.UQL

Public Class FormVerificationException
	Inherits BusinessObjectException
	Public Sub New(ByVal BrokenRules As Rules)
		MyBase.New(BrokenRules)
	End Sub
	Public Sub New(ByVal level As Rule.LevelTypeEnum, ByVal message As String, Optional ByVal errorCode As String = "", Optional ByVal Tag As String = "")

		Dim pnew As New Rule(level, message, errorCode, Tag)
		' A fresh collection is assigned before adding, so this exception carries just the one
		' rule.
		MyBase.BrokenRules = New Rules()
		MyBase.BrokenRules.Add(pnew)
	End Sub
End Class
