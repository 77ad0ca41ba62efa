' Opens application windows for callers and turns any failure during launch into a HandleException
' event that carries the exception and a short description. Callers therefore subscribe to that
' event rather than catching exceptions from these methods.
Imports DRALENIA.BPDS.Windows
Imports DRALENIA.BPDS.Windows.Forms
Imports Wic.Windows.Common

Namespace FormManager
Public Enum FormsEnum
	None
	AlertHistory = 1
	DeleteRecords = 14
	ECTrackingLog = 15

    AccountBalance = 69
    ActionDates = 70

    UpdateAgencyName = 81


End Enum
Public Class FormManager
	Implements ICloseRequestListener
	Public Property OriginatingForm As Form
	Public Property CustomParameters As Object

	''' <summary>
	''' Casts the untyped CustomParameters holder, so callers must have stored an ArrayList there;
	''' any other type makes the cast throw.
	''' </summary>
	Public ReadOnly Property CustomParametersList As System.Collections.ArrayList
		Get
			Return CType(CustomParameters, System.Collections.ArrayList)
		End Get
	End Property

	Public ReadOnly Property CustomParametersString As String
		Get
			Return CustomParameters.ToString
		End Get
	End Property

	Public Event CloseRequested(sender As Object, e As EventArgs) Implements ICloseRequestListener.CloseRequested
	Public Event HandleException(ex As Exception, FormTitle As String)
	Public Event HandleBusinessException(ex As DRALENIA.BPDS.Rule.BusinessException, FormTitle As String)


	Public Sub LaunchBaseForm()

		Try
			Dim NewForm As New BaseForm()


            NewForm.Show()

		Catch ex As Exception
			RaiseEvent HandleException(ex, "")
		End Try
	End Sub

    Public Sub LaunchActionDatesForm()
        Try
            ' The action dates dialog gets its icon and caption from ResourceManager, is shown
            ' modally, and is disposed by the Using block once it closes.
            Using frm As New VendorList.frmActionDates(ResourceManager.Icons(ResourceManager.IconResourceLocatorTypeEnum.iActionDate), ResourceManager.GetString(ResourceManager.TextResourcesEnum.ActionDatesDlgCaption))
                frm.ShowDialog()
            End Using
        Catch ex As Exception
            RaiseEvent HandleException(ex, "launching the ActionDates Window")
        End Try

    End Sub


End Class
End Namespace
