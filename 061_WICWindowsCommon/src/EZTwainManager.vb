' Wraps a scanning library reached through an EZTwainIPC helper object. The constructor finds
' EZTwainIPC.exe beside the executing assembly and confirms that it and three DLLs exist. Only
' then does it create the helper held in mIPC. Nearly every public method forwards its arguments
' to the matching mIPC method and throws NullReferenceException when mIPC is Nothing. Source
' discovery has its own logic: GetTwainSources calls GetNextTwainSource repeatedly, each call
' unpacking one identity record from mIPC.Mgr into a TwainSource, and GetPhysicalDeviceDrivers can
' then narrow that list against scanner devices reported by WMI.
Imports System
Imports System.Linq
Imports System.Runtime.InteropServices
Imports System.ComponentModel
Imports System.Text.RegularExpressions
Imports System.Management

Public Class EZTwainManager
   ''' <summary>
   ''' In the code here it is assigned only in the constructor, after CheckRuntime passes; the
   ''' Nothing checks in the wrappers guard each later use.
   ''' </summary>
   Private mIPC As EZTwainIPC = Nothing

   ''' <summary>
   ''' The path is built and checked before EZTwainIPC is constructed, so a missing file raises
   ''' BusinessObjectException and no helper is created.
   ''' </summary>
   Public Sub New()
      Dim sPath As String

      sPath = WIC.Common.Utilities.GetExecutingDirectory()
      ' For example, if the executing directory is C:\App, the helper path becomes
      ' C:\App\EZTwainIPC.exe and CheckRuntime looks for the DLLs in C:\App\.
      sPath = System.IO.Path.Combine(sPath, "EZTwainIPC.exe")

      ' Verify files expected to be present in the installation exist. 
      CheckRuntime(sPath)
      mIPC = New EZTwainIPC(sPath, String.Empty)

   End Sub

   ''' <summary>
   ''' Checks every required file before throwing, so one exception carries a Break rule for each
   ''' missing file rather than stopping at the first. Path is the full helper executable path, and
   ''' the three DLLs are expected in that same directory.
   ''' </summary>
   Private Sub CheckRuntime(ByVal Path As String)

      Dim sErrorMessage As String = String.Empty
      ' Concatenating with String.Empty turns a Nothing result from GetDirectoryName into an empty
      ' string, so the EndsWith call below cannot fail on Nothing.
      Dim DirectoryPath As String = String.Empty & System.IO.Path.GetDirectoryName(Path)
      Dim Rules As DRALENIA.BPDS.Rules
      Dim Rule As DRALENIA.BPDS.Rule

      ' Ensure the path ends with a backslash.
      If DirectoryPath.EndsWith("\") = False Then DirectoryPath = DirectoryPath & "\"

      ' Add rules for broken rules
      Rules = New DRALENIA.BPDS.Rules()

      ' The helper file is checked exactly as passed, not rebuilt from DirectoryPath.
      If IO.File.Exists(Path) = False Then
         Rule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, Messages.EZTwainIPCNotSupported, "", "")
         Rules.Add(Rule)
      End If

      ' Add rules for broken rules
      If IO.File.Exists(DirectoryPath & "EZTWAIN4.DLL") = False Then
         Rule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, Messages.EZTwainNotSupported, "", "")
         Rules.Add(Rule)
      End If

      If IO.File.Exists(DirectoryPath & "EZT4JPEG.DLL") = False Then
         Rule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, Messages.JPEGNotSupported, "", "")
         Rules.Add(Rule)
      End If

      If IO.File.Exists(DirectoryPath & "EZT4TIFF.DLL") = False Then
         Rule = New DRALENIA.BPDS.Rule(DRALENIA.BPDS.Rule.LevelTypeEnum.Break, Messages.TiffNotSupported, "", "")
         Rules.Add(Rule)
      End If

		' If all four files exist, Rules stays empty and the method returns normally.
		If Rules.Count > 0 Then
			Throw New DRALENIA.BPDS.BusinessObjectException(Rules)
		End If

   End Sub

	'::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
	' EZTwainManager Class Member Functions
	'::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::::
	Public Class TwainSource
      ''' <summary>
      ''' Filled by GetNextTwainSource from one TW_IDENTITY record; the 16-bit and 32-bit unsigned
      ''' fields of that record are widened into these Integer fields.
      ''' </summary>
      Public DeviceId As String
		Public MajorVersionNumber As Integer
		Public MinorVersionNumber As Integer
		Public Language As Integer
		Public Country As Integer
		Public Info As String
		Public ProtocolMajorVersionNumber As Integer
		Public ProtocolMinorVersionNumber As Integer
		Public SupportedGroups As Integer
      Public Property ProductName As String
         Get
            Return mProductName
         End Get
         Set(value As String)
            mProductName = value
         End Set
      End Property
      Public Manufacturer As String
      Public ProductFamily As String

      Private mProductName As String
      Private mIs32Bit As Boolean
      Private mIs64Bit As Boolean

      Public Property Is32Bit As Boolean
         Get
            Return mIs32Bit
         End Get
         Set(value As Boolean)
            mIs32Bit = value
         End Set
      End Property

      Public Property Is64Bit As Boolean
         Get
            Return mIs64Bit
         End Get
         Set(value As Boolean)
            mIs64Bit = value
         End Set
      End Property
   End Class

   ''' <summary>
   ''' Texts used as the Break rule messages raised by CheckRuntime, one per required file.
   ''' </summary>
   Private Class Messages
      Public Const EZTwainIPCNotSupported As String = "Document scanning is unavailable. The installation does not include the EZTWAINIPC scanning library."
      Public Const EZTwainNotSupported As String = "Document scanning is unavailable. The installation does not include the EZTWAIN4 scanning library."
      Public Const JPEGNotSupported As String = "Document scanning is unavailable. The installation does not include the EZT4JPEG scanning library."
      Public Const TiffNotSupported As String = "Document scanning is unavailable. The installation does not include the EZT4TIFF scanning library."
   End Class

	''' <summary>
	''' Sequential layout with 2-byte packing and fixed 34-character string slots; Marshal.SizeOf on
	''' TW_IDENTITY depends on these, so changing a field, the packing or a SizeConst changes how
	''' the buffer returned by Mgr is read.
	''' </summary>
	<CLSCompliant(False)>
	<StructLayout(LayoutKind.Sequential, pack:=2)>
   Private Structure TW_VERSION
      Public MajorNum As UInt16
      Public MinorNum As UInt16
      Public Language As UInt16
      Public Country As UInt16
      
      ' Limit of 32 chars
      <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)>
      Public Info As String
   End Structure

	''' <summary>
	''' TW_VERSION is embedded inline after Id; GetNextTwainSource sizes its byte buffer from this
	''' structure and unpacks it with PtrToStructure, so field order and sizes must match the record
	''' that the Mgr call writes.
	''' </summary>
	<CLSCompliant(False)>
	<StructLayout(LayoutKind.Sequential, pack:=2)>
   Private Structure TW_IDENTITY
      Public Id As UInt32
      Public Version As TW_VERSION
      Public ProtocolMajor As UInt16
      Public ProtocolMinor As UInt16
      Public SupportedGroups As UInt32
      
      ' Limit of 32 chars
      <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)>
      Public Manufacturer As String
      
      ' Limit of 32 chars
      <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)>
      Public ProductFamily As String
      
      ' Limit of 32 chars
      <MarshalAs(UnmanagedType.ByValTStr, SizeConst:=34)>
      Public ProductName As String
   End Structure

	''' <summary>
	''' These public enums are handed to mIPC methods as their numeric values, so renumbering a
	''' member changes what the helper receives.
	''' </summary>
	Public Enum TwainContrastMode As Integer
		None
		ViaSoftware
	End Enum

	Public Enum TwainCroppingMode As Integer
		None
		ViaSoftware
		ViaScanner
		ViaScannerOrSoftware
	End Enum

	Public Enum TwainDeskewMode As Integer
		None
		ViaSoftware
	End Enum

	Public Enum TwainDuplexMode As Integer
		None
		SinglePass
		DoublePass
	End Enum

	''' <summary>
	''' State returns this type from mIPC.State; members count up from None = 0, so Scanning is 7
	''' and MaxStateIterations shares that same value.
	''' </summary>
	Public Enum TwainDeviceState As Integer
		None
		ManagerNotLoaded
		ManagerLoaded
		ManagerOpen
		SourceOpen
		SourceEnabled
		ReadyToScan
		Scanning
		MaxStateIterations = 7
	End Enum

	Public Enum TwainUnits As Integer
		Inches
		Centimeters
		Picas
		Points
		Twips
		Pixels
	End Enum

	Public Enum TwainPaperSize As Integer
		None
		Letter = 3
	End Enum

	''' <summary>
	''' Members after None count up from 1, so CCITTRLE is 2, CCITTFAX3 is 3, CCITTFAX4 is 4 and LZW
	''' is 5; JPEG and PACKBITS are set explicitly.
	''' </summary>
	Public Enum TwainCompression As Integer
		None = 1
		CCITTRLE
		CCITTFAX3
		CCITTFAX4
		LZW
		JPEG = 7
		PACKBITS = 32773
	End Enum

	' Also know as bit depth.
	Public Enum TwainPixelType As Integer
		''' <summary>
		''' BlackWhite is 0 and each following member adds one, so CMYK is 5; DIB_PixelType and
		''' DIB_BitsPerPixel return this type.
		''' </summary>
		BlackWhite
		Grayscale
		RGB
		Palette
		CMY
		CMYK
	End Enum

	''' <summary>
	''' TIFF is 0, and GIF, PDF and DCX are set to 98, 99 and 97, so declaration order does not
	''' match numeric order.
	''' </summary>
	Public Enum TwainFileFormat As Integer
		TIFF             ' Tagged Image File Format
		BMP = 2         ' Device independent map
		JFIF = 4        ' Jpeg File Image Format
		PNG = 7         ' Portable Network Graphics
		PDFA = 15       ' Archiveable PDF (with full color info)
      GIF = 98
      PDF = 99
      DCX = 97
	End Enum

	' TWAIN Data Group
	Private Enum TwainDataGroup As Integer
		DG_CONTROL = &H1
		DG_IMAGE = &H2
	End Enum

	' TWDAT_ Generic Data Types
	Private Enum TwainDataItem As Integer
		DAT_IDENTITY = &H3
		DAT_PARENT = &H4
	End Enum

	' TWMessage Manager Operations
	Private Enum TwainMessage As Integer
		''' <summary>
		''' GetNextTwainSource sends MSG_GETFIRST on its first call and MSG_GETNEXT afterwards,
		''' always with DG_CONTROL and DAT_IDENTITY.
		''' </summary>
		MSG_GETDEFAULT = &H3
		MSG_GETFIRST = &H4
		MSG_GETNEXT = &H5
		MSG_OPENDSM = &H301
		MSG_CLOSEDSM = &H302
	End Enum

	' TW_CAP_ Capabilities
	Public Enum TwainDeviceAbility As Integer
		''' <summary>
		''' The hex values are handed unchanged to IsCapAvailable, Reset and SetCapBool.
		''' </summary>
		None = 0
		AutoBright = &H1100 ' Can autobrighten
		DuplexEnabled = &H1013 ' Enable/disable duplex
		DuplexMode = &H1012 ' Single or double pass
		FeederEnabled = &H1002 ' Enable/disable document feeder
		FeederLoaded = &H1003 ' Feeder is loaded with at least one page
		FeederIsAutomatic = &H1007 ' Can do multiple sheets without intervening scanner UI
		PaperDetectable = &H100D ' Can detect paper presence
		Indicators = &H100B ' UI shows activity
		UIControllable = &H100E ' Scanner can hide interactive scanner UI
		LightPath = &H111E ' Reflective or transmissive media
	End Enum

	''' <summary>
	''' Like the wrappers that follow, it forwards to mIPC and returns that result; a missing helper
	''' raises NullReferenceException instead of returning False.
	''' </summary>
	Public Function AbortAllPendingXfers() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.AbortAllPendingXfers()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function Acquire(hWnd As IntPtr) As IntPtr
		If mIPC IsNot Nothing Then
			Return mIPC.Acquire()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function AcquireToFilename(ByVal hDIB As IntPtr, ByVal fileName As String) As Integer
		If mIPC IsNot Nothing Then
			Return mIPC.AcquireToFilename(fileName)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function CloseSource() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.CloseSource()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function CloseSourceManager(hWnd As IntPtr) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.CloseSourceManager()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function ConvertToUniversalTiff(inputFile As String, outputFile As String, bwDPI As Double, grayscaleDPI As Double, colorDPI As Double) As Boolean
		If mIPC IsNot Nothing Then
         Return mIPC.ConvertToUniversalTiff(inputFile, outputFile, bwDPI, grayscaleDPI, colorDPI)
      End If

		Throw New NullReferenceException()
	End Function

	' returns one of the TwainPixelType constants (or if hDIB was bad, iError)
	Public Function DIB_BitsPerPixel(ByVal hDIB As IntPtr) As TwainPixelType
		If mIPC IsNot Nothing Then
			Return mIPC.DIB_BitsPerPixel(hDIB)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function DIB_ConvertToFormat(ByVal hDIB As IntPtr, ByVal pixelType As TwainPixelType, ByVal bitsPerPixel As Integer) As IntPtr
		If mIPC IsNot Nothing Then
			Return mIPC.DIB_ConvertToFormat(hDIB, pixelType, bitsPerPixel)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function DIB_Free(ByVal hDIB As IntPtr) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.DIB_Free(hDIB)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function DIB_PixelType(ByVal hDIB As IntPtr) As TwainPixelType
		If mIPC IsNot Nothing Then
			Return mIPC.DIB_PixelType(hDIB)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function DIB_Resample(ByVal nIndex As Integer, ByVal xdpi As Double, ByVal ydpi As Double) As Integer
		If mIPC IsNot Nothing Then
			Return mIPC.DIB_Resample(nIndex, xdpi, ydpi)
		End If

		Throw New NullReferenceException()
	End Function

	' Call DIB_AutoBright, DIB_Brightness, and followup with a call to DIB_SmartThreshold
	Public Function DIB_SmartThreshold(ByVal value As IntPtr) As IntPtr
		If mIPC IsNot Nothing Then
			Return mIPC.DIB_SmartThreshold(value)
		End If

		Throw New NullReferenceException()
	End Function

	' hDIB = A DIB handle
	' fileName = Just a base name (dos8.3 if possible), EZTwain will add an extension based on xfer format.
	' [return code] = Same as for AcquireMultipageFile, but only one page is saved.
	Public Function DIB_WriteToFilename(ByVal hDIB As IntPtr, ByVal fileName As String) As Integer
		If mIPC IsNot Nothing Then
			Return mIPC.DIB_WriteToFilename(hDIB, fileName)
		End If

		Throw New NullReferenceException()
	End Function

	' Gets horizontal resolution (dots per inch) stored in the DIB. (If 0, it wasn't specified)
	Public Function DIB_XResolution(ByVal value As IntPtr) As Double
		If mIPC IsNot Nothing Then
			Return mIPC.DIB_XResolution(value)
		End If

		Throw New NullReferenceException()
	End Function

	' Gets vertical resolution (dots per inch) stored in the DIB. (If 0, it wasn't specified)
	Public Function DIB_YResolution(ByVal value As IntPtr) As Double
		If mIPC IsNot Nothing Then
			Return mIPC.DIB_YResolution(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function DisableParent(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.DisableParent(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function DisableSource() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.DisableSource()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function EnableSource(ByVal hWnd As IntPtr) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.EnableSource()
		End If

		Throw New NullReferenceException()
	End Function


	Public Function EnableDuplex(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.EnableDuplex(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function EndMultipageFile() As Integer
		If mIPC IsNot Nothing Then
			Return mIPC.EndMultipageFile()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function EndXfer() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.EndXfer()
		End If

		Throw New NullReferenceException()
	End Function

	''' <summary>
	''' Unlike the other wrappers, it does nothing when mIPC is Nothing, so calling it without a
	''' helper raises no exception.
	''' </summary>
	Public Sub Quit()
		If mIPC IsNot Nothing Then
			mIPC.Quit()
		End If
	End Sub

	Public Function GetDuplexSupport() As TwainDuplexMode
		If mIPC IsNot Nothing Then
			Return mIPC.GetDuplexSupport()
		End If

		Throw New NullReferenceException()
	End Function

	''' <summary>
	''' Reads one source identity per call and appends it to Sources. Returns True when a record was
	''' added, and False when Mgr reports failure, which GetTwainSources treats as the end of the
	''' list. The list count selects the message, so Sources must start empty for the first call to
	''' request the first source.
	''' </summary>
	Private Function GetNextTwainSource(ByVal Sources As List(Of TwainSource)) As Boolean
		Dim pData As IntPtr = System.IntPtr.Zero
		Dim newSource As TwainSource
		Dim eDG As TwainDataGroup
		Dim eDAT As TwainDataItem
		Dim eMSG As TwainMessage

		Try
			eDG = TwainDataGroup.DG_CONTROL
			eDAT = TwainDataItem.DAT_IDENTITY
			eMSG = IIf(Sources.Count = 0, TwainMessage.MSG_GETFIRST, TwainMessage.MSG_GETNEXT)

			' Get manufacturer name and product name.
			Dim pDataBuffer() As Byte = New Byte(Marshal.SizeOf(GetType(TW_IDENTITY)) - 1) {}

			' Only a True reply creates a TwainSource; on False nothing is added and the method
			' falls through to return False.
			If Mgr(eDG, eDAT, eMSG, pDataBuffer) = True Then
				' Need to Dispose of allocated memory when failure or success occurs
				' Convert/Copy from byte array to structure to get data
				Dim tw As TW_IDENTITY = New TW_IDENTITY
				Dim pTwain As IntPtr = System.IntPtr.Zero

				Try
					' The bytes are copied to unmanaged memory so that PtrToStructure can apply
					' the sequential layout and the ByValTStr string conversion; the Finally frees
					' that memory even if the conversion throws.
					pTwain = Marshal.AllocHGlobal(Marshal.SizeOf(GetType(TW_IDENTITY)))
					Marshal.Copy(pDataBuffer, 0, pTwain, Marshal.SizeOf(GetType(TW_IDENTITY)))
					tw = DirectCast(Marshal.PtrToStructure(pTwain, GetType(TW_IDENTITY)), TW_IDENTITY)

				Finally
					If pTwain <> IntPtr.Zero Then
						Marshal.FreeHGlobal(pTwain)
					End If
				End Try

				newSource = New TwainSource()
				newSource.DeviceId = 0
				newSource.MajorVersionNumber = tw.Version.MajorNum
				newSource.MinorVersionNumber = tw.Version.MinorNum
				' Concatenating with "" turns a Nothing string into an empty one before
				' String.Copy, which throws on Nothing; the same pattern protects the three names
				' below.
				newSource.Info = String.Copy("" & tw.Version.Info)

				' Country Language                        => Country Code
				' 1        86                             => United States
				' 7        1                              => International Eng
				newSource.Country = tw.Version.Country
				newSource.Language = tw.Version.Language

				newSource.ProtocolMajorVersionNumber = tw.ProtocolMajor
				newSource.ProtocolMinorVersionNumber = tw.ProtocolMinor

				newSource.Manufacturer = String.Copy("" & tw.Manufacturer)
				newSource.ProductFamily = String.Copy("" & tw.ProductFamily)
				newSource.ProductName = String.Copy("" & tw.ProductName)

				' The unsigned 32-bit value is assigned to an Integer, so a value above
				' Integer.MaxValue raises OverflowException when overflow checks are on.
				newSource.SupportedGroups = tw.SupportedGroups

				Sources.Add(newSource)

				Return True
			End If
		Finally
			If pData <> System.IntPtr.Zero Then
				Marshal.FreeHGlobal(pData)
			End If
		End Try

		Return False
	End Function

   ''' <summary>
   ''' Narrows sources in place to those that can be paired with a WMI Win32_PnPEntity device whose
   ''' service is usbscan, and returns the same list object. Pairing needs equal manufacturer text,
   ''' ignoring case, and then compares the source product name with the device Name and
   ''' Description. When no device pairs with any source, or sources is Nothing or empty, the list
   ''' comes back as passed.
   ''' </summary>
   Public Function GetPhysicalDeviceDrivers(ByVal sources As List(Of TwainSource)) As List(Of TwainSource)
      Dim sQuery As String

      Dim mcScope As System.Management.ManagementScope = Nothing
      Dim mcObjQuery As System.Management.ObjectQuery = Nothing
      Dim mcObjSearcher As System.Management.ManagementObjectSearcher = Nothing
      Dim mcObjCollection As System.Management.ManagementObjectCollection = Nothing ' Results the query

      sQuery = "SELECT Name, Description, Manufacturer FROM Win32_PnPEntity Where Service='usbscan'"
      mcObjQuery = Nothing
      mcObjSearcher = Nothing
      mcObjCollection = Nothing

      Try

         If sources Is Nothing OrElse sources.Count <= 0 Then Exit Try ' No drivers, exit.

         ' \\.\ROOT\cimv2 is the standard WMI namespace on the local machine.
         mcScope = New System.Management.ManagementScope("\\.\ROOT\cimv2")
         mcObjQuery = New System.Management.ObjectQuery(sQuery)
         mcObjSearcher = New System.Management.ManagementObjectSearcher(mcScope, mcObjQuery)
         mcObjCollection = mcObjSearcher.Get()

         Dim physical As List(Of TwainSource) = New List(Of TwainSource)()

         ' Each device builds its own bestMatches list; the outcome for that device is merged into
         ' physical, which collects every source paired with any device.
         For Each mc As ManagementObject In mcObjCollection
            Dim comparisonName As String
            Dim comparisonDescription As String

            ' Each device's values are lowered and trimmed once; concatenation with "" turns a
            ' missing WMI property into an empty string.
            Dim comparisonManufacturer As String = Trim(("" & mc("Manufacturer")).ToLower())
            comparisonName = Trim(("" & mc("Name")).ToLower())
            comparisonDescription = Trim(("" & mc("Description")).ToLower())

            Dim bestMatches As List(Of TwainSource) = New List(Of TwainSource)()

            For Each source As TwainSource In sources
               Dim sourceProductName As String = Trim(("" & source.ProductName).ToLower())
               If ("" & source.Manufacturer).ToLower() <> comparisonManufacturer.ToLower() Then Continue For ' Different manufacturer

               ' Manufacturers match, time to bring the name games

               ' Single match
               If sourceProductName = comparisonName OrElse sourceProductName = comparisonDescription Then
                  ' An exact name or description match wins outright: earlier candidates for this
                  ' device are dropped, and no later sources are examined.
                  bestMatches.Clear() ' Just in-case it already has something
                  bestMatches.Add(source)
                  Exit For ' Done. Break loop.
               End If

               ' Look for a match to the WMI Object Name
               If comparisonName.Length > 0 Then
                  Dim truer As Regex, trueregex As Regex
                  ' Regex.Escape turns each space into "\ ", which Replace changes to ".*", so the
                  ' words may be separated by anything. For a device Name of "model x 100" the
                  ' patterns become ^.*(wia|wia-){1}.*model.*x.*100.*$ and ^.*model.*x.*100.*$.
                  ' The product name "wia-model x 100" satisfies the first pattern and is taken as
                  ' the only match, while "model x 100 twain" satisfies only the second and
                  ' becomes a candidate.
                  truer = New Regex("^.*(wia|wia-){1}.*" & (Replace(Regex.Escape(comparisonName), "\ ", ".*")) & ".*$", RegexOptions.IgnoreCase)
                  trueregex = New Regex("^.*" & (Replace(Regex.Escape(comparisonName), "\ ", ".*")) & ".*$", RegexOptions.IgnoreCase)

                  If truer.IsMatch(sourceProductName) Then
                     ' Single match
                     bestMatches.Clear() ' Just in-case it already has something
                     bestMatches.Add(source)
                     Exit For ' Done. Break loop.
                  End If

                  If trueregex.IsMatch(sourceProductName) Then
                     ' Possible multiple match
                     If bestMatches.Contains(source) = False Then bestMatches.Add(source)
                  End If
               End If

               ' Look for a match to the WMI Object Description
               If comparisonDescription.Length > 0 Then
                  Dim truer As Regex, trueregex As Regex
                  ' Applies the same two-tier test as for Name, using Description instead; a
                  ' source already added as a candidate from its Name is not added twice.
                  truer = New Regex("^.*(wia|wia-){1}.*" & (Replace(Regex.Escape(comparisonDescription), "\ ", ".*")) & ".*$", RegexOptions.IgnoreCase)
                  trueregex = New Regex("^.*" & (Replace(Regex.Escape(comparisonDescription), "\ ", ".*")) & ".*$", RegexOptions.IgnoreCase)

                  If truer.IsMatch(sourceProductName) Then
                     ' Single match
                     bestMatches.Clear() ' Just in-case it already has something
                     bestMatches.Add(source)
                     Exit For ' Done. Break loop.
                  End If

                  If trueregex.IsMatch(sourceProductName) Then
                     ' Possible multiple match
                     If bestMatches.Contains(source) = False Then bestMatches.Add(source)
                  End If
               End If

            Next source

            ' Several candidates are reduced to those with the lowest version. For example,
            ' versions 2.1, 1.5 and 1.3 give major 1 and minor 3, so only the 1.3 source is kept;
            ' two sources that are both at 1.3 would both be kept.
            If bestMatches.Count = 1 Then
               If physical.Contains(bestMatches(0)) = False Then physical.Add(bestMatches(0)) ' Single match, add it.
            ElseIf bestMatches.Count > 1 Then
               ' Multiple matches
               Dim majorVersionNumber As Integer = Integer.MaxValue
               ' Starts at MinValue, but the first candidate always overwrites it: a major number
               ' taken from a 16-bit field is always below Integer.MaxValue.
               Dim minorVersionNumber As Integer = Integer.MinValue

               ' Walk initial list and find lowest (preferred) version numbers
               For Each d As TwainSource In bestMatches
                  If d.MajorVersionNumber < majorVersionNumber Then
                     majorVersionNumber = d.MajorVersionNumber
                     minorVersionNumber = d.MinorVersionNumber
                  ElseIf d.MajorVersionNumber = majorVersionNumber Then
                     If d.MinorVersionNumber < minorVersionNumber Then minorVersionNumber = d.MinorVersionNumber
                  End If
               Next d

               ' Walk matching list and add devices with lowest (preferred) versions to the validated possibles.
               For Each d As TwainSource In bestMatches
                  If d.MajorVersionNumber = majorVersionNumber AndAlso _
                     d.MinorVersionNumber = minorVersionNumber Then
                     If physical.Contains(d) = False Then physical.Add(d)
                  End If
               Next d
            End If
         Next mc

         ' Removal is skipped when no device paired with any source, so an empty result never
         ' empties the caller's list. Items are gathered into removeList first because removing
         ' from sources while For Each walks it would throw.
         If physical.Count > 0 Then
            Dim removeList As New List(Of TwainSource)
            ' Contains and Remove use TwainSource's default equality, so each paired item is
            ' recognised as the same instance taken from sources.
            For Each t32 As TwainSource In sources
               If physical.Contains(t32) = False Then
                  If removeList.Contains(t32) = False Then removeList.Add(t32)
               End If
            Next

            For Each t32 As TwainSource In removeList
               sources.Remove(t32)
            Next


         End If

      Catch ex As Exception
         ' Passes any WMI failure back to the caller; the Finally still disposes the searcher and
         ' the collection first.
         Throw ex
      Finally
         If mcObjCollection IsNot Nothing Then mcObjCollection.Dispose()
         If mcObjSearcher IsNot Nothing Then mcObjSearcher.Dispose()
         mcScope = Nothing
         mcObjQuery = Nothing ' Garbage Collected
      End Try

      Return sources
   End Function

   ''' <summary>
   ''' Starts from an empty list, so the first GetNextTwainSource call sends MSG_GETFIRST. The loop
   ''' ends the first time a call adds nothing, so an immediate failure yields an empty list.
   ''' </summary>
   Public Function GetTwainSources() As List(Of TwainSource)
      Dim ds As New List(Of TwainSource)

      Do While GetNextTwainSource(ds)
      Loop

      Return ds
   End Function

	Public Function IsCapAvailable(ByVal ability As TwainDeviceAbility) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.IsCapAvailable(ability)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function IsDone() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.IsDone()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function IsFeederLoaded() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.IsFeederLoaded()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function IsTiffAvailable() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.IsTiffAvailable()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function LastErrorCode() As Integer
		If mIPC IsNot Nothing Then
			Return mIPC.LastErrorCode()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function LoadSourceManager() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.LoadSourceManager()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function LogFile(ByVal value As Integer) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.LogFile(value)
		End If

		Throw New NullReferenceException()
	End Function

	''' <summary>
	''' Raw request path: the group, item and message codes plus a byte buffer go to mIPC.Mgr, and
	''' because the buffer is ByRef the reply comes back through it.
	''' </summary>
	Private Function Mgr(DG As TwainDataGroup, DAT As TwainDataItem, MSG As TwainMessage, ByRef pData As Byte()) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.Mgr(DG, DAT, MSG, pData)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function OpenDefaultSource() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.OpenDefaultSource()
		End If

		Throw New NullReferenceException()
	End Function

	' sName = The device to open, or NULL for default
	Public Function OpenSource(sName As String) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.OpenSource(sName)
		End If

		Throw New NullReferenceException()
	End Function

	' hWnd = Your parent window handle
	Public Function OpenSourceManager(hWnd As IntPtr) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.OpenSourceManager()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function ReportLastError(ByVal value As String) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.ReportLastError(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function Reset(ByVal ability As TwainDeviceAbility) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.Reset(ability)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SelectFeeder(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SelectFeeder(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetApplicationKey(ByVal value As Integer) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetApplicationKey(value)
		End If

		Throw New NullReferenceException()
	End Function

	''' <summary>
	''' Returns True whenever the helper exists, because the outcome of mIPC.SetAppTitle is not
	''' passed on.
	''' </summary>
	Public Function SetAppTitle(ByVal value As String) As Boolean
		If mIPC IsNot Nothing Then
			mIPC.SetAppTitle(value)
         Return True
      End If

		Throw New NullReferenceException()
	End Function

	Public Function SetAutoBright(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetAutoBright(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetAutoCrop(ByVal value As TwainCroppingMode) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetAutoCrop(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetAutoDeskew(ByVal value As TwainDeskewMode) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetAutoDeskew(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetAutoFeed(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetAutoFeed(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetAutoScan(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetAutoScan(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetBitDepth(ByVal value As Integer) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetBitDepth(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetCapBool(ByVal ability As TwainDeviceAbility, ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetCapBool(ability, value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetFileAppendFlag(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetFileAppendFlag(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetHideUI(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetHideUI(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetIndicators(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetIndicators(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetJpegQuality(ByVal value As Integer) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetJpegQuality(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetLightPath(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetLightPath(value)
		End If

		Throw New NullReferenceException()
	End Function

	' EZTwain 4.0.1
	Public Function SetLogFolder(ByVal sFileName As String) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetLogFolder(sFileName)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetPaperSize(ByVal value As TwainPaperSize) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetPaperSize(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetPixelType(ByVal value As TwainPixelType) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetPixelType(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetResolution(ByVal value As Double) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetResolution(value)
		End If

		Throw New NullReferenceException()
	End Function

	' Defines the compression method used by a particular pixel type
	Public Function SetTiffCompression(ByVal pixelType As TwainPixelType, ByVal value As TwainCompression) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetTiffCompression(pixelType, value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetUnits(ByVal value As TwainUnits) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetUnits(value)
		End If

		Throw New NullReferenceException()
	End Function

	''' <summary>
	''' Passes the centre point of the form, computed with integer division: a form at Left 100 with
	''' Width 801 gives x = 100 + 400 = 500. The last two arguments are 0, and oForm is read only
	''' when the helper exists.
	''' </summary>
	Public Function SetWindowPosition(ByVal oForm As System.Windows.Forms.Form) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetWindowPosition(oForm.Left + (oForm.Width \ 2), oForm.Top + (oForm.Height \ 2), 0, 0)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SetXferCount(ByVal value As Integer) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SetXferCount(value)
		End If

		Throw New NullReferenceException()
	End Function

	''' <summary>
	''' Returns the result of mIPC.Shutdown. When bCloseIPCProcess is True, Quit runs afterwards,
	''' and its outcome does not affect the return value.
	''' </summary>
	Public Function Shutdown(Optional bCloseIPCProcess As Boolean = False) As Boolean
		If mIPC IsNot Nothing Then
			Dim bRet As Boolean = mIPC.Shutdown()
			If bCloseIPCProcess Then mIPC.Quit()
			Return bRet
		End If

		Throw New NullReferenceException()
	End Function

	Public Function State() As TwainDeviceState
		If mIPC IsNot Nothing Then
			Return mIPC.State()
		End If

		Throw New NullReferenceException()
	End Function

	Public Function SuppressErrorMessages(ByVal value As Boolean) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.SuppressErrorMessages(value)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function UniversalLicense(ByVal sLicensee As String, ByVal nKey As Integer) As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.UniversalLicense(sLicensee, nKey)
		End If

		Throw New NullReferenceException()
	End Function

	Public Function UnloadSourceManager() As Boolean
		If mIPC IsNot Nothing Then
			Return mIPC.UnloadSourceManager()
		End If

		Throw New NullReferenceException()
	End Function
End Class
