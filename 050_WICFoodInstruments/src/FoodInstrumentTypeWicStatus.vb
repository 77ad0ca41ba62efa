' Links a food instrument type to a WIC status and builds the SQL that records that link. Its
' constructor does not call InitObject, so the mappings and the empty-string defaults are set only
' once InitObject runs. CreateInsert uses only the FoodInstrumentType property and the instrument
' id passed in. The statement reads the WIC status and create user from the instrument's set, not
' from this object's WicStatusCode or CreateUserId.
Imports WIC.FoodInstruments.Mapping

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class FoodInstrumentTypeWicStatus
    Inherits BusinessObject


#Region " Private Data Members "

    Private mFoodInstrumentType As String
    Private mWicStatusCode As String
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime

#End Region

#Region " Public Properties "

    Public Property FoodInstrumentType() As String
        Get
            Return mFoodInstrumentType
        End Get
        Set(ByVal Value As String)
            mFoodInstrumentType = Value
        End Set
    End Property

    Public Property WicStatusCode() As String
        Get
            Return mWicStatusCode
        End Get
        Set(ByVal Value As String)
            mWicStatusCode = Value
        End Set
    End Property

    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Public Property CreateDate() As DateTime
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As DateTime)
            mCreateDate = Value
        End Set
    End Property

    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Public Property ModifyDate() As DateTime
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As DateTime)
            mModifyDate = Value
        End Set
    End Property

#End Region

#Region " Constructors "

    Public Sub New()
    End Sub

#End Region

#Region " Private Methods "
#End Region

#Region " Protected Methods "
    Protected Overrides Sub InitObject()
        FieldMappings = FoodInstrumentTypeWicStatusMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mFoodInstrumentType = ""
        mWicStatusCode = ""
        mCreateUserId = ""
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing
    End Sub
#End Region
#Region " Public Methods "

    Public Overrides Sub Verify()

    End Sub
    Public Function CreateInsert(ByVal FoodInstrumentID As Integer) As String
        'Do Insert ignoring items not in the bridge table
        Dim sql As String = " INSERT INTO FoodInstrumentTypeWICStatus (FoodInstrumentType, WICStatus,  CREATEUSERID, CREATEDTTM) "
        ' The status and create user come from the FoodInstrumentSet row, and the create time is
        ' the database server's GetDate(); the modify columns are left out of the insert.
        sql &= " SELECT '" & Replace(Me.FoodInstrumentType, "'", "''") & "', FIS.WICSTATUS, FIS.CREATEUSERID, GetDate()"
        sql &= " FROM FoodInstrument FI JOIN FoodInstrumentSet FIS on FI.FoodinstrumentSetID = FIS.FoodInstrumentSetid"
        ' If the id matches no instrument, or the instrument has no matching set row, the SELECT
        ' yields no rows and nothing is inserted.
        sql &= " WHERE FI.FoodInstrumentID = " & FoodInstrumentID & ""
        ' NOT EXISTS skips a type and status pair that is already present, so running the same
        ' statement twice adds no duplicate row.
        sql &= " AND NOT EXISTS"
        sql &= " (SELECT 1 FROM FoodInstrumentTypeWICStatus FIW WHERE FIW.FOODINSTRUMENTTYPE = '" & Replace(Me.FoodInstrumentType, "'", "''") & "' AND FIW.WICSTATUS = FIS.WICSTATUS)"

        Return sql
    End Function

#End Region
#Region " Reflection Seed "
#End Region
End Class
