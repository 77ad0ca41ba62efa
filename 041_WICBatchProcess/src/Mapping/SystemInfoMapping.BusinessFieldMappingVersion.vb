Namespace Mapping

    ''' <summary>
    ''' This class defines the database field <-> class property mapping
    ''' </summary>
    ''' <remarks></remarks>
    Public Class SystemInfoMapping

#Region "  "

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


                    ' All version fields are mapped as strings, so they are carried as stored text
                    ' with no numeric comparison.
                    .Add(New BusinessFieldMapping("MachineId", "MachineId", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("ServiceSiteDBVersion", "ServiceSiteDBVersion", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("SystemAdminVersion", "SystemAdminVersion", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("QueueManagerVersion", "QueueManagerVersion", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("ReferenceDBVersion", "ReferenceDBVersion", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("StatewideDBVersion", "StatewideDBVersion", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("ServiceSiteId", "ServiceSiteId", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("VendorDBVersion", "VendorDBVersion", BusinessFieldMapping.FieldType.DBString, 0))

                    ' This is the only date column besides the audit fields.
                    .Add(New BusinessFieldMapping("EODLastRunDate", "EODLastRunDate", BusinessFieldMapping.FieldType.DBDateTime, 0))

                    ' These four audit columns match the ones in StatusHistoryMapping.
                    .Add(New BusinessFieldMapping("CreateUserId", "CreateUserId", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("CreateDate", "CreateDate", BusinessFieldMapping.FieldType.DBDateTime, 0))
                    .Add(New BusinessFieldMapping("ModifyUserId", "ModifyUserId", BusinessFieldMapping.FieldType.DBString, 0))
                    .Add(New BusinessFieldMapping("ModifyDate", "ModifyDate", BusinessFieldMapping.FieldType.DBDateTime, 0))

                End With

            End If

            ' The list is built on the first call only and shared afterwards. Changes to it affect
            ' every SystemInfo instance.
            Return mMappings

        End Function


#End Region

    End Class

End Namespace
