' Holds a user's stored signature in linked forms: compressed bytes, decompressed image bytes and
' a drawing Image. It also holds an MD5 hash that is computed lazily from the decompressed bytes.
' Setting SignatureData decompresses the bytes and loads an image from the result. Setting
' SignatureImage goes the other way, re-encoding the image as PNG and then compressing it. Both
' setters first call ClearSignatureData, which drops the cached hash and disposes the old image so
' the forms are rebuilt together. A DataRow constructor fills properties from columns, skipping
' DBNull values.
Imports System.Drawing
Imports System.Xml.Serialization
Imports DRALENIA.BPDS

Imports WIC.Common.Compression
Imports WIC.Common.Cryptography

Public Class UserSignature
    Inherits BusinessObject

    Public Sub New()

    End Sub

    ''' <summary>
    ''' Each column is copied only when it is not DBNull; otherwise the property keeps its current
    ''' value. Assigning SignatureData runs its setter, so a row with signature bytes is
    ''' decompressed and turned into an Image during construction.
    ''' </summary>
    Public Sub New(ByVal oRow As DataRow)
        If Not oRow Is Nothing Then
            With Me
                .UserId = If(Not (TypeOf (oRow("UserID")) Is DBNull), CType(oRow("UserID"), String), .UserId)
                .SignatureData = If(Not (TypeOf (oRow("SignatureData")) Is DBNull), CType(oRow("SignatureData"), Byte()), .SignatureData)
                .CreateDate = If(Not (TypeOf (oRow("CreateDate")) Is DBNull), CType(oRow("CreateDate"), DateTime), .CreateDate)
                .CreateUserId = If(Not (TypeOf (oRow("CreateUserId")) Is DBNull), CType(oRow("CreateUserId"), String), .CreateUserId)
                .ModifyDate = If(Not (TypeOf (oRow("ModifyDate")) Is DBNull), CType(oRow("ModifyDate"), DateTime), .ModifyDate)
                .ModifyUserId = If(Not (TypeOf (oRow("ModifyUserId")) Is DBNull), CType(oRow("ModifyUserId"), String), .ModifyUserId)
            End With
        End If
    End Sub

    Private mUserId As String
    Public Property UserId() As String
        Get
            Return mUserId
        End Get
        Set(ByVal Value As String)
            mUserId = Value
        End Set
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property SignedDttm() As Date
        Get
            ' Returns the later of the two dates, and CreateDate when they are equal. For example,
            ' ModifyDate at Date.MinValue with a set CreateDate yields CreateDate.
            If (mModifyDate > mCreateDate) Then
                Return mModifyDate
            Else
                Return mCreateDate
            End If
        End Get
    End Property


    Private mSignatureData As Byte()
    Private mUncompressedSignatureData As Byte()
    Private mSignatureImage As System.Drawing.Image

    ''' <summary>
    ''' Resets all derived signature state so that a stale hash or image cannot outlive new data.
    ''' The old Image is disposed because it holds unmanaged GDI+ resources.
    ''' </summary>
    Private Sub ClearSignatureData()
        mSignatureHash = Nothing
        If Not mSignatureData Is Nothing Then
            mSignatureData = Nothing
            mSignatureData = Nothing
        End If
        If Not mUncompressedSignatureData Is Nothing Then
            mUncompressedSignatureData = Nothing
            mUncompressedSignatureData = Nothing
        End If
        If Not mSignatureImage Is Nothing Then
            mSignatureImage.Dispose()
            mSignatureImage = Nothing
        End If
    End Sub
    Public Property SignatureData() As Byte()
        Get
            Return mSignatureData
        End Get
        Set(ByVal Value As Byte())
            ClearSignatureData()
            ' Null or empty input leaves everything cleared, with no image and no hash.
            If Not Value Is Nothing AndAlso Value.Length > 0 Then


                Using writeStream As New IO.MemoryStream
                    writeStream.Write(Value, 0, Value.Length)
                    ' ToArray returns a copy, so later changes to the caller's array do not alter
                    ' the stored compressed bytes.
                    mSignatureData = writeStream.ToArray()
                    ' Rewind so that decompression reads the compressed copy from its start.
                    writeStream.Position = 0
                    Using readStream As New IO.MemoryStream
                        ImageCompressor.DecompressImage(writeStream, readStream)
                        mUncompressedSignatureData = readStream.ToArray()


                        readStream.Position = 0
                        ' The image gets its own MemoryStream over the decompressed bytes, left
                        ' open, because Image.FromStream needs its stream alive for the image's
                        ' lifetime.
                        mSignatureImage = Image.FromStream(New IO.MemoryStream(mUncompressedSignatureData))
                    End Using
                End Using
            End If

        End Set
    End Property

    <XmlIgnore()> _
    Public ReadOnly Property UncompressedSignatureData() As Byte()
        Get
            Return mUncompressedSignatureData
        End Get
    End Property

    <XmlIgnore()> _
    Public Property SignatureImage() As System.Drawing.Image
        Get
            Return mSignatureImage
        End Get
        Set(ByVal value As System.Drawing.Image)
            ClearSignatureData()
            If Not value Is Nothing Then

                'Save the image to a memory stream...
                Using writeStream As New IO.MemoryStream

                    ' In-memory bitmaps report MemoryBmp, which has no encoder, so they are saved
                    ' as BMP; other images keep their original format.
                    value.Save(writeStream, If(value.RawFormat.Equals(Imaging.ImageFormat.MemoryBmp), Imaging.ImageFormat.Bmp, value.RawFormat))

                    'Read the image back as a PNG into another stream...
                    Using readStream As New IO.MemoryStream
                        writeStream.Position = 0
                        ' Converts the saved image into PNG, so the uncompressed bytes, the hash
                        ' and the loaded image all describe PNG data.
                        ImageCompressor.ConvertImageStream(writeStream, readStream, Imaging.ImageFormat.Png)
                        mUncompressedSignatureData = readStream.ToArray()

                        readStream.Position = 0
                        mSignatureImage = Image.FromStream(New IO.MemoryStream(mUncompressedSignatureData))

                        'Compress the PNG set signature data with compressed PNG image...
                        Using zipStream As New IO.MemoryStream
                            ' The stored SignatureData is the PNG stream compressed from its
                            ' start.
                            readStream.Position = 0
                            ImageCompressor.CompressImage(readStream, zipStream)
                            mSignatureData = zipStream.ToArray()
                        End Using
                    End Using
                End Using


            End If
        End Set
    End Property

    Private mSignatureHash As Byte()
    Public Property SignatureHash() As Byte()
        Get
            ' The hash is computed on first read from the uncompressed bytes with MD5 and cached
            ' until the next data change clears it. With no data it stays Nothing. A value
            ' assigned through the setter is returned unchanged until it is cleared.
            If (mSignatureHash Is Nothing) AndAlso Not (mUncompressedSignatureData Is Nothing) Then
                mSignatureHash = Cryptography.ComputeHash(mUncompressedSignatureData, Cryptography.HashEngine.MD5Cng)
            End If
            Return mSignatureHash
        End Get
        Set(ByVal Value As Byte())
            mSignatureHash = Value
        End Set
    End Property


    Private mCreateUserId As String
    Public Property CreateUserId() As String
        Get
            Return mCreateUserId
        End Get
        Set(ByVal Value As String)
            mCreateUserId = Value
        End Set
    End Property

    Private mCreateDate As Date
    Public Property CreateDate() As Date
        Get
            Return mCreateDate
        End Get
        Set(ByVal Value As Date)
            mCreateDate = Value
        End Set
    End Property

    Private mModifyUserId As String
    Public Property ModifyUserId() As String
        Get
            Return mModifyUserId
        End Get
        Set(ByVal Value As String)
            mModifyUserId = Value
        End Set
    End Property

    Private mModifyDate As Date
    Public Property ModifyDate() As Date
        Get
            Return mModifyDate
        End Get
        Set(ByVal Value As Date)
            mModifyDate = Value
        End Set
    End Property

    ''' <summary>
    ''' Fields are reset directly rather than through the setters, so ClearSignatureData does not
    ''' run and mUncompressedSignatureData and mSignatureHash are not touched here.
    ''' </summary>
    Protected Overrides Sub InitObject()
        FieldMappings = WIC.Vendor.Mapping.UserSignatureMapping.GetMappings()
        FieldValues.Load(FieldMappings)
        mUserId = String.Empty
        mSignatureData = Nothing
        mSignatureImage = Nothing
        mCreateDate = Date.MinValue
        mCreateUserId = String.Empty
        mModifyDate = Date.MinValue
        mModifyUserId = String.Empty
    End Sub

    Public Overrides Sub Verify()
    End Sub

End Class

Public Class UserSignatures
    Inherits BusinessObjectCollection

    ''' <summary>
    ''' Reads through this indexer throw InvalidCastException for an element that is not a
    ''' UserSignature.
    ''' </summary>
    Public Shadows Default Property Item(ByVal index As Integer) As UserSignature
        Get
            Return CType(MyBase.Item(index), UserSignature)
        End Get
        Set(ByVal Value As UserSignature)
            MyBase.Item(index) = Value
        End Set
    End Property

End Class
