' Builds a field-to-column map for the UserProfile table. It covers only the user id, password,
' inactive date, active flag and name columns, which is fewer columns than UserProfileMapping
' maps.
Option Strict On

Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS.DataAccess.Base

Namespace WIC.Security.Mapping

    Public Class UserMapping
        Inherits MappingBase

        ''' <summary>
        ''' Holds the collection from the most recent GetMappings call. Each call replaces it with a
        ''' new instance, so later calls never change a collection that was returned earlier.
        ''' </summary>
        Private Shared Mappings As FieldMappings

        Public Overloads Shared Function GetMappings() As DataAccess.FieldMappings

            Mappings = New FieldMappings

            With Mappings
                .TableName = "UserProfile"
                .Add(New FieldMapping("UserId", "UserID", True, "String", DataType.VarChar, 20))
                .Add(New FieldMapping("Password", "Password", False, "String", DataType.VarChar, 24))
                .Add(New FieldMapping("InActiveDate", "InActiveDate", False, "Date", DataType.DateTime))
                ' The Active column (Y: active, as UserProfile.IsActive writes it) as a one-character
                ' Boolean; IsInActive is its opposite.
                .Add(New FieldMapping("IsActive", "Active", False, "Boolean", DataType.VarChar, 1))
                .Add(New FieldMapping("FirstName", "FirstName", True, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("LastName", "LastName", True, "String", DataType.VarChar, 50))
                .Add(New FieldMapping("MiddleInitial", "MiddleInitial", True, "String", DataType.VarChar, 1))
            End With

            Return Mappings
        End Function

    End Class

End Namespace
