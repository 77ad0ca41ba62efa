' Defines the serializable settings for default locations and printers. DefaultSettings holds one
' PrinterSettings collection and two LocationSetting values, one for the agency application and
' one for the clinic application, all created in its constructor. LocationSetting trims IDs as
' they are assigned. PrinterSettings is a CollectionBase of PrinterSetting entries looked up by
' PrinterType: Update replaces the first entry of a type or appends one, Remove deletes the first
' match, and HasValidPrinter asks System.Drawing.Printing whether the configured printer name is
' usable.
Namespace Settings

    <Serializable()>
    Public Class DefaultSettings

        ''' <summary>
        ''' Created in the constructor, so a new instance starts with an empty collection rather
        ''' than Nothing.
        ''' </summary>
        Private mPrinterSettings As PrinterSettings

        Private mAgencyAppDefaultLocation As LocationSetting
        Public Property AgencyAppDefaultLocation() As LocationSetting
            Get
                Return mAgencyAppDefaultLocation
            End Get
            Set(ByVal value As LocationSetting)
                mAgencyAppDefaultLocation = value
            End Set
        End Property


        Private mClinicAppDefaultLocation As LocationSetting
        Public Property ClinicAppDefaultLocation() As LocationSetting
            Get
                Return mClinicAppDefaultLocation
            End Get
            Set(ByVal value As LocationSetting)
                mClinicAppDefaultLocation = value
            End Set
        End Property

        Public Property PrinterSettings() As PrinterSettings
            Get
                Return mPrinterSettings
            End Get
            Set(ByVal value As PrinterSettings)
                mPrinterSettings = value
            End Set
        End Property

        ''' <summary>
        ''' Creates all three members, so a freshly built instance can be read without null checks.
        ''' </summary>
        Public Sub New()
            Me.mPrinterSettings = New PrinterSettings()
            mAgencyAppDefaultLocation = New LocationSetting()
            mClinicAppDefaultLocation = New LocationSetting()
        End Sub

        ''' <summary>
        ''' A linear scan that returns the first entry of the type, or Nothing if there is none. Add
        ''' does not block duplicates, so with duplicate entries only the first is ever returned.
        ''' </summary>
        Public Function GetPrinterSetting(ByVal printerType As PrinterType) As PrinterSetting
            For Each setting As PrinterSetting In mPrinterSettings
                If setting.PrinterType = printerType Then
                    Return setting
                End If
            Next
            Return Nothing
        End Function

    End Class

    <Serializable()>
    Public Class LocationSetting
        Public Sub New()
        End Sub
        Private mAgencyId As String = ""
        Public Property AgencyId() As String
            Get
                Return mAgencyId
            End Get
            Set(ByVal value As String)
                ' Surrounding spaces are removed on assignment. Assigning Nothing throws
                ' NullReferenceException, because Trim is called on it.
                mAgencyId = value.Trim()
            End Set
        End Property

        Private mClinicId As String = ""
        Public Property ClinicId() As String
            Get
                Return mClinicId
            End Get
            Set(ByVal value As String)
                mClinicId = value.Trim()
            End Set
        End Property


    End Class
    <Serializable()>
    Public Class PrinterSetting

        Public Sub New()

        End Sub


        Private mPrinterType As PrinterType

        Public Property PrinterType() As PrinterType
            Get
                Return mPrinterType
            End Get
            Set(ByVal value As PrinterType)
                mPrinterType = value
            End Set
        End Property


        ''' <summary>
        ''' Starts at 0 until a tray is assigned.
        ''' </summary>
        Private mTrayNumber As Integer = 0

        Public Property TrayNumber() As Integer
            Get
                Return mTrayNumber
            End Get
            Set(ByVal value As Integer)
                mTrayNumber = value
            End Set
        End Property

        Private mPrinterName As String = ""

        Public Property PrinterName() As String
            Get
                Return mPrinterName
            End Get
            Set(ByVal value As String)
                mPrinterName = value
            End Set
        End Property
    End Class

    ' -------------------------------------------------------------------------------------------
    '
    '	 NEW classes:
    '
    '	 1.  PrinterSettings (class)
    '   2.  PrinterSetting (class)
    '	 3.  PrinterType (enum)
    '
    ' --------------------------------------------------------------------------------------------
    <Serializable()>
    Public Class PrinterSettings
        Inherits CollectionBase

        ''' <summary>
        ''' Appends without checking PrinterType; Update is the way to keep one entry per type.
        ''' </summary>
        Public Function Add(ByVal printerSetting As PrinterSetting) As Integer
            Return Me.List.Add(printerSetting)
        End Function

        ''' <summary>
        ''' For example, with entries of types A and B, updating with a B entry replaces index 1 in
        ''' place and the count stays at 2. A new type C is appended at index 2.
        ''' </summary>
        Public Sub Update(ByVal printerSetting As PrinterSetting)
            Dim existingPrinterSettingIndex As Integer = -1

            ' look up printer setting in printer settings collection
            ' using the printer type of the given printer setting

            For i As Integer = 0 To Me.List.Count - 1
                If CType(Me.List(i), PrinterSetting).PrinterType = printerSetting.PrinterType Then
                    existingPrinterSettingIndex = i
                    Exit For
                End If
            Next

            ' replace or add the given printer setting if a printer setting
            ' with the given type exists or not

            If existingPrinterSettingIndex <> -1 Then
                ' Replacing in place keeps both the order and the count of the list.
                Me.List(existingPrinterSettingIndex) = printerSetting
            Else
                Me.Add(printerSetting)
            End If
        End Sub

        Public Sub Remove(ByVal printerType As PrinterType)
            Dim i As Integer = 0
            Dim existingPrinterSettingIndex As Integer = -1

            ' look up printer setting in printer settings collection
            ' using the given printer type

            For i = 0 To Me.List.Count - 1
                If CType(Me.List(i), PrinterSetting).PrinterType = printerType Then
                    existingPrinterSettingIndex = i
                    Exit For
                End If
            Next
            ' remove the printer setting if one with the given type exists

            If existingPrinterSettingIndex <> -1 Then
                ' i still holds the matched index, because Exit For leaves the loop before i is
                ' incremented.
                Me.RemoveAt(i)

            End If
        End Sub

        ''' <summary>
        ''' Returns False, without touching the printer system, when no entry of the type exists or
        ''' its name is empty.
        ''' </summary>
        Public Function HasValidPrinter(ByVal printerType As PrinterType) As Boolean
            Dim printerIsValid As Boolean = False
            Dim printerName As String = String.Empty
            Dim installedPrinter As New System.Drawing.Printing.PrinterSettings()

            ' The loop does not stop at a match, so with duplicate types the last entry's name is
            ' checked. GetPrinterSetting, by contrast, returns the first.
            For Each setting As PrinterSetting In Me.List
                If setting.PrinterType = printerType Then
                    printerName = setting.PrinterName
                End If
            Next

            If printerName <> "" Then
                installedPrinter.PrinterName = printerName
                ' IsValid reports whether the system accepts the assigned name as a usable
                ' printer.
                printerIsValid = installedPrinter.IsValid
            End If

            installedPrinter = Nothing
            Return (printerIsValid)
        End Function

    End Class

End Namespace
