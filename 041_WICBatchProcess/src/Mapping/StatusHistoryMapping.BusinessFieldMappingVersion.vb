Namespace Mapping

    ''' <summary>
    ''' This class defines the mapping between the StatusHistory class fields and the table and views.
    ''' </summary>
    Public Class StatusHistoryMapping

#Region " privately declared variables "

        ' Define the object database mapping fields and properties.
        Private Shared mMappings As Generic.List(Of BusinessFieldMapping)

#End Region

#Region " mapping "


        ''' <summary>
        ''' Initializes the database mapping collection and returns the mapping list.
        ''' </summary>
        ''' <returns>Object's database mapping fields collection</returns>
        ''' <remarks></remarks>
        Public Shared Function GetMappings() As Generic.List(Of BusinessFieldMapping)

            ' built-in database mapping mechanism
            If mMappings Is Nothing Then

                ' initialize the mapping object
                mMappings = New Generic.List(Of BusinessFieldMapping)

                ' map the class properties to the database
                With mMappings
                    ' Property and column names are spelled the same in every entry. They must
                    ' stay in step with the StatusHistoryItem property names.
                    .Add(New BusinessFieldMapping("StatusHistoryId", "StatusHistoryId", BusinessFieldMapping.FieldType.DBInt32, 0))
                    .Add(New BusinessFieldMapping("VendorId", "VendorId", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("Status", "Status", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("DateOfChange", "DateOfChange", BusinessFieldMapping.FieldType.DBDateTime, 0))
                    .Add(New BusinessFieldMapping("UpdateRecord", "UpdateRecord", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("CreateUserId", "CreateUserId", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("CreateDate", "CreateDate", BusinessFieldMapping.FieldType.DBDateTime, 0))
                    .Add(New BusinessFieldMapping("ModifyUserId", "ModifyUserId", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("ModifyDate", "ModifyDate", BusinessFieldMapping.FieldType.DBDateTime, 0))
                End With
            End If

            ' The list is built once on first call and shared. Every caller gets the same
            ' instance, so adding to it changes the mapping for all StatusHistoryItem objects.
            Return mMappings

        End Function


#End Region

    End Class

End Namespace
