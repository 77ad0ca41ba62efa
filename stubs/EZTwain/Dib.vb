' Part of the plain stand-in for the EZTwain scanner library (see EZTwain.vb): one image ("DIB")
' as the stand-in holds it, and the TIFF files it writes and reads. Pixel types are TWAIN's:
' 0 black and white (1 bit), 1 grayscale (8 bits), 2 RGB (24 bits). Samples are kept one byte per
' sample, rows top to bottom (black and white: 0 black, 255 white). TIFF files are written
' little-endian and uncompressed, one strip per page; pages can be appended to such a file, and
' uncompressed little-endian TIFF pages of those three kinds are read back.

Friend Class Dib

    Public Width As Integer
    Public Height As Integer
    Public PixelType As Integer
    Public XResolution As Double
    Public YResolution As Double
    Public Samples() As Byte

    Public Sub New(ByVal width As Integer, ByVal height As Integer, ByVal pixelType As Integer, ByVal xResolution As Double, ByVal yResolution As Double)
        Me.Width = width
        Me.Height = height
        Me.PixelType = pixelType
        Me.XResolution = xResolution
        Me.YResolution = yResolution
        ReDim Me.Samples(width * height * SamplesPerPixelOf(pixelType) - 1)
    End Sub

    Public Shared Function SamplesPerPixelOf(ByVal pixelType As Integer) As Integer
        Return If(pixelType = 2, 3, 1)
    End Function

    Public Shared Function BitsPerPixelOf(ByVal pixelType As Integer) As Integer
        Select Case pixelType
            Case 0 : Return 1
            Case 1 : Return 8
            Case Else : Return 24
        End Select
    End Function

    Public ReadOnly Property BitsPerPixel() As Integer
        Get
            Return BitsPerPixelOf(Me.PixelType)
        End Get
    End Property

    ''' <summary>A white page of the given size.</summary>
    Public Shared Function Blank(ByVal width As Integer, ByVal height As Integer, ByVal pixelType As Integer, ByVal xResolution As Double, ByVal yResolution As Double) As Dib
        Dim page As New Dib(width, height, pixelType, xResolution, yResolution)
        For i As Integer = 0 To page.Samples.Length - 1
            page.Samples(i) = 255
        Next
        Return page
    End Function

    ''' <summary>Gray level of pixel i (RGB by luminance).</summary>
    Private Function Gray(ByVal i As Integer) As Integer
        If Me.PixelType = 2 Then
            Return (299 * Samples(3 * i) + 587 * Samples(3 * i + 1) + 114 * Samples(3 * i + 2)) \ 1000
        End If
        Return Samples(i)
    End Function

    ''' <summary>A copy in another pixel type; to black and white, a gray level of 128 or more is white.</summary>
    Public Function ConvertTo(ByVal pixelType As Integer) As Dib
        Dim result As New Dib(Width, Height, pixelType, XResolution, YResolution)
        For i As Integer = 0 To Width * Height - 1
            Select Case pixelType
                Case 0 : result.Samples(i) = If(Gray(i) >= 128, CByte(255), CByte(0))
                Case 1 : result.Samples(i) = CByte(Gray(i))
                Case Else
                    If Me.PixelType = 2 Then
                        Array.Copy(Samples, 3 * i, result.Samples, 3 * i, 3)
                    Else
                        For c As Integer = 0 To 2
                            result.Samples(3 * i + c) = Samples(i)
                        Next
                    End If
            End Select
        Next
        Return result
    End Function

    ''' <summary>A copy at another resolution (nearest pixel), the same size in inches.</summary>
    Public Function Resample(ByVal xdpi As Double, ByVal ydpi As Double) As Dib
        Dim w As Integer = Math.Max(1, CInt(Math.Round(Width * xdpi / XResolution)))
        Dim h As Integer = Math.Max(1, CInt(Math.Round(Height * ydpi / YResolution)))
        Dim spp As Integer = SamplesPerPixelOf(PixelType)
        Dim result As New Dib(w, h, PixelType, xdpi, ydpi)
        For y As Integer = 0 To h - 1
            Dim sy As Integer = Math.Min(Height - 1, CInt(Math.Floor(y * CDbl(Height) / h)))
            For x As Integer = 0 To w - 1
                Dim sx As Integer = Math.Min(Width - 1, CInt(Math.Floor(x * CDbl(Width) / w)))
                Array.Copy(Samples, (sy * Width + sx) * spp, result.Samples, (y * w + x) * spp, spp)
            Next
        Next
        Return result
    End Function

