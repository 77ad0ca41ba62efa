' Base for business objects that collect validation failures as broken rules and throw them
' together from Verify. AddBrokenRule replaces placeholders in a message with display labels
' looked up in MappingText by tag ID, and records the first tag as the control to focus.
' ColumnIndex and PropertyIndex map column and property names to positions in FieldMappings.
' SetKeysForDelete uses those positions to reach the matching FieldValues entry. Subclasses supply
' CheckData.
Imports DRALENIA.BPDS.DataAccess
Imports System.Web

Namespace WIC.Common

    Public MustInherit Class BusinessObjectWithValidation
        Inherits DRALENIA.BPDS.BusinessObject

#Region " Member Variables "

        Private mColumnIndex As Dictionary(Of String, Integer) = Nothing
		Private mMappingText As Dictionary(Of String, String) = Nothing
		Private mPropertyIndex As Dictionary(Of String, Integer) = Nothing
        Private mResourceManager As ResourceManager = Nothing

#End Region

#Region " Public Properties "

        <Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property ColumnIndex() As Dictionary(Of String, Integer)
            Get

                If mColumnIndex Is Nothing Then
                    mColumnIndex = New Dictionary(Of String, Integer)
                End If

                ' When FieldMappings is Nothing, the existing dictionary, possibly empty, is
                ' returned unchanged.
                If Me.FieldMappings IsNot Nothing Then
                    ' The cache is rebuilt only when its count differs from FieldMappings, for
                    ' example 3 cached names against 4 mappings. Two mappings sharing a ColumnName
                    ' make Add throw ArgumentException.
                    If Me.FieldMappings.Count <> mColumnIndex.Count Then
                        mColumnIndex.Clear()
                        For i As Integer = 0 To Me.FieldMappings.Count - 1
                            mColumnIndex.Add(Me.FieldMappings.Item(i).ColumnName, i)
                        Next
                    End If
                End If

                Return mColumnIndex
            End Get

        End Property

        <Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property MappingText() As Dictionary(Of String, String)
            Get

                ' The dictionary is created empty and is never filled in this class. Every tag ID
                ' passed to AddBrokenRule needs a label here, or the lookup there throws
                ' KeyNotFoundException.
                If mMappingText Is Nothing Then
                    mMappingText = New Dictionary(Of String, String)
                End If

                Return mMappingText

            End Get
        End Property

        <Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property PropertyIndex() As Dictionary(Of String, Integer)
            Get

                If mPropertyIndex Is Nothing Then
                    mPropertyIndex = New Dictionary(Of String, Integer)
                End If

                If Me.FieldMappings IsNot Nothing Then
                    ' Uses the same count-based rebuild as ColumnIndex, keyed by PropertyName;
                    ' each value is the mapping's position, which is also used to index
                    ' FieldValues.
                    If Me.FieldMappings.Count <> mPropertyIndex.Count Then
                        mPropertyIndex.Clear()
                        For i As Integer = 0 To Me.FieldMappings.Count - 1
                            mPropertyIndex.Add(Me.FieldMappings.Item(i).PropertyName, i)
                        Next
                    End If
                End If

                Return mPropertyIndex
            End Get
        End Property

        ''' <summary>
        ''' The resource manager used to get the control labels to display
        ''' </summary>
        <Xml.Serialization.XmlIgnore()> _
        Public ReadOnly Property ResourceManager() As ResourceManager
            Get
                If mResourceManager Is Nothing Then
                    mResourceManager = New ResourceManager
                End If

                Return mResourceManager
            End Get
        End Property

#End Region

#Region " Public Methods "

        Public Overrides Sub Verify()

            ' Throws one BusinessObjectException that carries every collected rule; when
            ' BrokenRules is Nothing or empty, it returns normally.
            If BrokenRules IsNot Nothing AndAlso BrokenRules.Count > 0 Then
                Throw New DRALENIA.BPDS.BusinessObjectException(BrokenRules)
            End If

        End Sub

        Public Function AddBrokenRule(ByVal message As String, ByVal ParamArray tagIDs() As String) As Boolean
            ' Records the rule with an empty source and level None.
            Return AddBrokenRule(String.Empty, DRALENIA.BPDS.Rule.LevelTypeEnum.None, message, tagIDs)
        End Function

        Public Function AddBrokenRule(ByVal source As String, ByVal level As DRALENIA.BPDS.Rule.LevelTypeEnum, ByVal message As String, ByVal ParamArray tagIDs() As String) As Boolean
            Dim aControls As New List(Of String)
            Dim tagID As String = String.Empty
            Dim sControlNameList As String = String.Empty

            ' An empty or Nothing message adds nothing and returns False; with no tag IDs, the
            ' message is stored with no replacements.
            If Not (message Is Nothing) AndAlso message.Length > 0 Then
                'Replace tag with associated value
                For i As Integer = 0 To tagIDs.Length - 1

                    tagID = tagIDs(i)

                    'Keep track of the control name that will need focus set on it
                    If i = 0 Then
                        ' Only the first tag becomes the control name stored with the rule; later
                        ' tags only supply text.
                        sControlNameList = tagID
                        message = message.Replace("{" & tagID & "}", MappingText(tagID))
                        message = message.Replace("{" & CStr(i) & "}", MappingText(tagID))
                        message = message.Replace("{Control Label}", MappingText(tagID))
                    Else
                        message = message.Replace("{" & tagID & "}", MappingText(tagID))
                        message = message.Replace("{" & CStr(i) & "}", MappingText(tagID))
                        message = message.Replace("{Control Label " & i & "}", MappingText(tagID))
                    End If
                Next

                BrokenRules.Add(level, message, source, sControlNameList)
                Return True
            End If
            Return False

        End Function

        ''' <summary>
        ''' For each primary-key mapping, copies the current property value into its FieldValue's
        ''' OriginalValue, so the original and current key values agree afterwards. The entry is
        ''' found at the mapping's own position through PropertyIndex, which relies on FieldValues
        ''' holding one entry per mapping, in the same order.
        ''' </summary>
        Public Sub SetKeysForDelete()
            Dim oFieldMapping As FieldMapping = Nothing
            Dim oFieldValue As FieldValue = Nothing

            For ii As Integer = 0 To Me.FieldMappings.Count - 1

                oFieldMapping = Me.FieldMappings.Item(ii)

                If oFieldMapping IsNot Nothing AndAlso oFieldMapping.IsPrimaryKey Then
                    oFieldValue = Me.FieldValues.Item(PropertyIndex.Item(oFieldMapping.PropertyName))
                    If oFieldValue IsNot Nothing Then
                        oFieldValue.OriginalValue = Me.GetValue(oFieldMapping.PropertyName)
                    End If
                End If

            Next ii

        End Sub

#End Region

        ''' <summary>
        ''' Each subclass must implement this; nothing in this class calls it.
        ''' </summary>
        Public MustOverride Sub CheckData()
    End Class
End Namespace
