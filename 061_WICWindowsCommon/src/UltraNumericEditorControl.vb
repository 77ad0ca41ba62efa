Imports Infragistics.Win.UltraWinEditors
''********************************************************************************
'Class Name - UltraNumericEditorControl
'
' Description - Numeric editor of the WIC windows, displayed light gray when disabled
'               (the numeric counterpart of UltraMaskedEditControl).
'*********************************************************************************

Public Class UltraNumericEditorControl
    Inherits Infragistics.Win.UltraWinEditors.UltraNumericEditor

    Public Sub New(ByVal container As System.ComponentModel.IContainer)
        MyClass.New()
        ' When a container is given, the control joins it and is disposed along with it.
        If Not (container Is Nothing) Then
            container.Add(Me)
        End If
    End Sub

    Public Sub New()
        MyBase.New()
        Me.Appearance.ForeColorDisabled = System.Drawing.SystemColors.InactiveCaptionText
    End Sub

End Class
