#Region " Imports "
Imports WIC.Vendor
Imports WIC.Vendor.ClaimReconciliation
Imports WIC.FoodInstruments.ExceptionHelper
Imports cnWcPse = WIC.Windows.Common.Constants.WicPseudo
#End Region

''' <summary>
''' OK and Cancel close this dialog through their DialogResult values, also bound to Enter and Esc.
''' </summary>
Public Class frmVRLocateIssuance
    Inherits DRALENIA.BPDS.Windows.Forms.Form

#Region " Windows Form Designer generated code "

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

        'Add any initialization after the InitializeComponent() call
    End Sub

#End Region

End Class
