''' <summary>
''' Handle exceptions thrown deleting a non WIC woman 
''' </summary>
Public Class CannotDeleteNonWicWomanException
       Inherits ApplicationException

       Public Sub New()
       MyBase.New()
       End Sub

       ''' <summary>
       ''' Message becomes the exception's Message text.
       ''' </summary>
       Public Sub New(ByVal Message As String)
           MyBase.New(Message)
       End Sub
   End Class 'CannotDeleteNonWicWomanException
