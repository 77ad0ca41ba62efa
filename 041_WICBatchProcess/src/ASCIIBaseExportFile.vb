Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess

''' <summary>
''' This class is meant to be used as a Base class for all the Export ASCII files.
''' </summary>
''' <remarks></remarks>
Public Class ASCIIBaseExportFile
    Inherits BusinessObject

#Region " class fields "

    ' Private fields
    Private mQueryAdapter As DRALENIA.BPDS.DataAccess.DBHelper

#End Region

#Region " properties "

    ''' <summary>
    ''' Db adapter shared by all objects
    ''' </summary>
    ''' <value></value>
    ''' <remarks></remarks>
    Protected Property QueryAdapter() As DRALENIA.BPDS.DataAccess.DBHelper
        Get
            ' This class never assigns the adapter. It stays Nothing until a caller sets it,
            ' so reading it first returns Nothing.
            Return mQueryAdapter
        End Get
        Set(ByVal value As DRALENIA.BPDS.DataAccess.DBHelper)
            mQueryAdapter = value
        End Set
    End Property

#End Region

#Region " methods "

    ''' <summary>
    ''' empty method - needed to prevent error when object is created, as abstract method NOT trapped when run from batch
    ''' </summary>
    ''' <remarks></remarks>
    Protected Overrides Sub InitObject()

    End Sub

    ''' <summary>
    ''' empty method - needed to prevent error when object is created, as abstract method NOT trapped when run from batch
    ''' </summary>
    ''' <remarks></remarks>
    Public Overrides Sub Verify()

    End Sub

#End Region

End Class
