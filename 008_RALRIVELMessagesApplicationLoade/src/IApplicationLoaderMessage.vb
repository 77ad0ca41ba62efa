Imports RALRIVEL.Patterns

''' <summary>
''' The load progress or result of one application, sent from WicSessionManager to WicApploader.
''' </summary>
Public Interface IApplicationLoaderMessage

    Inherits IMessage

    Property LoadingApplicationName() As String
    Property Result() As ApplicationLoadResult
    Property Progress() As ApplicationLoadProgress

End Interface
