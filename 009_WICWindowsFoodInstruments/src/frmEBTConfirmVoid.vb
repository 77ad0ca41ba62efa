' Declares a form type with an empty body, inheriting its behavior from the base Form class.
Imports DRALENIA.BPDS.Windows.Core

Public Class frmEBTConfirmVoid
    Inherits DRALENIA.BPDS.Windows.Forms.Form

End Class