#Region "TIFF"

    Private Const TypeShort As Short = 3
    Private Const TypeLong As Short = 4
    Private Const TypeRational As Short = 5

    ''' <summary>
    ''' This image as a TIFF page: a new file when existing is Nothing, else existing (a
    ''' little-endian TIFF) with the page added at its end. Nothing if existing is no such TIFF.
    ''' </summary>
    Public Function ToTiff(ByVal existing() As Byte) As Byte()
        Dim linkPosition As Integer
        Using ms As New IO.MemoryStream, w As New IO.BinaryWriter(ms)
            If existing Is Nothing Then
                w.Write(New Byte() {73, 73, 42, 0})
                linkPosition = 4
                w.Write(0)
            Else
                linkPosition = LastLinkPosition(existing)
                If linkPosition < 0 Then Return Nothing
                w.Write(existing)
            End If

            Dim spp As Integer = SamplesPerPixelOf(PixelType)
            Dim rowBytes As Integer = If(PixelType = 0, (Width + 7) \ 8, Width * spp)
            PadEven(w)
            Dim stripOffset As Integer = CInt(ms.Position)
            For y As Integer = 0 To Height - 1
                Dim row(rowBytes - 1) As Byte
                If PixelType = 0 Then
                    For x As Integer = 0 To Width - 1
                        ' BlackIsZero: a set bit is white.
                        If Samples(y * Width + x) >= 128 Then row(x \ 8) = row(x \ 8) Or CByte(128 >> (x Mod 8))
                    Next
                Else
                    Array.Copy(Samples, y * rowBytes, row, 0, rowBytes)
                End If
                w.Write(row)
            Next
            PadEven(w)
            Dim resolutionOffset As Integer = CInt(ms.Position)
            w.Write(CInt(Math.Round(XResolution * 100))) : w.Write(100)
            w.Write(CInt(Math.Round(YResolution * 100))) : w.Write(100)
            Dim bitsOffset As Integer = CInt(ms.Position)
            If spp = 3 Then
                w.Write(CShort(8)) : w.Write(CShort(8)) : w.Write(CShort(8))
                PadEven(w)
            End If

            Dim ifdOffset As Integer = CInt(ms.Position)
            w.Write(CShort(12))
            WriteEntry(w, 256, TypeLong, 1, Width)
            WriteEntry(w, 257, TypeLong, 1, Height)
            WriteEntry(w, 258, TypeShort, spp, If(spp = 3, bitsOffset, If(PixelType = 0, 1, 8)))
            WriteEntry(w, 259, TypeShort, 1, 1)
            WriteEntry(w, 262, TypeShort, 1, If(PixelType = 2, 2, 1))
            WriteEntry(w, 273, TypeLong, 1, stripOffset)
            WriteEntry(w, 277, TypeShort, 1, spp)
            WriteEntry(w, 278, TypeLong, 1, Height)
            WriteEntry(w, 279, TypeLong, 1, rowBytes * Height)
            WriteEntry(w, 282, TypeRational, 1, resolutionOffset)
            WriteEntry(w, 283, TypeRational, 1, resolutionOffset + 8)
            WriteEntry(w, 296, TypeShort, 1, 2)
            w.Write(0)

            ms.Position = linkPosition
            w.Write(ifdOffset)
            Return ms.ToArray()
        End Using
    End Function

    Private Shared Sub PadEven(ByVal w As IO.BinaryWriter)
        If w.BaseStream.Position Mod 2 = 1 Then w.Write(CByte(0))
    End Sub

    Private Shared Sub WriteEntry(ByVal w As IO.BinaryWriter, ByVal tag As Integer, ByVal type As Short, ByVal count As Integer, ByVal value As Integer)
        w.Write(CShort(tag))
        w.Write(type)
        w.Write(count)
        If type = TypeShort AndAlso count = 1 Then
            w.Write(CShort(value)) : w.Write(CShort(0))
        Else
            w.Write(value)
        End If
    End Sub

    Private Shared Function IsLittleEndianTiff(ByVal data() As Byte) As Boolean
        Return data IsNot Nothing AndAlso data.Length >= 8 AndAlso data(0) = 73 AndAlso data(1) = 73 AndAlso data(2) = 42 AndAlso data(3) = 0
    End Function

    ''' <summary>Offsets of the pages' directories in file order.</summary>
    Private Shared Function Directories(ByVal data() As Byte) As List(Of Integer)
        Dim result As New List(Of Integer)
        Dim offset As Integer = BitConverter.ToInt32(data, 4)
        Do While offset > 0 AndAlso offset + 2 <= data.Length AndAlso Not result.Contains(offset)
            result.Add(offset)
            Dim nextPosition As Integer = offset + 2 + 12 * BitConverter.ToUInt16(data, offset)
            If nextPosition + 4 > data.Length Then Exit Do
            offset = BitConverter.ToInt32(data, nextPosition)
        Loop
        Return result
    End Function

    ''' <summary>Where the offset of the next directory is written for a page added at the end; -1 if no TIFF.</summary>
    Private Shared Function LastLinkPosition(ByVal data() As Byte) As Integer
        If Not IsLittleEndianTiff(data) Then Return -1
        Dim pages As List(Of Integer) = Directories(data)
        If pages.Count = 0 Then Return 4
        Dim last As Integer = pages(pages.Count - 1)
        Return last + 2 + 12 * BitConverter.ToUInt16(data, last)
    End Function

    ''' <summary>Values of a directory entry (SHORT or LONG), or of one RATIONAL as a Double.</summary>
    Private Shared Function EntryValues(ByVal data() As Byte, ByVal entry As Integer) As Double()
        Dim type As Integer = BitConverter.ToUInt16(data, entry + 2)
        Dim count As Integer = BitConverter.ToInt32(data, entry + 4)
        Dim size As Integer = If(type = TypeShort, 2, If(type = TypeLong, 4, 8))
        Dim position As Integer = If(count * size <= 4, entry + 8, BitConverter.ToInt32(data, entry + 8))
        Dim values(count - 1) As Double
        For i As Integer = 0 To count - 1
            Select Case type
                Case TypeShort : values(i) = BitConverter.ToUInt16(data, position + 2 * i)
                Case TypeLong : values(i) = BitConverter.ToUInt32(data, position + 4 * i)
                Case TypeRational
                    Dim denominator As UInteger = BitConverter.ToUInt32(data, position + 8 * i + 4)
                    values(i) = If(denominator = 0, 0, BitConverter.ToUInt32(data, position + 8 * i) / CDbl(denominator))
                Case Else : Return New Double() {}
            End Select
        Next
        Return values
    End Function

    ''' <summary>Page number page (from 0) of a TIFF; Nothing if there is no such page or it is of a kind not read.</summary>
    Public Shared Function FromTiff(ByVal data() As Byte, ByVal page As Integer) As Dib
        If Not IsLittleEndianTiff(data) Then Return Nothing
        Try
            Dim pages As List(Of Integer) = Directories(data)
            If page < 0 OrElse page >= pages.Count Then Return Nothing
            Dim directory As Integer = pages(page)
            Dim tags As New Dictionary(Of Integer, Double())
            For i As Integer = 0 To BitConverter.ToUInt16(data, directory) - 1
                Dim entry As Integer = directory + 2 + 12 * i
                tags(BitConverter.ToUInt16(data, entry)) = EntryValues(data, entry)
            Next

            Dim value = Function(tag As Integer, defaultValue As Double) As Double
                            If tags.ContainsKey(tag) AndAlso tags(tag).Length > 0 Then Return tags(tag)(0)
                            Return defaultValue
                        End Function
            Dim width As Integer = CInt(value(256, 0)), height As Integer = CInt(value(257, 0))
            Dim bits As Integer = CInt(value(258, 1)), spp As Integer = CInt(value(277, 1))
            Dim photometric As Integer = CInt(value(262, 1))
            If width <= 0 OrElse height <= 0 OrElse value(259, 1) <> 1 OrElse Not tags.ContainsKey(273) Then Return Nothing
            Dim pixelType As Integer
            If bits = 1 AndAlso spp = 1 AndAlso photometric <= 1 Then
                pixelType = 0
            ElseIf bits = 8 AndAlso spp = 1 AndAlso photometric <= 1 Then
                pixelType = 1
            ElseIf bits = 8 AndAlso spp = 3 AndAlso photometric = 2 AndAlso value(284, 1) = 1 Then
                pixelType = 2
            Else
                Return Nothing
            End If

            ' The strips one after another hold the rows.
            Dim rowBytes As Integer = If(pixelType = 0, (width + 7) \ 8, width * spp)
            Dim rows(rowBytes * height - 1) As Byte
            Dim filled As Integer = 0
            Dim offsets() As Double = tags(273)
            Dim counts() As Double = If(tags.ContainsKey(279), tags(279), New Double() {rows.Length})
            For s As Integer = 0 To offsets.Length - 1
                Dim n As Integer = CInt(Math.Min(counts(Math.Min(s, counts.Length - 1)), rows.Length - filled))
                Array.Copy(data, CInt(offsets(s)), rows, filled, n)
                filled += n
            Next

            Dim unit As Double = If(value(296, 2) = 3, 2.54, 1)
            Dim image As New Dib(width, height, pixelType, value(282, 72) * unit, value(283, 72) * unit)
            For y As Integer = 0 To height - 1
                For x As Integer = 0 To width - 1
                    Select Case pixelType
                        Case 0
                            Dim bitSet As Boolean = (rows(y * rowBytes + x \ 8) And CByte(128 >> (x Mod 8))) <> 0
                            ' WhiteIsZero (0) turns the meaning of a set bit round.
                            image.Samples(y * width + x) = If(bitSet Xor photometric = 0, CByte(255), CByte(0))
                        Case 1
                            Dim level As Byte = rows(y * rowBytes + x)
                            image.Samples(y * width + x) = If(photometric = 0, CByte(255 - level), level)
                    End Select
                Next
                If pixelType = 2 Then Array.Copy(rows, y * rowBytes, image.Samples, y * rowBytes, rowBytes)
            Next
            Return image
        Catch ex As Exception
            ' A damaged file: no page.
            Return Nothing
        End Try
    End Function

#End Region

End Class
