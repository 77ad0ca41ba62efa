' Declares the Win32 file-mapping, mutex, security-descriptor and wait functions, with their
' constants and structures, that Cache and Mutex call through platform invoke, plus a helper that
' turns a Win32 error number into readable text. Handles from CreateFileMapping, OpenFileMapping
' and CreateMutex come back as Integer and are passed in that form to MapViewOfFile,
' WaitForSingleObject and ReleaseMutex, while CloseHandle takes them wrapped in an IntPtr. A
' failed call returns zero, and callers pair that with Marshal.GetLastWin32Error and
' GetWin32ErrorMessage to build their exception text.
Option Strict On
Option Explicit On

Imports System.Runtime.InteropServices

''' <summary>
''' Access rights for MapViewOfFile and OpenFileMapping; the Flags attribute lets them be ORed, and
''' Contents asks only for FILE_MAP_READ while Assign writes through FILE_MAP_ALL_ACCESS.
''' </summary>
<Flags()> _
Friend Enum Win32FileMapAccess As Integer
  FILE_MAP_COPY = &H1
  FILE_MAP_WRITE = &H2
  FILE_MAP_READ = &H4
  ''' <summary>
  ''' ORs the copy, write and read bits with &amp;H8, &amp;H10 and the &amp;HF0000 value that
  ''' STANDARD_RIGHTS_REQUIRED also holds, giving the writable view Assign needs.
  ''' </summary>
  FILE_MAP_ALL_ACCESS = &H1 Or &H2 Or &H4 Or &H8 Or &H10 Or &HF0000
End Enum

