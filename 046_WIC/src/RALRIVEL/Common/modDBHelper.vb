' Helpers around the BPDS business objects: Load fills a BusinessObjectCollection from a SQL query
' through DBHelper, and the other routines rewrite each field's OriginalValue so that later BPDS
' operations see an object as new, changed or keyed to its current values. DeleteBeforeLoad runs
' CopyCurrentKeyToOriginalKey and then DBHelper.Delete, so the delete targets the object's current
' key. A module-wide flag, set once by SetSpriritRunMode, records whether the program has left
' design mode. The field routines index FieldValues by the same position as FieldMappings, so the
' two lists must line up entry for entry.
Imports DRALENIA.BPDS
Imports DRALENIA.BPDS.Base
Imports DRALENIA.BPDS.DataAccess
Imports System.Data.SqlClient
Imports System.Reflection
Namespace WIC.Common
Public Module modDBHelper

#Region " Load data using DBHelper "

    ''' <summary>
    ''' Reads the whole result set into a DataSet, then turns each row of the first table into a new
    ''' business object through DBHelper.Load and appends it to the collection in row order. The
    ''' element type is the return type of the first property that reflection lists on the
    ''' collection's type, so that property must return a concrete BusinessObject type with a
    ''' parameterless constructor.
    ''' </summary>
    Public Sub Load(ByVal DBHelper As DBHelper, ByVal SQL As String, ByVal BOCollection As BusinessObjectCollection)
        Dim da As New SqlDataAdapter(SQL, CType(DBHelper.DatabaseConnection, SqlConnection))

        Dim dsData As New DataSet

        Try
            da.Fill(dsData)

            Dim boCurrent As BusinessObject

            For Each rdrCurrent As DataRow In dsData.Tables(0).Rows
                boCurrent = CType(Activator.CreateInstance( _
                    BOCollection.GetType().GetDefaultMembers()(0) _
                        .ReflectedType().GetProperties()(0) _
                            .GetGetMethod(False).ReturnType), BusinessObject)

                DBHelper.Load(rdrCurrent, boCurrent)
                BOCollection.Add(boCurrent)
                boCurrent = Nothing
            Next
        Finally
        End Try
    End Sub

    ''' <summary>
    ''' Clearing every OriginalValue leaves the object with no recorded original state, its key
    ''' included.
    ''' </summary>
    Public Sub ConvertToNewObject(ByVal bo As BusinessObject)
        For i As Integer = 0 To bo.FieldValues.Count - 1
            bo.FieldValues(i).OriginalValue = Nothing
        Next
    End Sub

    Public Sub DeleteBeforeLoad(ByVal DBHelper As DBHelper, ByVal BO As BusinessObject)
        'make a copy of the primary key of the object 
        'so that DBHelper.Load can use to retrieve the newly inserted row from DB
        CopyCurrentKeyToOriginalKey(BO)
        'delete the row from DB based on the original PK of the object.
        DBHelper.Delete(BO)
    End Sub

    ''' <summary>
    ''' For key fields the original becomes the current value. For every other mapped field it
    ''' becomes a value that differs from the current one, so each non-key field compares as
    ''' changed.
    ''' </summary>
    Public Sub CopyCurrentKeyToOriginalKey(ByVal BO As BusinessObject)
        Dim fm As FieldMapping
        For i As Integer = 0 To BO.FieldMappings.Count - 1
            fm = BO.FieldMappings.Item(i)

            If Not (fm Is Nothing) Then
                If fm.IsPrimaryKey Then
                    'copy the current key to the original key.
                    BO.FieldValues(i).OriginalValue = BO.GetValue(fm.PropertyName)
                Else
                    'if not primary key, assign a value that is opposite of (?) the current value.
                    'This will set the record dirty and the Save method will call 
                    'either Insert or Update depending on the new value.
                    Select Case fm.PropertyType.ToUpper

                        Case GetType(Boolean).Name.ToUpper()
                            BO.FieldValues(i).OriginalValue = Not BO.GetValue(fm.PropertyName)

                        Case GetType(Char).Name.ToUpper()
                            ' Flips the lowest bit of the character code, so 'A' (65) becomes '@'
                            ' (64).
                            BO.FieldValues(i).OriginalValue = ChrW(AscW(CChar(BO.GetValue(fm.PropertyName))) Xor 1)

                        ' "DATE" covers the VB type name. MinValue maps to MaxValue and any other
                        ' date maps to MinValue, so the two never match.
                        Case "DATE", GetType(DateTime).Name.ToUpper()
                            BO.FieldValues(i).OriginalValue = _
                                If(BO.GetValue(fm.PropertyName) = Date.MinValue, Date.MaxValue, Date.MinValue)

                        Case GetType(Int32).Name.ToUpper(), GetType(Decimal).Name.ToUpper(), GetType(Double).Name.ToUpper(), _
                                GetType(Int64).Name.ToUpper(), GetType(Int32).Name.ToUpper(), GetType(Int64).Name.ToUpper()
                            ' Flipping the lowest bit always gives a different integer: 6 becomes
                            ' 7 and 7 becomes 6.
                            BO.FieldValues(i).OriginalValue = BO.GetValue(fm.PropertyName) Xor 1

                        Case GetType(String).Name.ToUpper()
                            'add "X" to the original value to set the record dirty if 
                            'the text is the same  
                            BO.FieldValues(i).OriginalValue = BO.GetValue(fm.PropertyName) & "X"
                        Case Else
                            BO.FieldValues(i).OriginalValue = BO.GetValue(fm.PropertyName) Xor 1
                    End Select
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Clears only the key originals and leaves non-key originals untouched, undoing the key half
    ''' of CopyCurrentKeyToOriginalKey.
    ''' </summary>
    Public Sub SetOriginalKeyToNothing(ByVal BO As BusinessObject)
        Dim fm As FieldMapping
        For i As Integer = 0 To BO.FieldMappings.Count - 1
            fm = BO.FieldMappings.Item(i)
            If Not (fm Is Nothing) Then
                If fm.IsPrimaryKey Then
                    BO.FieldValues(i).OriginalValue = Nothing
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Module-wide and shared by every caller. It starts True and SetSpriritRunMode is its only
    ''' writer, so once run mode is set it never returns to design mode.
    ''' </summary>
    Private mWeAreInDesignMode As Boolean = True

    ReadOnly Property SpiritDesignMode() As Boolean
        Get
            Return mWeAreInDesignMode
        End Get
    End Property
    ReadOnly Property SpiritRunMode() As Boolean
        Get
            Return Not mWeAreInDesignMode
        End Get
    End Property

    Public Sub SetSpriritRunMode()
        mWeAreInDesignMode = False
    End Sub

    ''' <summary>
    ''' Applies the per-object overload to each item; a Nothing collection is ignored.
    ''' </summary>
    Public Sub CopyCurrentKeysToOriginalKeys(ByVal BOC As BusinessObjectCollection)
        If BOC IsNot Nothing Then
            For i As Integer = 0 To BOC.Count - 1
                CopyCurrentKeysToOriginalKeys(BOC(i))
            Next
        End If
    End Sub

    ''' <summary>
    ''' Despite the name, copies the current value of every mapped property whose type
    ''' ObjectTranslator.IsScalarType accepts, keys or not. Properties are matched
    ''' case-insensitively, and mappings with no matching property are skipped.
    ''' </summary>
    Public Sub CopyCurrentKeysToOriginalKeys(ByVal BO As BusinessObject)
        If BO IsNot Nothing AndAlso BO.FieldMappings IsNot Nothing _
            AndAlso BO.FieldValues IsNot Nothing Then
            Dim fm As FieldMapping
            For i As Integer = 0 To BO.FieldMappings.Count - 1
                fm = BO.FieldMappings.Item(i)

                Dim pi As PropertyInfo = BO.GetType().GetProperty(fm.PropertyName, _
                            BindingFlags.IgnoreCase Or BindingFlags.Instance Or BindingFlags.Static Or _
                            BindingFlags.Public Or BindingFlags.SetProperty)

                If pi IsNot Nothing AndAlso ObjectTranslator.IsScalarType(pi.PropertyType) Then
                    'copy the current key to the original key.
                    BO.FieldValues(i).OriginalValue = pi.GetValue(BO, Nothing)
                End If
            Next
        End If
    End Sub

#End Region
End Module
End Namespace
