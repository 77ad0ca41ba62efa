Option Strict On
Imports System.Web
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports WIC.Common
Imports WIC.Common.Utilities

Namespace WIC.Security

End Namespace
