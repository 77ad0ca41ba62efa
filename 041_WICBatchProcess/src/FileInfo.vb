Option Explicit On 
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.BusinessObject

''' <summary>
''' Holds the parts of one file: header, detail records, trailer, bank reconciliation items and
''' physical file name. The first four start as new, empty objects, while BusinessObject and
''' PhysicalFileName start as Nothing.
''' </summary>
Public Class FileInfo
    Private mHeaderRecord As New HeaderRecord
    Private mDetailRecords As New BusinessObjectCollection
    Private mFileTrailer As New FileTrailer
    Private mBusinessObject As BusinessObject
    Private mBankReconcilations As New BankReconciliationItems
    ' Added to hold Physical File Name
    Private mPhysicalFileName As String
    Property HeaderRecord() As HeaderRecord
        Get
            Return mHeaderRecord
        End Get
        Set(ByVal Value As HeaderRecord)
            mHeaderRecord = Value
        End Set
    End Property
    Property DetailRecords() As BusinessObjectCollection
        Get
            Return mDetailRecords
        End Get
        Set(ByVal Value As BusinessObjectCollection)
            mDetailRecords = Value
        End Set
    End Property
    Property TrailerRecord() As FileTrailer
        Get
            Return mFileTrailer
        End Get
        Set(ByVal Value As FileTrailer)
            mFileTrailer = Value
        End Set
    End Property
    ''' <summary>
    ''' Not set by this class. Nothing until a caller assigns it.
    ''' </summary>
    Property BusinessObject() As BusinessObject
        Get
            Return mBusinessObject
        End Get
        Set(ByVal Value As BusinessObject)
            mBusinessObject = Value
        End Set
    End Property

    Property BankReconcilations() As BankReconciliationItems
        Get
            Return mBankReconcilations
        End Get
        Set(ByVal Value As BankReconciliationItems)
            mBankReconcilations = Value
        End Set
    End Property
    ''' <summary>
    ''' Property to get/set the name of the file.
    ''' </summary>
    ''' <value>A string representing ht ename of the file.</value>
    ''' <remarks>Modified to hold a string value instead of the value(Int32) used previously. 
    ''' This was changed to reduce the amount of coding to read and rename the file.</remarks>
    Public Property PhysicalFileName() As String
        Get
            Return mPhysicalFileName
        End Get
        Set(ByVal Value As String)
            mPhysicalFileName = Value
        End Set
    End Property


End Class
