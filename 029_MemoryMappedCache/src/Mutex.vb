' Wraps a named Win32 mutex so Cache can keep threads and processes from working on the same key
' at once. A caller constructs it with a name, calls Wait, which creates or opens the mutex and
' blocks until it owns it, then calls Release, which gives up ownership and closes the handle, and
' finally Close. The handle is kept in mMutex, where 0 means none is open; Create, Release and
' Dispose all test or reset that field, so Close after Release has nothing left to do.
Option Explicit On
Option Strict On

Imports System.Runtime.InteropServices
Imports System.Threading

Friend NotInheritable Class Mutex
  Implements IDisposable

  ''' <summary>
  ''' Integer handle from CreateMutex; 0 means no handle is currently open.
  ''' </summary>
  Private mMutex As Integer = 0
  Private mName As String = ""

  Public Sub New(ByVal lcName As String)
    MyBase.New()
    mName = lcName
  End Sub

  Public Sub Close()
    Dispose()
  End Sub

  Private Sub Create()

    Dim lcSecurityAttributes As ApiHelper.SECURITY_ATTRIBUTES
    Dim lcSecurityDescriptor As ApiHelper.SECURITY_DESCRIPTOR
    Dim lcPointer As IntPtr

    ' Initialize the SECURTYIY_DESCRIPTOR structure.

    If ApiHelper.InitializeSecurityDescriptor(lcSecurityDescriptor, _
        ApiHelper.SECURITY_DESCRIPTOR_REVISION) = 0 Then

      Throw New System.Exception("InitializeSecurityDescriptor failed: " _
          & ApiHelper.GetWin32ErrorMessage(Marshal.GetLastWin32Error()))

    End If

    ' No DACL is set, so the mutex takes the creator's default DACL
    ' instead of a NULL DACL that grants everyone access.

    lcPointer = New IntPtr(0)

    If ApiHelper.SetSecurityDescriptorDacl(lcSecurityDescriptor, _
        0, lcPointer, 0) = 0 Then

      Throw New System.Exception("SetSecurityDescriptorDacl failed: " _
          & ApiHelper.GetWin32ErrorMessage(Marshal.GetLastWin32Error()))

    End If

    ' Initialize the SECURTYIY_ATTRIBUTES structure.

    lcSecurityAttributes = New ApiHelper.SECURITY_ATTRIBUTES
    lcSecurityAttributes.nLength = Marshal.SizeOf(lcSecurityAttributes)
    lcSecurityAttributes.bInheritHandle = 0
    lcSecurityAttributes.lpSecurityDescriptor = _
        ApiHelper.VarPtr(lcSecurityDescriptor)

    ' Create the mutex.

    If mMutex <> 0 Then Return

    ' The mutex is not requested as initially owned, so ownership comes only from the wait in
    ' Wait; an existing mutex with this name is opened rather than created.
    mMutex = ApiHelper.CreateMutex(lcSecurityAttributes, 0, mName)

    If mMutex = 0 Then

      Throw New System.Exception("CreateMutex failed: " _
          & Marshal.GetLastWin32Error().ToString())

    End If

  End Sub

  Public Sub Dispose() Implements IDisposable.Dispose

    GC.SuppressFinalize(Me)
    Dispose(True)

  End Sub

  Private Sub Dispose(ByVal lcDisposing As Boolean)

    Dim lcHandle As IntPtr

    SyncLock Me

      If mMutex <> 0 Then

        lcHandle = New IntPtr(mMutex)
        ' Closes a handle still open because Release was never reached, and zeroes the field so a
        ' second Dispose does nothing.
        ApiHelper.CloseHandle(lcHandle)
        mMutex = 0

      End If

    End SyncLock

  End Sub

  Public Sub Release()

    If mMutex <> 0 Then

      ' Fails when the calling thread does not own the mutex, for example when Wait was never
      ' called on this instance.
      If ApiHelper.ReleaseMutex(mMutex) = 0 Then

        Throw New System.Exception("ReleaseMutex failed: " _
            & Marshal.GetLastWin32Error().ToString())

      End If

      ' The handle is closed right after release, so each Wait call creates or opens a fresh
      ' handle.
      ApiHelper.CloseHandle(New IntPtr(mMutex))
      mMutex = 0

    End If

  End Sub

  ' Waits until ownership of the mutex has been obtained.
  ' If the mutex does not exist, it will be created.

  Public Sub Wait()

    Dim lnResult As Integer

    Create()

    ' With INFINITE the call returns only once ownership is granted or the wait fails.
    lnResult = ApiHelper.WaitForSingleObject(mMutex, ApiHelper.INFINITE)

    Select Case lnResult

      Case ApiHelper.WAIT_OBJECT_0
        Return

      Case ApiHelper.WAIT_TIMEOUT
        Throw New System.Exception("Timed out waiting for mutex-ownership.")

      ' An abandoned mutex was left by an owner that ended without releasing it; ownership still
      ' passes to this thread, so it is handled like a normal wait.
      Case ApiHelper.WAIT_ABANDONED
        Return

      Case Else
        Throw New System.Exception("Unexpected result returned by " _
            & "WaitForSingleObject")

    End Select

  End Sub

End Class
