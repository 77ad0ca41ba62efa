Imports System.ComponentModel
Imports System.Windows.Forms
Imports WIC.Windows.Common
Imports WIC.Vendor

Partial Public Class AppWizUserControlBase
	Inherits UserControl

#Region " FIELDS "

	''' <summary>
	''' Starts as a new instance so the getter has an object to fill before any value is
	''' assigned.
	''' </summary>
	Protected mVendorInfo As VendorInfo = New VendorInfo()
	Protected mWizardMode As FormModeTypeEnum

#End Region
#Region " CONSTRUCTOR AND DESTRUCTOR "

	Public Sub New()
		MyBase.New()

		'This call is required by the Windows.Forms Form Designer.
		InitializeComponent()

		'Add any initialization after the InitializeComponent() call
	End Sub

#End Region
#Region " PROPERTIES "

	<DesignerSerializationVisibilityAttribute(DesignerSerializationVisibility.Hidden)> _
	Public Property VendorInfo() As VendorInfo
		Get
			' Reading the property first lets the derived panel copy its current control
			' values into mVendorInfo, so every read has that side effect.
			OnGetControlValues()
			Return mVendorInfo
		End Get
		Set(ByVal value As VendorInfo)
			mVendorInfo = value

			' Values are pushed into the controls only when SpiritRunMode is True; otherwise
			' the object is only stored.
			If WIC.Common.modDBHelper.SpiritRunMode Then
				OnSetControlValues()
			End If
		End Set
	End Property

	Public Property WizardMode() As FormModeTypeEnum
		Get
			Return mWizardMode
		End Get
		Set(ByVal value As FormModeTypeEnum)
			mWizardMode = value

			' Only DefaultReadOnly acts here. Setting another mode afterwards does not enable
			' the controls again.
			If mWizardMode = FormModeTypeEnum.DefaultReadOnly Then
				MakeAllControlsReadonly()
			End If
		End Set
	End Property

#End Region
#Region " METHODS "

	' This method will be overrided in derived class in order to
	' get its values from its controls and set it to VendorInfo object
	Protected Overridable Sub OnGetControlValues()
	End Sub

	' This method will be overrided in derived class in order to
	' set its Control values from VendorInfo object
	Protected Overridable Sub OnSetControlValues()
	End Sub

	'Verify that required fields are valued.
	Public Overridable Sub Verify()
	End Sub

	'Make all controls on the form read-only.
	Protected Overridable Sub MakeAllControlsReadonly()
		' Goes only one level into GroupBox children; deeper containers are disabled as a
		' whole. Text boxes become ReadOnly rather than disabled; everything else is disabled.
		For Each ctl As Control In Me.Controls
			If TypeOf ctl Is WIC.Windows.Common.GroupBox Then
				For Each ctl1 As Control In ctl.Controls
					If TypeOf ctl1 Is RadioButton _
							Or TypeOf ctl1 Is WIC.Windows.Common.UltraMaskedEditControl _
							Or TypeOf ctl1 Is ComboBox _
							Or TypeOf ctl1 Is Button _
							Or TypeOf ctl1 Is CheckBox _
							Or TypeOf ctl1 Is ListBox _
							Or TypeOf ctl1 Is Infragistics.Win.UltraWinSchedule.UltraCalendarCombo Then
						ctl1.Enabled = False
					ElseIf TypeOf ctl1 Is TextBoxBase Then
						CType(ctl1, TextBoxBase).ReadOnly = True
					Else
						ctl1.Enabled = False
					End If
				Next
			ElseIf TypeOf ctl Is ListControl _
					Or TypeOf ctl Is ButtonBase _
					Or TypeOf ctl Is WIC.Windows.Common.UltraMaskedEditControl _
					Or TypeOf ctl Is CheckBox Then
				ctl.Enabled = False
			ElseIf TypeOf ctl Is TextBoxBase Then
				CType(ctl, TextBoxBase).ReadOnly = True
			Else
				ctl.Enabled = False
			End If
		Next
	End Sub

	'Make specified control to be read only.
	Protected Overridable Sub MakeControlReadOnly(ByVal Ctl As Control)
		Dim aCtl As Control
		Dim strBaseClass As String

		' The match is on the name of the direct base type only. For Panel, SplitContainer and
		' GroupBox it compares against the name of their base type, not their own.
		strBaseClass = Ctl.GetType.BaseType.Name

		If strBaseClass = "AppWizUserControlBase" _
					OrElse strBaseClass = GetType(Panel).BaseType.Name _
					OrElse strBaseClass = GetType(SplitContainer).BaseType.Name _
					OrElse strBaseClass = GetType(WIC.Windows.Common.GroupBox).BaseType.Name Then

			For Each aCtl In Ctl.Controls
				MakeControlReadOnly(aCtl)
			Next

		Else
			' The exact type name is checked, so subclasses of TextBox or DataGridView fall to
			' Case Else and are disabled. Labels are left unchanged.
			Select Case Ctl.GetType.Name
				Case GetType(TextBox).Name
					CType(Ctl, TextBox).ReadOnly = True
				Case GetType(DataGridView).Name
					CType(Ctl, DataGridView).ReadOnly = True
				Case GetType(Label).Name
					' In this case, do nothing
				Case Else
					Ctl.Enabled = False
			End Select
		End If
	End Sub

#End Region
End Class
