Imports System.Runtime.Serialization
Imports WIC.LocalCache
Imports WIC.Common.Responses


''' <summary>
''' Throw this when an unexpected condition is intercepted.
''' </summary>
''' <remarks></remarks>
Public Class ScreenFormatError
    Inherits ServerError
#Region " public constructors "

    ''' <summary>
    ''' parameterless constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New()
        ' Every constructor sets these same two codes, so callers see them whichever overload
        ' raised the error.
        FaultCode = EditErrorMessagesTypeEnum.eServerError
        FaultSubCode = EditErrorMessagesTypeEnum.ValueNotFoundInReferenceTables
    End Sub

    ''' <summary>
    ''' constructor expecting the exception message
    ''' </summary>
    ''' <param name="message">the exception message</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal message As String)
        MyBase.New(message)
        FaultCode = EditErrorMessagesTypeEnum.eServerError
        FaultSubCode = EditErrorMessagesTypeEnum.ValueNotFoundInReferenceTables
    End Sub

    ''' <summary>
    ''' constructor expecting the exception message and inner exception
    ''' </summary>
    ''' <param name="message">the exception message</param>
    ''' <param name="innerException">the inner exception</param>
    ''' <remarks></remarks>
    Public Sub New(ByVal message As String, _
                   ByVal innerException As Exception)
        MyBase.New(message, innerException)
        FaultCode = EditErrorMessagesTypeEnum.eServerError
        FaultSubCode = EditErrorMessagesTypeEnum.ValueNotFoundInReferenceTables
    End Sub

    ''' <summary>
    ''' serializing constructor
    ''' </summary>
    ''' <remarks></remarks>
    Public Sub New(ByVal info As SerializationInfo, ByVal context As StreamingContext)
        ' The codes are assigned after the base restores its state. Any deserialized FaultCode
        ' and FaultSubCode are therefore replaced by these fixed values.
        MyBase.New(info, context)
        FaultCode = EditErrorMessagesTypeEnum.eServerError
        FaultSubCode = EditErrorMessagesTypeEnum.ValueNotFoundInReferenceTables
    End Sub

#End Region

End Class
