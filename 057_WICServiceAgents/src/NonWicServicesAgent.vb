' Gives callers one set of calls to look up, save and delete non-WIC woman and infant records and
' their notes. Each call chooses at run time where the work is done. Each method checks the
' inherited IsOnLine flag. When it is true, the method calls the matching NonWicServices operation
' on ServiceInstance, which exchanges XML strings, and a Translator turns the reply into the
' return object. When it is false, the same arguments go to a new NonWicMananger, and its result
' is returned directly. The class holds no fields of its own, so its methods can be called in any
' order.
Imports Wic.NonWicApp
Imports DRALENIA.BPDS.DataAccess
Imports DRALENIA.BPDS
Public Class NonWicServicesAgent
    Inherits ServiceAgentBase
    

    ''' <summary>
    ''' The list created first is filled by fromXML on the online path. Offline it is replaced by
    ''' the manager's list, so that starting instance only matters online.
    ''' </summary>
    Public Function GetNonWicWomen(ByVal nonWicWomanId As Integer) As NonWicWomanInfantListItems
        Dim NonWicWomanListItem As New NonWicWomanInfantListItems
        If IsOnLine Then
            Dim strResponse As String
            strResponse = ServiceInstance.NonWicServices.GetNonWicWomen(nonWicWomanId)
            Dim t As New Translator
            With t
                .fromXML(strResponse, NonWicWomanListItem)
            End With
            t = Nothing
        Else
            Dim checkManger As New NonWicMananger
            NonWicWomanListItem = checkManger.GetNonWicWomen(nonWicWomanId)
            checkManger = Nothing
        End If
        Return NonWicWomanListItem
    End Function
    ''' <summary>
    ''' Same two-path lookup, keyed on the infant's date of birth. Overload resolution picks this
    ''' version for a Date argument and the id version for an Integer.
    ''' </summary>
    Public Function GetNonWicWomen(ByVal infantDOB As Date) As NonWicWomanInfantListItems
        Dim NonWicWomanListItem As New NonWicWomanInfantListItems
        If IsOnLine Then
            Dim strResponse As String
            strResponse = ServiceInstance.NonWicServices.GetNonWicWomen(infantDOB)
            Dim t As New Translator
            With t
                .fromXML(strResponse, NonWicWomanListItem)
            End With
            t = Nothing
        Else
            Dim checkManger As New NonWicMananger
            NonWicWomanListItem = checkManger.GetNonWicWomen(infantDOB)
            checkManger = Nothing
        End If
        Return NonWicWomanListItem
    End Function
    ''' <summary>
    ''' All eight search fields pass through unchanged and in the same order to both back ends.
    ''' Blank-field handling and matching rules are left to the service or the manager.
    ''' </summary>
    Public Function GetNonWicWomen(ByVal firstName As String, ByVal lastName As String, ByVal middleInitial As String, _
                               ByVal telephone As String, ByVal address As String, ByVal city As String, ByVal state As String, _
                               ByVal zipCode As String) As NonWicWomanInfantListItems
        Dim NonWicWomanListItem As New NonWicWomanInfantListItems
        If IsOnLine Then
            Dim strResponse As String
            strResponse = ServiceInstance.NonWicServices.GetNonWicWomen(firstName, lastName, middleInitial, _
                 telephone, address, city, state, zipCode)
            Dim t As New Translator
            With t
                .fromXML(strResponse, NonWicWomanListItem)
            End With
            t = Nothing
        Else
            Dim checkManger As New NonWicMananger
            NonWicWomanListItem = checkManger.GetNonWicWomen(firstName, lastName, middleInitial, _
                telephone, address, city, state, zipCode)
            checkManger = Nothing
        End If
        Return NonWicWomanListItem
    End Function
    ''' <summary>
    ''' Returns the combined woman and infant details for one id, using the same online/offline
    ''' split as the list lookups.
    ''' </summary>
    Public Function GetNonWicWomanInfantInfo(ByVal nonWicWomanId As Integer) As NonWicWomanInfantInfo
        Dim NonWicInfantInfo As New NonWicWomanInfantInfo
        If IsOnLine Then
            Dim strResponse As String
            strResponse = ServiceInstance.NonWicServices.GetNonWicWomanInfantInfo(nonWicWomanId)
            Dim t As New Translator
            With t
                .fromXML(strResponse, NonWicInfantInfo)
            End With
            t = Nothing
        Else
            Dim checkManger As New NonWicMananger
            NonWicInfantInfo = checkManger.GetNonWicWomanInfantInfo(nonWicWomanId)
            checkManger = Nothing
        End If
        Return NonWicInfantInfo
    End Function
    Public Function SaveNonWicWomanInfantInfo(ByVal nonWicWomanInfantInfo As NonWicWomanInfantInfo) As NonWicWomanInfantInfo
        Dim NonWicInfantInfoRetVal As New NonWicWomanInfantInfo
        If IsOnLine Then
            Dim strResponse As String
            Dim strRequestParam As String = String.Empty
            Dim translator As New Translator

            ' toXML writes the serialized record into strRequestParam, which starts empty. The
            ' same Translator instance is then reused to read the reply.
            translator.toXML(nonWicWomanInfantInfo, strRequestParam)
            strResponse = ServiceInstance.NonWicServices.SaveNonWicWomanInfantInfo(strRequestParam)

            With translator
                ' Callers get an object built from the service reply rather than their own
                ' argument back, so they should use the return value after saving.
                .fromXML(strResponse, NonWicInfantInfoRetVal)
            End With
            translator = Nothing
        Else
            Dim checkManger As New NonWicMananger
            NonWicInfantInfoRetVal = checkManger.SaveNonWicWomanInfantInfo(nonWicWomanInfantInfo)
            checkManger = Nothing
        End If
        Return NonWicInfantInfoRetVal
    End Function
    ''' <summary>
    ''' Nothing is returned on either path. Offline, the manager performs the delete.
    ''' </summary>
    Public Sub DeleteNonWicWoman(ByVal nonWicWomanId As Integer)
        Dim translator As New Translator
        If IsOnLine Then
            Dim strResponse As String
            strResponse = ServiceInstance.NonWicServices.DeleteNonWicWoman(nonWicWomanId)
            ' The reply is parsed only when it has non-blank text. The NonWicWoman it is read into
            ' is discarded, so the translation call itself is the only effect of this step.
            If strResponse.Trim.Length <> 0 Then
                translator.fromXML(strResponse, New NonWicWoman)
            End If
        Else
            Dim checkManger As New NonWicMananger
            checkManger.DeleteNonWicWoman(nonWicWomanId)
            checkManger = Nothing
        End If
    End Sub
    ''' <summary>
    ''' Notes come back as one NonWicNotes collection for the given woman. Online it is filled from
    ''' the reply; offline it is replaced by the manager's collection.
    ''' </summary>
    Public Function GetNotes(ByVal NonWicWomanId As Integer) As NonWicNotes
        Dim oNonWicNotes As New NonWicNotes

        If IsOnLine Then
            Dim NoteTranslator As New Translator
            Dim strResponse As String
            strResponse = ServiceInstance.NonWicServices().GetNotes(NonWicWomanId)
            With NoteTranslator
                .fromXML(strResponse, oNonWicNotes)
            End With
            NoteTranslator = Nothing
        Else
            Dim manager As New NonWicMananger
            oNonWicNotes = manager.GetNotes(NonWicWomanId)
            manager = Nothing
        End If

        Return oNonWicNotes

    End Function

    ''' <summary>
    ''' Makes call to the NonWicServices to the SaveNote function
    ''' </summary>
    Public Function SaveNote(ByVal Note As NonWicNote) As NonWicNote
        Dim strResponse As String
        Dim reqParam As String = String.Empty
        Dim faultMessage As String = String.Empty
        Dim faultSource As String = String.Empty
        Dim retNote As New NonWicNote
        If IsOnLine Then
            Try
                Dim translator As New Translator

                ' Unlike the other saves, the request is built with WriteXMLResponse and the reply
                ' is read with ReadXMLResponse. Both receive the faultMessage and faultSource
                ' variables, which start empty and are not read again in this method.
                translator.WriteXMLResponse(Note, reqParam, faultMessage, faultSource)
                strResponse = ServiceInstance.NonWicServices.SaveNote(reqParam)
                translator.ReadXMLResponse(strResponse, retNote, faultMessage, faultSource)
                translator = Nothing

            Catch ex As Exception
                Throw ex
            End Try
        Else
            Try
                Dim participantMgr As New NonWicMananger()
                retNote = participantMgr.SaveNote(Note)
                participantMgr = Nothing
            Catch ex As Exception
                ' Exceptions from either path are rethrown to the caller. No retry on the other
                ' back end is attempted, so an online failure never falls back to the manager.
                Throw ex
            End Try
        End If

        Return retNote

    End Function

End Class
