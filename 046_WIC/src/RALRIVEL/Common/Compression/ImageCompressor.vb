Imports System.Drawing.Imaging
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Text
Imports System.IO

Namespace WIC.Common.Compression

Public Class ImageCompressor
    'As its title suggests, this class is designed to compress images into a thinner, less bulky
    'zip format. The class consumes images from streams and image objects.

    Private Declare Function DestroyIcon Lib "user32.dll" (hIcon As IntPtr) As Boolean

    Public Shared Sub ConvertImageStream(inStream As Stream,
                                         outStream As Stream,
                         Optional oOutputFormat As ImageFormat = Nothing)
        'Takes a stream input of an image and converts it to the outputformat of container image
        Dim arrImageCodecInfo As ImageCodecInfo() = Nothing
        ' The output format defaults to JPEG. MemoryBmp is treated as Bmp, both when it is
        ' requested and when it is the source format. If the source already matches the output
        ' format, it is saved directly without quality parameters.
        Dim jgpEncoder As ImageCodecInfo = Nothing
        Dim oFile As Image = Nothing
        Dim oInputFileFormat As ImageFormat = Nothing
        Try

            If oOutputFormat Is Nothing Then
                oOutputFormat = ImageFormat.Jpeg
            ElseIf oOutputFormat.Equals(ImageFormat.MemoryBmp) Then
                oOutputFormat = ImageFormat.Bmp
            End If

            'Load up our image from the incoming stream
            If inStream.CanSeek Then
                ' A non-seekable stream is decoded from wherever it currently is.
                inStream.Position = 0
            End If
            oFile = Image.FromStream(inStream)

            'Get the format from our original file
            oInputFileFormat = If(oFile.RawFormat.Equals(ImageFormat.MemoryBmp),
                                  ImageFormat.Bmp,
                                  oFile.RawFormat)
            'First, is the format currently the desired format
            If oInputFileFormat.Equals(oOutputFormat) Then
                ' Yes, this file is already in the desired format... no need to convert it.

                ' Prepare the source stream before sending the image to the output stream.
                If inStream.CanSeek Then
                    ' The image keeps reading from inStream, so inStream must stay open until
                    ' oFile is disposed below.
                    inStream.Position = 0
                End If

                ' Save the file in the default format (for MemoryBmp files we save the file
                ' in Bmp format).
                oFile.Save(outStream, oInputFileFormat)

            Else
                ' The file isn't in the correct format, so let's convert it.
                ' NOTE: image.Save would have worked fine by itself, for converting bitmap to jpeg
                '       the following instantiations are required to specify a desired image quality

                'Get our image encoder for the desired format
                arrImageCodecInfo = ImageCodecInfo.GetImageEncoders
                ' The encoder is matched by FormatID against the format's Guid, and the first
                ' match is used. If nothing matches, NotSupportedException is thrown before
                ' anything is written to outStream.
                For Each info As ImageCodecInfo In arrImageCodecInfo
                    If info.FormatID.Equals(oOutputFormat.Guid) Then
                        jgpEncoder = info

                        Exit For
                    End If
                Next

                'Output the file in the desired format
                If Not jgpEncoder Is Nothing Then

                    ' If found, use the encoder parameter to select the quality level 100 (wysiwyg)
                    Using objEncoderParameters As New EncoderParameters(1)

                        'Set our quality at 100%
                        objEncoderParameters.Param(0) = New EncoderParameter(Encoder.Quality, 100)

                        ' Prepare the source stream before sending the image to the output stream.
                        If inStream.CanSeek Then
                            inStream.Position = 0
                        End If

                        ' Save the image in the desired format and encoder instructions
                        oFile.Save(outStream, jgpEncoder, objEncoderParameters)

                    End Using

                Else
                    ' If the encoder is not found then throw an exception
                    Throw New NotSupportedException("Unable to convert image to " & oOutputFormat.ToString & " format.")

                End If

            End If

        Catch ex As Exception
            Throw
        Finally
            ' Release image resources.
            If Not arrImageCodecInfo Is Nothing Then
                Erase arrImageCodecInfo
                arrImageCodecInfo = Nothing
            End If

            ' Release the input image format object.
            If Not oInputFileFormat Is Nothing Then
                oInputFileFormat = Nothing
            End If

            ' Release the image.
            If Not oFile Is Nothing Then
                ' The image is disposed even when a save fails.
                oFile.Dispose()
                oFile = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The image is re-encoded in its own raw format into memory (MemoryBmp is written as Bmp) and
    ''' then zipped. A Nothing image writes nothing. inImage is never reassigned.
    ''' </summary>
    Public Shared Sub CompressImage(ByRef inImage As Image,
                                    outStream As Stream,
                           Optional ByRef ZipCompressor As ZipCompressor = Nothing)
        ' Compress the incoming image into the outgoing stream
        Dim objMemoryStream As MemoryStream = Nothing
        Dim inImageRawFormat As ImageFormat = Nothing
        Try
            ' Are we working with an image?
            If Not inImage Is Nothing Then
                ' Get the file format of the incoming image
                inImageRawFormat = inImage.RawFormat

                ' Fix the file format, if 
                '   required.
                If inImageRawFormat.Equals(ImageFormat.MemoryBmp) Then
                    inImageRawFormat = ImageFormat.Bmp
                End If

                ' Prepare the memory stream medium for transferring the incoming 
                '   image to the
                ' compressed stream.
                objMemoryStream = New MemoryStream

                ' Transfer the incoming image to the memory stream medium.
                inImage.Save(objMemoryStream, inImageRawFormat)

                ' Prepare the memory stream to be read from.
                objMemoryStream.Seek(0, SeekOrigin.Begin)

                ' Compress the image (in the memory stream medium).
                ImageCompressor.CompressImage(objMemoryStream, outStream, ZipCompressor)

            End If
        Catch ex As Exception
            Throw
        Finally
            ' Release the memory stream.
            If Not objMemoryStream Is Nothing Then
                objMemoryStream.Dispose()
                objMemoryStream = Nothing
            End If
        End Try
    End Sub

    ''' <summary>
    ''' The stream is decoded once only to choose the entry name, "0." followed by an extension for
    ''' the format. Unrecognised formats throw InvalidDataException before anything is written.
    ''' AddFileToZipStream then compresses the stream from position 0, so inStream must be seekable.
    ''' </summary>
    Public Shared Sub CompressImage(inStream As Stream,
                                    outStream As Stream,
                                    Optional ByRef ZipCompressor As ZipCompressor = Nothing)
        ' Compress the incoming image into the outgoing stream

        Dim bUsingZipCompressorLocalVariable As Boolean = False
        Dim FileName As String = Nothing

        Try
            ' Are we working with an image?
            Using inImage As Image = Image.FromStream(inStream)

                ' Setup the file extension for the compressor
                If inImage.RawFormat.Equals(ImageFormat.Bmp) Then
                    FileName = "0.bmp"
                ElseIf inImage.RawFormat.Equals(ImageFormat.Emf) Then
                    FileName = "0.emf"
                ElseIf inImage.RawFormat.Equals(ImageFormat.Exif) Then
                    FileName = "0.exif"
                ElseIf inImage.RawFormat.Equals(ImageFormat.Gif) Then
                    FileName = "0.gif"
                ElseIf inImage.RawFormat.Equals(ImageFormat.Icon) Then
                    FileName = "0.ico"
                ElseIf inImage.RawFormat.Equals(ImageFormat.Jpeg) Then
                    FileName = "0.jpg"
                ElseIf inImage.RawFormat.Equals(ImageFormat.MemoryBmp) Then
                    FileName = "0.bmp"
                ElseIf inImage.RawFormat.Equals(ImageFormat.Png) Then
                    FileName = "0.png"
                ElseIf inImage.RawFormat.Equals(ImageFormat.Tiff) Then
                    FileName = "0.tif"
                ElseIf inImage.RawFormat.Equals(ImageFormat.Wmf) Then
                    FileName = "0.wmf"
                Else
                    Throw New InvalidDataException("The image you wish to compress does not have a " &
                                                   "recognized image format.")
                End If ' If inImage.RawFormat.Equals(System.Drawing.Imaging.ImageFormat.Bmp) Then

            End Using ' Using InImage As Image = Image.FromStream(inStream)

            ' A compressor supplied by the caller is reused, keeping its counters and event
            ' subscribers. When none is supplied, a temporary one is created, and the ByRef
            ' variable is set back to Nothing afterwards.
            If ZipCompressor Is Nothing Then
                ' ZipCompressor is only created if necessary.
                bUsingZipCompressorLocalVariable = True
                ZipCompressor = New ZipCompressor
            End If

            'Now that we know the file name, compress the incoming stream into the outgoing stream
            If (Not inStream Is Nothing) AndAlso
               (inStream.Length > 0) AndAlso
               (Not outStream Is Nothing) Then

                ' An empty input or a missing output stream skips compression without raising an
                ' error.
                ZipCompressor.AddFileToZipStream(FileName, inStream, outStream)

            End If

        Catch ex As Exception
            Throw
        Finally
            ' Was this a local variable?
            If bUsingZipCompressorLocalVariable AndAlso
               ZipCompressor IsNot Nothing Then

                ' Then release the associated resources.
                ZipCompressor = Nothing

            End If
        End Try
    End Sub

    ''' <summary>
    ''' Inflates the first entry of the archive and returns its name. If the archive has no entries,
    ''' it returns Nothing and writes nothing.
    ''' </summary>
    Public Shared Function DecompressImage(inStream As Stream,
                                           outStream As Stream,
                                           Optional ByRef ZipCompressor As ZipCompressor = Nothing) _
        As String
        ' Uncompress the incoming image into the outgoing stream
        Dim bUsingZipCompressorLocalVariable As Boolean = False
        Try
            If ZipCompressor Is Nothing Then
                ' ZipCompressor is only created if necessary.
                bUsingZipCompressorLocalVariable = True
                ' The caller's ByRef variable ends up as Nothing again once this temporary
                ' compressor is discarded.
                ZipCompressor = New ZipCompressor
            End If

            Return ZipCompressor.InflateEntry(inStream, outStream)

        Catch ex As Exception
            Throw
        Finally
            ' Was this a local variable?
            If bUsingZipCompressorLocalVariable AndAlso
               ZipCompressor IsNot Nothing Then

                ' Then release the associated resources.
                ZipCompressor = Nothing

            End If
        End Try
    End Function

    Public Shared Function DecompressImage(inStream As Stream,
                                           ByRef outImage As Image,
                                           Optional ByRef ZipCompressor As ZipCompressor = Nothing) _
        As String

        ' Uncompress the inputStream into an image.
        Dim RelativePath As String = Nothing

        Try
            'Write the output of our image into a memorystream
            ' The stream stays open for the lifetime of outImage, which keeps reading from it.
            Dim objMemoryStream As New MemoryStream
                RelativePath = DecompressImage(inStream, objMemoryStream, ZipCompressor)

                'Set our out image to the array of values we just uncompressed
                objMemoryStream.Position = 0
                ' The memory stream was rewound just before this, so the image is decoded from the
                ' start of the inflated bytes.
                outImage = Image.FromStream(objMemoryStream)

        Catch ex As Exception
            Throw
        End Try

        Return RelativePath

    End Function

    ''' <summary>
    ''' When either side is too large, the result is exactly the requested size and the aspect ratio
    ''' is not kept. For example, 800x600 with 100x100 gives 100x100. Otherwise the same instance is
    ''' returned, not a copy.
    ''' </summary>
    Public Shared Function ScaleImage(inImage As Image,
                                      RequestedWidth As Integer,
                                      RequestedHeight As Integer) As Image
        If inImage.Width > RequestedWidth OrElse
           inImage.Height > RequestedHeight Then
            Return inImage.GetThumbnailImage(RequestedWidth, RequestedHeight, Nothing, Nothing)
        Else
            Return inImage
        End If
    End Function

    Public Shared Function ScaleImage(inImage As Icon,
                                      RequestedWidth As Integer,
                                      RequestedHeight As Integer) As Icon
        If inImage.Width > RequestedWidth OrElse
           inImage.Height > RequestedHeight Then
            ' Uses the same size rule as the Image overload. The icon is rebuilt from the scaled
            ' bitmap's icon handle and cloned.
            Using bmpSource As Bitmap = inImage.ToBitmap()
                Using bmpScaled As Bitmap = CType(ImageCompressor.ScaleImage(bmpSource,
                                                                             RequestedWidth,
                                                                             RequestedHeight),
                                                  Bitmap)
                    Dim hIcon As IntPtr = bmpScaled.GetHicon()
                    Try
                        Using tmpIcon As Icon = Icon.FromHandle(hIcon)
                            Return CType(tmpIcon.Clone, Icon)
                        End Using
                    Finally
                        DestroyIcon(hIcon)
                    End Try
                End Using
            End Using
        Else
            ' Icons that already fit are returned as the same instance.
            Return inImage
        End If
    End Function

    Public Shared Function CreateThumbnail(arrContents As Byte(),
                                           RequestedWidth As Integer,
                                           RequestedHeight As Integer,
                                           Optional IsZipped As Boolean = False) As Image

        ' With IsZipped set, arrContents must be an archive whose first entry holds the image.
        Using objMemoryStream As New MemoryStream(arrContents)

            If IsZipped Then

                'This first memory stream will have the raw bits
                Using outStream As New MemoryStream

                    DecompressImage(objMemoryStream, outStream)
                    ' outStream is left at its end after inflating. The stream overload rewinds it
                    ' to 0 before decoding.
                    Return CreateThumbnail(outStream, RequestedWidth, RequestedHeight)
                End Using
            Else
                Return CreateThumbnail(objMemoryStream, RequestedWidth, RequestedHeight)
            End If

        End Using

    End Function

    ''' <summary>
    ''' Fits the image inside the requested box, keeps the aspect ratio and never enlarges it. The
    ''' result is a new 24bpp bitmap with white made transparent, and the caller owns it. The stream
    ''' position is restored afterwards, even on failure.
    ''' </summary>
    Public Shared Function CreateThumbnail(inStream As Stream,
                                           RequestedWidth As Integer,
                                           RequestedHeight As Integer) As Image

        Dim lPreviousStreamPosition As Long = 0
        Dim bmpThumbnail As Bitmap = Nothing
        Dim dScaleWidth As Single = Nothing
        Dim dScaleHeight As Single = Nothing
        Dim dMinScale As Single = Nothing
        Dim dThumbWidth As Single = Nothing
        Dim dThumbHeight As Single = Nothing

        Try
            If (inStream.CanSeek) Then

                lPreviousStreamPosition = inStream.Position
                inStream.Position() = 0

            End If
            'dim our image from the input stream
            Using inImage As Image = Image.FromStream(inStream)
                'Determine our minimum scale, this will be the largest required scale to fit both dimensions
                'of our image
                dScaleWidth = RequestedWidth / inImage.Width
                ' "/" is floating-point division, so 100 / 800 gives 0.125 rather than 0.
                dScaleHeight = RequestedHeight / inImage.Height
                ' The smaller ratio is the one where both sides fit. For 800x600 into 100x100 the
                ' ratios are 0.125 and 0.1667, so 0.125 is used.
                dMinScale = CSng(IIf(dScaleWidth < dScaleHeight, dScaleWidth, dScaleHeight))

                'Use scales to determine our actual thumb size, don't scale up
                dThumbWidth = CSng(IIf(dMinScale < 1, Math.Max(1, Math.Floor(inImage.Width * dMinScale)), inImage.Width))
                ' Rounding down keeps the result inside the box, so 800x600 becomes 100x75. With a
                ' ratio of 1 or more the original size is kept, so 50x40 stays 50x40.
                dThumbHeight = CSng(IIf(dMinScale < 1, Math.Max(1, Math.Floor(inImage.Height * dMinScale)), inImage.Height))


                'Actually do the scale...will only scale if the scale < 1. i.e., don't scale up just return full image
                bmpThumbnail = New Bitmap(CInt(dThumbWidth), CInt(dThumbHeight), PixelFormat.Format24bppRgb)
                ' Copies the source DPI so the thumbnail keeps the same resolution metadata.
                bmpThumbnail.SetResolution(inImage.HorizontalResolution, inImage.VerticalResolution)

                'get scaling criteria
                Using objGraphics As Graphics = Graphics.FromImage(bmpThumbnail)

                    'Use the high quality bi-cubic process for scaling (best for downsizing files)
                    objGraphics.InterpolationMode = InterpolationMode.HighQualityBicubic

                    'Do anti-alias
                    objGraphics.SmoothingMode = SmoothingMode.HighQuality

                    'Draw the source image scaled into the thumbnail rectangle
                    objGraphics.DrawImage(inImage,
                                       New Rectangle(0, 0, CInt(dThumbWidth), CInt(dThumbHeight)),
                                       New Rectangle(0, 0, inImage.Width, inImage.Height),
                                       GraphicsUnit.Pixel)

                    'Make the white areas of the thumbnail transparent
                    bmpThumbnail.MakeTransparent(Color.White)

                End Using

            End Using

        Finally

            If inStream.CanSeek Then
                ' The caller's stream is returned to where it was before the thumbnail was made.
                inStream.Position() = lPreviousStreamPosition
            End If

        End Try

        Return bmpThumbnail

    End Function

End Class

End Namespace
