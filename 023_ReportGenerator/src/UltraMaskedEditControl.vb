Imports Infragistics.Win.UltraWinMaskedEdit
''********************************************************************************
'Project Name - ReportGenerator
'Class Name - UltraMaskedEditControl
'
' Description - Masked edit control that is displayed light gray when disabled.
'*********************************************************************************

Public Class UltraMaskedEditControl
    Inherits Infragistics.Win.UltraWinMaskedEdit.UltraMaskedEdit

#Region "Component Designer generated code"
    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()
        ' When a container is given, the control joins it and is disposed along with it.
        If Not (container Is Nothing) Then
            container.Add(Me)
        End If
    End Sub
    Public Sub New()
        MyBase.New()
        InitializeComponent()
        ' Set after InitializeComponent so it lands on the finished appearance; disabled text
        ' then uses light gray.
        Me.Appearance.ForeColorDisabled = System.Drawing.Color.LightGray
    End Sub
#End Region

End Class
