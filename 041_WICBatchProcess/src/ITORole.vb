Imports DRALENIA.BPDS.DataAccess

'''<summary>
'''
'''    Table_Name: ITO_Role
''' Table_Owner: draleniaAdmin
''' Table_Area : 
'''
'''  Table_Description: This table contains information for specific security role needed by the application which is specifically used for filtering the dataviews. 
''' </summary>
<Database("WIC", "ITO_Role")> _
Public Class ITORole
    Inherits SingleTableObject


#Region " public constructors "

    ''' <summary>
    ''' parameterless constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' the call to Mybase.New MUST be the first call in this constructor
        MyBase.New(SingleTableObjectInitialize.AutoInit)
    End Sub

    ''' <summary>
    ''' constructor expecting the security id 
    ''' </summary>
    ''' <param name="itoId">The role's security id</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal itoId As String)
        ' the call to Mybase.New MUST be the first call in this constructor
        MyBase.New(SingleTableObjectInitialize.ManualInit)

        ' ManualInit above stops the base from initializing on its own. This constructor then
        ' loads the role by id on its own adapter with no transaction. The overload taking a
        ' connection and transaction loads within that transaction instead.
        Dim myAdapter As SqlDbAdapter = ConnectionHelper.GetAdapter(True)

        ' initialize the specified role
        Initialize(Nothing, myAdapter, itoId)
    End Sub

    ''' <summary>
    ''' constructor expecting the dbConnection, dbTransaction, and the role security id 
    ''' </summary>
    ''' <param name="itoId">The role security id</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal dbConnection As SqlDbConnection, _
                     ByVal dbTransaction As SqlDbTransaction, _
                     ByVal itoId As String)
        ' the call to Mybase.New MUST be the first call in this constructor
        MyBase.New(SingleTableObjectInitialize.ManualInit)

        ' initialize the specified role
        Initialize(dbTransaction, dbConnection.GetTransactional, itoId)
    End Sub

#End Region

End Class
