' Stores serialized objects in named memory mappings backed by the paging file, so code using the
' same cache name, in this process or another, can read them back by key. Assign serializes an
' object with BinaryFormatter, creates a mapping sized for a 4-byte length prefix plus the bytes,
' copies them in, and keeps the mapping handle in a Hashtable so the mapping outlives the call;
' Contents reopens the mapping by name, reads the prefix, then maps and deserializes the payload.
' Every public operation on a key first takes that key's named Mutex with Wait and gives it up in
' a Finally block, so readers and writers of one key never overlap.
Option Explicit On
Option Strict On

Imports System.Collections
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Runtime.Serialization.Formatters.Binary
Imports System.Threading

Public NotInheritable Class Cache
  Implements IDisposable

  ''' <summary>
  ''' Maps each file-mapping name to the Integer handle CreateFileMapping returned; keeping that
  ''' handle open is what keeps the named mapping, and its data, alive after Assign returns. Changes
  ''' are made under its SyncRoot.
  ''' </summary>
  Private m_objCache As New Hashtable
  ''' <summary>
  ''' Prefix for every mapping and mutex name, so caches with different names do not see each
  ''' other's entries.
  ''' </summary>
  Private m_strCacheName As String = ""

  ' The cachecontents is stored in a memory-mapped file - one for each
  ' cache entry. The objects to be stored need to be serializable
  ' (the Serializable attribute). Each file is named: <cachename>mmf_<key>
  ' and is protected with a mutex: <cachename>mutex_<key>.
  ' NB: Memory-mapped files are supported by Windows 2000, XP (and 2003?).
  Public Sub New(ByVal lcCacheName As String)
    MyBase.New()
    m_strCacheName = lcCacheName
  End Sub

  ' Add an object to the cache.
  Public Sub Assign(ByVal lcKey As String, ByVal lcData As Object)

    Dim lcBuffer() As Byte
    Dim lcDataStream As MemoryStream = Nothing
    Dim lcFormatter As BinaryFormatter
    Dim lcHandle As Integer
    Dim lcMutex As Mutex = Nothing
    Dim lcMutexName As String
    Dim lcPointer As IntPtr
    Dim lcViewPointer As IntPtr = IntPtr.Zero
    Dim lcSecurityAttributes As ApiHelper.SECURITY_ATTRIBUTES
    Dim lcSecurityDescriptor As ApiHelper.SECURITY_DESCRIPTOR
    Dim lnBytesRead As Integer
    Dim lnOffset As Integer

    lcHandle = 0
    lcFormatter = Nothing

    ' Check for bad input.
    ValidateKey(lcKey)

    ' Checked before any mutex is taken, so bad input fails without locking anything.
    If Object.Equals(lcData, Nothing) Then

      Throw New ArgumentNullException("lcData is null.")

    End If

    ' Serialize lcData
    Try

      lcDataStream = New MemoryStream()
      lcFormatter = New BinaryFormatter()
      lcFormatter.Serialize(lcDataStream, lcData)
      ' Serialize leaves the position at the end, so the stream is rewound before the copy loop
      ' reads it.
      lcDataStream.Seek(0, SeekOrigin.Begin)

      ' Obtain a lock from the mutex.
      lcMutex = New Mutex(GetMutexHandleName(lcKey))
      ' The lock is held across removing the old entry, creating the new mapping and writing it,
      ' so a reader never sees a half-written entry.
      lcMutex.Wait()

      ' Remove the existing object if there is one.
      lcMutexName = GetFileMappingName(lcKey)

      ' lcMutexName holds the file-mapping name here, which is also the table key. Remove takes
      ' the same named mutex again; a Win32 mutex is re-entrant for its owning thread, so this
      ' does not block, and Remove's release leaves this method still owning the mutex.
      If m_objCache.ContainsKey(lcMutexName) Then

        Remove(lcKey)

      End If

      If ApiHelper.InitializeSecurityDescriptor(lcSecurityDescriptor, _
          ApiHelper.SECURITY_DESCRIPTOR_REVISION) = 0 Then

        Throw New Exception("InitializeSecurityDescriptor failed: " _
            & ApiHelper.GetWin32ErrorMessage(Marshal.GetLastWin32Error()))

      End If

      ' No DACL is set, so the mapping takes the creator's default DACL
      ' instead of a NULL DACL that grants everyone access.
      lcPointer = New IntPtr(0)

      If ApiHelper.SetSecurityDescriptorDacl(lcSecurityDescriptor, 0, _
          lcPointer, 0) = 0 Then

        Throw New Exception("SetSecurityDescriptorDacl failed: " _
            & ApiHelper.GetWin32ErrorMessage(Marshal.GetLastWin32Error()))

      End If

      ' Initialize the SECURTYIY_ATTRIBUTES structure.
      lcSecurityAttributes = New ApiHelper.SECURITY_ATTRIBUTES
      lcSecurityAttributes.nLength = Marshal.SizeOf(lcSecurityAttributes)
      lcSecurityAttributes.bInheritHandle = 0
      lcSecurityAttributes.lpSecurityDescriptor = _
          ApiHelper.VarPtr(lcSecurityDescriptor)

      ' &HFFFFFFFF is -1, the invalid-handle value, which tells CreateFileMapping to back the
      ' mapping with the paging file instead of a disk file.
      lcPointer = New IntPtr(&HFFFFFFFF)
      ' The size adds 4 bytes for the length prefix: a 300-byte serialized object needs a 304-byte
      ' mapping.
      lcHandle = ApiHelper.CreateFileMapping(lcPointer, _
          lcSecurityAttributes, ApiHelper.PAGE_READWRITE, 0, _
          CType(lcDataStream.Length + 4, Integer), lcMutexName)

      If lcHandle = 0 Then

        Throw New IOException("CreateFileMapping failed: " _
            & ApiHelper.GetWin32ErrorMessage(Marshal.GetLastWin32Error()))

      Else
        ' Add the file object to the cache.
        SyncLock m_objCache.SyncRoot
          ' Storing the handle keeps it open until Remove closes it; after this method returns,
          ' the table entry is the only thing holding the mapping.
          m_objCache.Item(lcMutexName) = lcHandle
        End SyncLock
      End If

      ' Maps the whole mapping, prefix plus payload, as one writable view starting at offset 0.
      lcViewPointer = ApiHelper.MapViewOfFile(lcHandle, Win32FileMapAccess.FILE_MAP_ALL_ACCESS, _
          0, 0, CType(lcDataStream.Length, Integer) + 4)

      If Object.Equals(lcViewPointer, IntPtr.Zero) Then
        Throw New IOException("MapViewOfFile failed: " _
            & ApiHelper.GetWin32ErrorMessage(Marshal.GetLastWin32Error()))
      End If

      ' The payload length goes in the first 4 bytes; Contents reads it back to learn how much to
      ' map and copy.
      Marshal.WriteInt32(lcViewPointer, 0, CType(lcDataStream.Length, Int32))
      lnOffset = 4

      ' Copy the serialized object to the file.
      ReDim lcBuffer(1023)

      ' Copies in 1024-byte chunks until a read comes back short: 2500 bytes arrive as 1024, 1024
      ' and 452, moving lnOffset from 4 to 1028, 2052 and finally 2504. With exactly 2048 bytes,
      ' the third read returns 0, nothing is copied and the loop ends.
      Do
        lnBytesRead = lcDataStream.Read(lcBuffer, 0, lcBuffer.Length)

        If lnBytesRead > 0 Then

          ' The address is computed through ToInt64 so the offset is added to the full pointer
          ' value.
          lcPointer = New IntPtr(lcViewPointer.ToInt64() + lnOffset)
          Marshal.Copy(lcBuffer, 0, lcPointer, lnBytesRead)
          lnOffset += lnBytesRead

        End If

      Loop While lnBytesRead = lcBuffer.Length

    Finally

      ' Clean up.
      ' Unmap the view from the file mapping object.
      If Not Object.Equals(lcViewPointer, IntPtr.Zero) Then
        ' Only the view is unmapped; the mapping handle stays open in m_objCache so the written
        ' data remains readable.
        ApiHelper.UnmapViewOfFile(lcViewPointer)
      End If

      If Not Object.Equals(lcMutex, Nothing) Then
        ' Release gives up ownership before Close; both run even if serialization or mapping
        ' threw.
        lcMutex.Release()
        lcMutex.Close()
      End If

      If Not Object.Equals(lcDataStream, Nothing) Then
        lcDataStream.Close()
      End If

      If Not lcFormatter Is Nothing Then
        lcFormatter = Nothing
      End If

    End Try

  End Sub

  ''' <summary>
  ''' Returns the deserialized object stored under lcKey, or Nothing when no mapping with that name
  ''' is open or its length prefix is 0.
  ''' </summary>
  Public Function Contents(ByVal lcKey As String) As Object

    Dim lcData As Object
    Dim lcDataStream As MemoryStream = Nothing
    Dim lcDesiredAccess As Integer
    Dim lcHandle As Integer
    Dim lcMutex As Mutex = Nothing
    Dim lcMutexName As String
    Dim lcPointer As IntPtr
    Dim lcReader As BinaryReader
    Dim lcSourcePointer As IntPtr
    Dim lcBuffer() As Byte
    Dim lnValue As Integer

    lcData = Nothing

    ' Check for bad input.
    ValidateKey(lcKey)

    ' Obtain a lock from the mutex.
    lcMutex = New Mutex(GetMutexHandleName(lcKey))

    Try

      ' The mutex stays held across both mapping opens, so the length read first still matches the
      ' payload mapped second.
      lcMutex.Wait()

      ' Read the length
      lcDesiredAccess = Win32FileMapAccess.FILE_MAP_READ
      lcMutexName = GetFileMappingName(lcKey)
      lcHandle = ApiHelper.OpenFileMapping(lcDesiredAccess, 0, lcMutexName)

      If lcHandle <= 0 Then
        Return Nothing
      Else
        lcReader = Nothing
        lnValue = 0
        Try
          ' Only the 4-byte prefix is mapped at first, since the payload size is not yet known.
          lcPointer = ApiHelper.MapViewOfFile(lcHandle, Win32FileMapAccess.FILE_MAP_READ, 0, 0, 4)

          If Object.Equals(lcPointer, IntPtr.Zero) Then
            Throw New IOException("MapViewOfFailed failed: " _
                & ApiHelper.GetWin32ErrorMessage(Marshal.GetLastWin32Error()))
          End If

          lnValue = (Marshal.ReadInt32(lcPointer))
        Finally
          If Not Object.Equals(lcReader, Nothing) Then
            lcReader.Close()
          End If
          ' Closing the handle before unmapping is allowed, because a mapped view keeps the
          ' mapping object alive until it is unmapped.
          ApiHelper.CloseHandle(New IntPtr(lcHandle))

          If Not Object.Equals(lcPointer, IntPtr.Zero) Then
            ApiHelper.UnmapViewOfFile(lcPointer)
          End If
        End Try

        ' If there is nothing to read, bail out
        If lnValue = 0 Then
          ' A zero prefix means no payload was written, so nothing is deserialized.
          Return Nothing
        Else
          ' Read the data
          lcDesiredAccess = Win32FileMapAccess.FILE_MAP_READ
          lcMutexName = GetFileMappingName(lcKey)
          ' The mapping is opened again because the first handle was closed in the Finally block
          ' above.
          lcHandle = ApiHelper.OpenFileMapping(lcDesiredAccess, 0, lcMutexName)

          If lcHandle <= 0 Then
            Throw New IOException("OpenFileMapping failed: " _
                & ApiHelper.GetWin32ErrorMessage(Marshal.GetLastWin32Error()))
          End If

          Try

            ' Maps prefix plus payload: a prefix of 300 gives a 304-byte view.
            lcPointer = ApiHelper.MapViewOfFile(lcHandle, Win32FileMapAccess.FILE_MAP_READ, _
                0, 0, lnValue + 4)

            If Object.Equals(lcPointer, IntPtr.Zero) Then
              Throw New IOException(Marshal.GetLastWin32Error().ToString())
            End If

            ReDim lcBuffer(lnValue)
            ' Skips the 4-byte prefix so the copy starts at the first serialized byte.
            lcSourcePointer = New IntPtr(lcPointer.ToInt64() + 4)
            Marshal.Copy(lcSourcePointer, lcBuffer, 0, lnValue)
            lcDataStream = New MemoryStream(lcBuffer)
            lcDataStream.Seek(0, SeekOrigin.Begin)
            ' The object type has to be serializable and loadable in this process for
            ' BinaryFormatter to rebuild it.
            lcData = New BinaryFormatter().Deserialize(lcDataStream)
            lcDataStream.Close()

            ' Returning inside the Try still runs both Finally blocks, so the handle is closed,
            ' the view unmapped and the mutex released.
            Return lcData

          Finally

            ApiHelper.CloseHandle(New IntPtr(lcHandle))

            If Not Object.Equals(lcPointer, IntPtr.Zero) Then
              ApiHelper.UnmapViewOfFile(lcPointer)
            End If

          End Try

        End If
      End If
    Finally
      ' The mutex must be released in any case.
      lcMutex.Release()
      lcMutex.Close()
    End Try

  End Function

  Public Sub Dispose() Implements IDisposable.Dispose

    ' SuppressFinalize follows the cleanup so the GC skips finalizing an object that has already
    ' been cleaned up.
    Dispose(True)
    GC.SuppressFinalize(Me)

  End Sub

  Private Sub Dispose(ByVal lcDisposing As Boolean)

    Dim lcKeys() As String
    Dim lnIndex As Integer
    Dim lnUpperBound As Integer

    SyncLock Me

      If (lcDisposing) Then
        If m_objCache.Count > 0 Then

          ' Iterate through the cache and remove all files.
          ReDim lcKeys(m_objCache.Count - 1)
          ' The keys are copied into an array and the loop walks that array, since Remove may
          ' delete entries from the Hashtable while it runs.
          m_objCache.Keys.CopyTo(lcKeys, 0)
          lnUpperBound = lcKeys.GetUpperBound(0)

          For lnIndex = 0 To lnUpperBound
            Remove(lcKeys(lnIndex))
          Next

        End If
      End If

    End SyncLock

  End Sub

  Private Function GetFileMappingName(ByVal lcKey As String) As String
    ' A cache named "orders" and key "42" give the mapping name "ordersmmf_42".
    Return m_strCacheName & "mmf_" & lcKey
  End Function

  Private Function GetMutexHandleName(ByVal lcKey As String) As String
    Return m_strCacheName & "mutex_" & lcKey
  End Function

  ''' <summary>
  ''' Closes the stored mapping handle and drops it from the table; once no other handle or view
  ''' refers to the mapping, Windows destroys it and later Contents calls find nothing. An unknown
  ''' key only takes and releases the mutex.
  ''' </summary>
  Public Sub Remove(ByVal lcKey As String)

    Dim lcHandle As Integer
    Dim lcHandlePtr As IntPtr
    Dim lcMutex As Mutex = Nothing
    Dim lcMutexName As String

    lcMutex = New Mutex(GetMutexHandleName(lcKey))

    Try

      lcMutex.Wait()
      lcMutexName = GetFileMappingName(lcKey)

      If m_objCache.ContainsKey(lcMutexName) Then

        lcHandle = CType(m_objCache.Item(lcMutexName), Integer)
        lcHandlePtr = New IntPtr(lcHandle)
        ' The Integer from the table is wrapped in an IntPtr because CloseHandle takes one.
        ApiHelper.CloseHandle(lcHandlePtr)
        SyncLock m_objCache.SyncRoot
          m_objCache.Remove(lcMutexName)
        End SyncLock

      End If

    Finally

      lcMutex.Release()
      lcMutex.Close()

    End Try

  End Sub

  Private Sub ValidateKey(ByVal lcKey As String)

    If Object.Equals(lcKey, Nothing) OrElse lcKey.Length = 0 Then
      Throw New ArgumentNullException("lcKey is null or empty.")
    End If

    ' The trimmed value only feeds the length check; callers keep their untrimmed key, so 105
    ' characters ending in 10 spaces pass with a trimmed length of 95.
    lcKey = lcKey.Trim()

    If lcKey.Length > 100 Then
      Throw New ArgumentException("lcKey is too long.")
    End If

  End Sub

End Class