Friend Class ApiHelper

  ' Win32 APIs

  Friend Const ACL_REVISION As Byte = 2
  Private Const FORMAT_MESSAGE_FROM_SYSTEM As Integer = &H1000
  Friend Const GENERIC_ALL As Integer = &H10000000
  ''' <summary>
  ''' &amp;HFFFFFFFF is -1 as an Integer, but WaitForSingleObject reads it as the unsigned
  ''' no-timeout value, so Mutex.Wait blocks until it owns the mutex.
  ''' </summary>
  Friend Const INFINITE As Integer = &HFFFFFFFF
  Friend Const MUTANT_QUERY_STATE As Integer = &H1
  Friend Const MUTEX_ALL_ACCESS As Integer = &H1 Or &H100000 Or &HF0000
  Friend Const MUTEX_MODIFY_STATE As Integer = &H1
  ''' <summary>
  ''' Page protection passed to CreateFileMapping; it has to allow writing, or the
  ''' FILE_MAP_ALL_ACCESS view that Assign maps afterwards would be refused.
  ''' </summary>
  Friend Const PAGE_READWRITE As Integer = 4
  Friend Const SECURITY_DESCRIPTOR_REVISION As Integer = 1
  Friend Const SECURITY_WORLD_RID As Integer = &H0
  Friend Const STANDARD_RIGHTS_REQUIRED As Integer = &HF0000
  Friend Const STATUS_ABANDONED_WAIT_0 As Integer = &H80
  Friend Const STATUS_WAIT_0 As Integer = &H0
  Friend Const SYNCHRONIZE As Integer = &H100000
  ''' <summary>
  ''' Same value as STATUS_ABANDONED_WAIT_0; Mutex.Wait compares the WaitForSingleObject result
  ''' against this one.
  ''' </summary>
  Friend Const WAIT_ABANDONED As Integer = &H80
  Friend Const WAIT_OBJECT_0 As Integer = &H0
  Friend Const WAIT_TIMEOUT As Integer = &H102
  Friend Const WRITE_DAC As Integer = &H40000
  Friend Const WRITE_OWNER As Integer = &H80000

  ' SECURITY_ATTRIBUTES

  Friend Structure SECURITY_ATTRIBUTES
    ''' <summary>
    ''' Callers set this to Marshal.SizeOf of the structure before passing it, because Windows reads
    ''' the size from this field.
    ''' </summary>
    Friend nLength As Integer
    Friend lpSecurityDescriptor As IntPtr
    ''' <summary>
    ''' Cache and Mutex set this to 0, so child processes do not inherit the mapping or mutex
    ''' handles.
    ''' </summary>
    Friend bInheritHandle As Integer
  End Structure

  ' SID_IDENTIFIER_AUTHORITY

  Friend Structure SID_IDENTIFIER_AUTHORITY
    <MarshalAs(UnmanagedType.ByValArray, SizeConst:=6, _
        ArraySubType:=UnmanagedType.U1)> _
    Friend Value() As Byte
  End Structure

  ' ACL
  Friend Structure ACL
    Friend AclRevision As Byte
    Friend Sbz1 As Byte
    Friend AclSize As Short
    Friend AceCount As Short
    Friend Sbz2 As Short
  End Structure

  ' SECURITY_DESCRIPTOR

  Friend Structure SECURITY_DESCRIPTOR
    Friend Revision As Byte
    Friend Sbz1 As Byte
    Friend Control As Integer
    Friend Owner As Integer
    Friend Group As Integer
    Friend Sacl As ACL
    Friend Dacl As ACL
  End Structure

  ' ACE_HEADER
  Friend Structure ACE_HEADER
    Friend AceStructure As Byte
    Friend AceFlags As Byte
    Friend AceSize As Short
  End Structure

  ' ACCESS_ALLOWED_ACE
  Friend Structure ACCESS_ALLOWED_ACE
    Friend Header As ACE_HEADER
    Friend Mask As Integer
    Friend SidStart As Integer
  End Structure

  ' ACCESS_DENIED_ACE
  Friend Structure ACCESS_DENIED_ACE
    Friend Header As ACE_HEADER
    Friend Mask As Integer
    Friend SidStart As Integer
  End Structure

  ' APIs

  Friend Declare Function AddAccessAllowedAce Lib "advapi32.dll" (ByRef pAcl As Byte, _
      ByVal dwAceRevision As Integer, ByVal AccessMask As Integer, ByVal pSid As IntPtr) _
      As Integer

  Friend Declare Function AddAccessDeniedAce Lib "advapi32.dll" (ByRef pAcl As Byte, _
      ByVal dwAceRevision As Integer, ByVal AccessMask As Integer, ByVal pSid As IntPtr) _
      As Integer

  Friend Declare Function AllocateAndInitializeSid Lib "advapi32.dll" (ByRef _
      pIdentifierAuthority As SID_IDENTIFIER_AUTHORITY, _
      ByVal nSubAuthorityCount As Byte, ByVal nSubAuthority0 As Integer, _
      ByVal nSubAuthority1 As Integer, ByVal nSubAuthority2 As Integer, _
      ByVal nSubAuthority3 As Integer, ByVal nSubAuthority4 As Integer, _
      ByVal nSubAuthority5 As Integer, ByVal nSubAuthority6 As Integer, _
      ByVal nSubAuthority7 As Integer, ByRef lpPSid As IntPtr) As Integer

  <DllImport("kernel32", SetLastError:=True)> _
  Friend Shared Function CloseHandle(ByVal hFile As IntPtr) As Boolean
  End Function

  ''' <summary>
  ''' The ANSI entry point, so the mapping name is marshalled as an ANSI string; Cache passes 0 as
  ''' the high size half and the whole size in the low half, and a zero return means failure.
  ''' </summary>
  Public Declare Function CreateFileMapping Lib "kernel32" _
    Alias "CreateFileMappingA" _
    (ByVal hFile As IntPtr, ByRef lpFileMappigAttributes As _
    SECURITY_ATTRIBUTES, ByVal flProtect As Integer, ByVal dwMaximumSizeHigh As _
    Integer, ByVal dwMaximumSizeLow As Integer, ByVal lpName As String) As Integer

  ''' <summary>
  ''' When a mutex with the given name already exists, CreateMutex opens it instead of making a new
  ''' one, which is how every Mutex object with one name shares a single kernel mutex.
  ''' </summary>
  Friend Declare Function CreateMutex Lib "kernel32" _
    Alias "CreateMutexA" _
    (ByRef lpMutexAttributes As SECURITY_ATTRIBUTES, ByVal bInitialOwner As _
    Integer, ByVal lpName As String) As Integer

  <DllImport("kernel32", EntryPoint:="FormatMessage")> _
  Private Shared Function FormatMessage(ByVal dwFlags As Integer, ByVal lpSource As IntPtr, _
    ByVal dwMessageId As Integer, ByVal dwLanguageId As Integer, _
    ByVal lpBuffer As System.Text.StringBuilder, _
    ByVal nSize As Integer, ByVal Arguments As IntPtr) As Integer
  End Function

  Friend Declare Sub FreeSid Lib "advapi32.dll" (ByVal pSid As IntPtr)

  Friend Declare Function GetLengthSid Lib "advapi32.dll" (ByVal pSid As IntPtr) _
      As Integer

  Friend Declare Function GetSidIdentifierAuthority Lib "advapi32.dll" _
      (ByRef pSid As IntPtr) As IntPtr

  Friend Declare Function InitializeAcl Lib "advapi32.dll" (ByRef pAcl As Byte, _
      ByVal nAclLength As Integer, ByVal dwAclRevision As Integer) As Integer

  Friend Declare Function InitializeSecurityDescriptor Lib "advapi32.dll" _
      (ByRef pSecurityDescriptor As SECURITY_DESCRIPTOR, ByVal dwRevision _
      As Integer) As Integer

  Friend Declare Function IsValidSid Lib "advapi32.dll" (ByVal pSid As IntPtr) _
      As Integer

  ''' <summary>
  ''' Returns the base address of the mapped view, or IntPtr.Zero on failure; the view stays valid
  ''' until UnmapViewOfFile is called on that same address.
  ''' </summary>
  Public Declare Auto Function MapViewOfFile Lib "kernel32" _
  (ByVal hFileMappingObject As Integer, ByVal dwDesiredAccess As Integer, ByVal _
  dwFileOffsetHigh As Integer, ByVal dwFileOffsetLow As Integer, ByVal _
  dwNumberOfBytesToMap As Integer) As IntPtr

  ''' <summary>
  ''' Returns 0 when no mapping with that name is open anywhere, which Cache.Contents treats as a
  ''' missing entry.
  ''' </summary>
  Public Declare Function OpenFileMapping Lib "kernel32" _
    Alias "OpenFileMappingA" _
    (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, _
    ByVal lpName As String) As Integer

  Friend Declare Function OpenMutex Lib "kernel32" _
  Alias "OpenMutexA" _
  (ByVal dwDesiredAccess As Integer, ByVal bInheritHandle As Integer, _
  ByVal lpName As String) As Integer

  ''' <summary>
  ''' Succeeds only for the thread that owns the mutex and lowers its ownership count by one.
  ''' </summary>
  Friend Declare Function ReleaseMutex Lib "kernel32" Alias "ReleaseMutex" _
      (ByVal hMutex As Integer) As Integer

  Friend Declare Function SetSecurityDescriptorDacl Lib "advapi32.dll" _
      (ByRef pSecurityDescriptor As SECURITY_DESCRIPTOR, ByVal bDaclPresent As Integer, _
      ByVal pDacl As IntPtr, ByVal bDaclDefaulted As Integer) As Integer

  <DllImport("kernel32")> _
  Friend Shared Function UnmapViewOfFile(ByVal lpBaseAddress As IntPtr) As Boolean
  End Function

  ''' <summary>
  ''' Returns WAIT_OBJECT_0, WAIT_ABANDONED or WAIT_TIMEOUT, or another value when the call fails.
  ''' </summary>
  Friend Declare Function WaitForSingleObject Lib "kernel32" Alias _
    "WaitForSingleObject" (ByVal hHandle As Integer, _
    ByVal dwMilliseconds As Integer) As Integer

  ' Obtains the message text for a Win32 error-number
  Friend Shared Function GetWin32ErrorMessage(ByVal lcError As Integer) As String

    ' The error-message buffer cannot exceed 1024 bytes.

    Dim lnResult As Integer
    ' The capacity matches the nSize passed below, so FormatMessage never writes past the builder.
    Dim lcErrorMessage As New System.Text.StringBuilder(1024)

    ' Looks the number up in the system message table; a language id of 0 lets Windows choose the
    ' language, and no insert arguments are supplied.
    lnResult = ApiHelper.FormatMessage(ApiHelper.FORMAT_MESSAGE_FROM_SYSTEM, _
      System.IntPtr.Zero, _
      lcError, _
      0, _
      lcErrorMessage, _
      1024, _
      System.IntPtr.Zero)

    ' FormatMessage returns how many characters it wrote, so a 38-character message yields the
    ' first 38 characters; a failed lookup returns 0 and gives an empty string.
    Return lcErrorMessage.ToString(0, lnResult)

  End Function

  ' Emulates the Visual Basic function VarPtr
  Friend Shared Function VarPtr(ByVal o As Object) As IntPtr

    Dim lnValueHandle As GCHandle
    Dim lnValuePtr As IntPtr

    lnValueHandle = GCHandle.Alloc(o, GCHandleType.Pinned)
    lnValuePtr = lnValueHandle.AddrOfPinnedObject()
    lnValueHandle.Free()

    Return lnValuePtr

  End Function

End Class
