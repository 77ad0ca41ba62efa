' Tests four foundation services. The first checks that the cryptographic provider round-trips
' text and fails with a different key pair. The second checks that the loader subject hands
' progress and results to an attached observer's events, which the test waits on with events
' because they may be raised on another thread. The third checks the memory-mapped cache's
' argument checks and its overwrite and remove behaviour. The fourth checks that the logger still
' appends after a write that fails.
Imports DRALENIA.BPDS.Security
Imports RALRIVEL.Messages.ApplicationLoader

Public Class CryptographicProviderTests

    <Fact>
    Public Sub EncryptThenDecryptGivesTheTextBackAndAnOtherKeyDoesNot()
        ' GenerateKeys fills its two ByRef arguments, so the Nothing starting values are replaced;
        ' the second call's pair serves as the wrong key for the decryption below.
        Dim key As String = Nothing, vector As String = Nothing
        Dim otherKey As String = Nothing, otherVector As String = Nothing
        CryptographicProvider.GenerateKeys(key, vector)
        CryptographicProvider.GenerateKeys(otherKey, otherVector)
        Dim provider As New CryptographicProvider()

        Dim secret As String = provider.Encrypt("Server=clinic;Pwd=x", key, vector)

        Assert.NotEqual("Server=clinic;Pwd=x", secret)
        Assert.Equal("Server=clinic;Pwd=x", provider.Decrypt(secret, key, vector))
        ' A wrong key pair may either throw or return garbage, and both outcomes pass. A throw
        ' must carry the provider's method prefix and leaves wrong as Nothing, which still differs
        ' from the plain text below.
        Dim wrong As String = Nothing
        Try
            wrong = provider.Decrypt(secret, otherKey, otherVector)
        Catch ex As Exception
            Assert.StartsWith("DRALENIA.BPDS.Security.CryptographicProvider.Decrpyt()", ex.Message)
        End Try
        Assert.NotEqual("Server=clinic;Pwd=x", wrong)
    End Sub

    <Fact>
    Public Sub EncryptWithoutKeyIsRefused()
        ' Assert.Throws matches the exact type, so the provider must throw a plain Exception, not
        ' a derived one, for an empty key and vector.
        Dim ex = Assert.Throws(Of Exception)(Function() New CryptographicProvider().Encrypt("x", "", ""))
        Assert.Contains("key and vector must be provided", ex.Message)
    End Sub

End Class

Public Class ApplicationLoaderMessagingTests

    <Fact>
    Public Sub SubjectDeliversProgressAndResultToAnAttachedObserver()
        Dim subject As New ApplicationLoaderSubject()
        Dim observer As New ApplicationLoaderObserver()
        ' The observer's handlers may run on another thread, so each records its data before Set
        ' and the test waits up to 5000 ms on the matching event.
        Dim progressSeen As New Threading.ManualResetEvent(False)
        Dim resultSeen As New Threading.ManualResetEvent(False)
        Dim progressText As String = Nothing
        Dim result As ApplicationLoadResult
        AddHandler observer.LoadAttemptProgress, Sub(name, progress)
                                                     progressText = name & ":" & progress.CurrentStep & "/" & progress.TotalSteps & ":" & progress.Message
                                                     progressSeen.Set()
                                                 End Sub
        AddHandler observer.LoadAttemptResponded, Sub(name, r)
                                                      result = r
                                                      resultSeen.Set()
                                                  End Sub
        subject.AttachObserver(observer)
        Try
            ' The message is sent padded with spaces, but the expected text is "Logging in", so
            ' the text reaches the handler trimmed.
            subject.SendMessage(New ApplicationLoaderMessage("ParticipantList.exe", New ApplicationLoadProgress(2, 5, " Logging in ")))
            Assert.True(progressSeen.WaitOne(5000))
            Assert.Equal("ParticipantList.exe:2/5:Logging in", progressText)

            subject.SendMessage(New ApplicationLoaderMessage("ParticipantList.exe", ApplicationLoadResult.alrSuccessEnumType))
            Assert.True(resultSeen.WaitOne(5000))
            Assert.Equal(ApplicationLoadResult.alrSuccessEnumType, result)
        Finally
            ' Detaches the observer even when an assertion fails, so it does not stay in the
            ' subject's Observers list.
            subject.Observers.Remove(observer)
        End Try
    End Sub

End Class

Public Class MemoryMappedCacheTests

    <Fact>
    Public Sub AssignRefusesAnEmptyOrTooLongKeyAndNothingAsData()
        Dim cache As New MemoryMappedCache.Cache("SpiritCache")
        ' Assert.Throws needs the exact type: the empty key must give ArgumentNullException, while
        ' the 101-character key must give a plain ArgumentException.
        Assert.Throws(Of ArgumentNullException)(Sub() cache.Assign("", "x"))
        Assert.Throws(Of ArgumentException)(Sub() cache.Assign(New String("k"c, 101), "x"))
        Assert.Throws(Of ArgumentNullException)(Sub() cache.Assign("1234567", Nothing))
    End Sub

    <Fact>
    Public Sub AnAssignedObjectIsReadBackUntilItIsRemoved()
        ' The process id in the name keeps this mapping apart from other test processes running at
        ' the same time.
        Dim cache As New MemoryMappedCache.Cache("TestCache" & Process.GetCurrentProcess().Id)
        cache.Assign("session", "clinic1")
        ' The second Assign under the same key replaces the first, and after Remove, Contents
        ' returns Nothing.
        cache.Assign("session", "clinic2")
        Assert.Equal("clinic2", cache.Contents("session"))
        cache.Remove("session")
        Assert.Null(cache.Contents("session"))
    End Sub

End Class

Public Class LoggerTests

    ''' <summary>A write that fails once the day's log is open (no message) leaves the log free for the next write.</summary>
    <Fact>
    Public Sub AWriteThatFailsLeavesTheLogOpenToTheNextWrite()
        Dim marker As String = "logger-test-" & Guid.NewGuid().ToString("N")
        ' Builds the day's log path the logger is expected to write to, under the system directory
        ' and named yyyyMMdd.log.
        Dim logFile As String = IO.Path.Combine(Environment.SystemDirectory, "Logfiles\DRALENIA.BPDS") & "\" & Now.ToString("yyyyMMdd") & ".log"
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(IO.Path.GetFullPath(logFile)))
        ' Write(Nothing) is the failing write; the marker written after it must still reach the
        ' file.
        DRALENIA.BPDS.Logger.Write(Nothing)
        DRALENIA.BPDS.Logger.Write(marker)

        ' FileShare.ReadWrite lets the file be read while the logger may still hold it open for
        ' writing.
        Using reader As New IO.StreamReader(New IO.FileStream(logFile, IO.FileMode.Open, IO.FileAccess.Read, IO.FileShare.ReadWrite))
            Assert.Contains(marker, reader.ReadToEnd())
        End Using
    End Sub

End Class
