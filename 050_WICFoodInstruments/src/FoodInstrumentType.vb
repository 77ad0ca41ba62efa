' Holds one food instrument type record (its code, a Lowvar flag and create/modify audit stamps)
' and turns it into SQL insert text for the FoodInstrumentType table. The constructor runs
' InitObject, which loads the field mappings into FieldValues and then resets every field to an
' empty string, False or DateTime.MinValue. Callers set the properties afterwards and then call
' CreateInsert. CreateInsert reads them through the getters, so the statement carries the values
' in place at that moment.
Imports WIC.FoodInstruments.Enums
Imports WIC.FoodInstruments.Mapping

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base

Public Class FoodInstrumentType
    Inherits BusinessObject


#Region " Private Data Members "

    Private mFoodInstrumentTypeCode As String
    Private mLowvar As Boolean
    Private mCreateUserId As String
    Private mCreateDate As DateTime
    Private mModifyUserId As String
    Private mModifyDate As DateTime


#End Region

#Region " Public Properties "

    Public Property FoodInstrumentTypeCode() As String
        Get
            Return mFoodInstrumentTypeCode
        End Get
        Set(ByVal Value As String)
            mFoodInstrumentTypeCode = Value
        End Set
    End Property

    Public Property Lowvar() As Boolean
        Get
            Return mLowvar
        End Get
        Set(ByVal Value As Boolean)
            mLowvar = Value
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
        InitObject()
    End Sub

#End Region

#Region " Private Methods "

#End Region

#Region " Protected Methods "
    Protected Overrides Sub InitObject()
        FieldMappings = FoodInstrumentTypeMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mFoodInstrumentTypeCode = ""
        mLowvar = False
        mCreateUserId = ""
        ' Assigning Nothing to a DateTime stores DateTime.MinValue, and CreateInsert treats that
        ' value as unset and writes NULL.
        mCreateDate = Nothing
        mModifyUserId = ""
        mModifyDate = Nothing

    End Sub
#End Region
#Region " Public Methods "
    Public Overrides Sub Verify()
    End Sub

    Public Function CreateInsert() As String
        ' The statement is built as literal text, not parameters, so each string value has its
        ' single quotes doubled; for example O'Neil becomes 'O''Neil'.
        Dim sql As String = " insert into FoodInstrumentType (FoodInstrumentType, LowVar,  CREATEUSERID, CREATEDTTM, MODIFYUSERID, MODIFYDTTM) "
        ' The code is always quoted, even when empty, so an unset code is written as '' rather
        ' than NULL.
        sql = sql & " values ( '" & Replace(FoodInstrumentTypeCode, "'", "''") & "', "
        ' False is stored as NULL, not as a false value; True goes through CType to String and is
        ' written as the quoted text 'True'.
        If Lowvar = False Then
            sql = sql + "NULL, "
        Else
            sql = sql + "'" + CType(Lowvar, String) + "', "
        End If
        If CreateUserId = "" Then
            sql = sql + "NULL, "
        Else
            sql = sql & "'" & Replace(CreateUserId, "'", "''") & "', "
        End If
        ' Dates are written with the current culture's default ToString format, so how the
        ' database reads them depends on the thread's culture settings.
        If CreateDate = Nothing Then
            sql = sql + "NULL, "
        Else
            sql = sql & "'" & CreateDate.ToString & "', "
        End If

        If ModifyUserId = "" Then
            sql = sql + "NULL, "
        Else
            sql = sql & "'" & Replace(ModifyUserId, "'", "''") & "', "
        End If
        If ModifyDate = Nothing Then
            sql = sql + "NULL "
        Else
            sql = sql & "'" & ModifyDate.ToString & "' "
        End If
        sql = sql & ") "

        Return sql
    End Function

#End Region
#Region " Reflection Seed "

#End Region

End Class
