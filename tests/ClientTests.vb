Imports System.Threading
Imports QuavaRel.briravan.ws

''' <summary>sCCService against the data service stand-in.</summary>
Public Class ClientTests

    <Fact>
    Public Sub APluginFileIsStoredAndReadBack()
        Dim client As New sCCService
        ' A new office GUID means the read below cannot find a file that an earlier run or another
        ' test stored.
        Dim office As Guid = Guid.NewGuid()
        ' The write must report "Success" before the read is checked, so a failed store shows up
        ' here and not as a wrong read.
        Assert.Equal("Success", client.IUDEUPluginFileData(office, "notes", "<notes>kept</notes>"))
        Assert.Equal("<notes>kept</notes>", client.GetZALREVEXPluginFileData(office, "notes"))
    End Sub

    <Fact>
    Public Sub AnAsyncCallCompletesWithItsResultAndState()
        Dim client As New sCCService
        Dim office As Guid = Guid.NewGuid()
        ' The file is written synchronously first, so the async read has something to return.
        client.IUDEUPluginFileData(office, "schedule", "<pluginsettings/>")
        Dim completed As GetZALREVEXPluginFileDataCompletedEventArgs = Nothing
        ' The completion may arrive after the Async call returns, so the test blocks on this event
        ' rather than checking right after the call.
        Dim done As New ManualResetEvent(False)
        AddHandler client.GetZALREVEXPluginFileDataCompleted, Sub(sender, e)
                                                                  completed = e
                                                                  done.Set()
                                                              End Sub
        client.GetZALREVEXPluginFileDataAsync(office, "schedule", "my state")
        ' WaitOne gives False after 30 seconds without a completion, which fails the test instead
        ' of hanging it.
        Assert.True(done.WaitOne(30000))
        Assert.Null(completed.Error)
        Assert.Equal("<pluginsettings/>", completed.Result)
        Assert.Equal("my state", completed.UserState)
    End Sub

    <Fact>
    Public Sub AnAsyncCallToNoListenerCompletesWithItsErrorAndState()
        ' The test relies on nothing listening on localhost port 9, so the call fails when it
        ' tries to connect.
        Dim client As New sCCService With {.Url = "http://localhost:9/sCCService.asmx"}
        Dim completed As CheckOfficeRegistrationCompletedEventArgs = Nothing
        Dim done As New ManualResetEvent(False)
        AddHandler client.CheckOfficeRegistrationCompleted, Sub(sender, e)
                                                                completed = e
                                                                done.Set()
                                                            End Sub
        ' The second argument, 7, is the user state, which must come back on the error path too.
        client.CheckOfficeRegistrationAsync(Guid.NewGuid(), 7)
        Assert.True(done.WaitOne(30000))
        ' The failure arrives as the event's Error and is not thrown from the Async call.
        Assert.IsAssignableFrom(Of Net.WebException)(completed.Error)
        Assert.Equal(7, completed.UserState)
    End Sub

    <Fact>
    Public Sub LeavingLocalhostTurnsDefaultCredentialsOffUnlessACallerSetThem()
        Dim derived As New sCCService
        Assert.True(derived.UseDefaultCredentials)
        derived.Url = "http://localhost:1023/sCCService.asmx"
        ' Changing Url on a client whose credential setting no caller chose turns
        ' UseDefaultCredentials off, even though the new host is still localhost, only on another
        ' port.
        Assert.False(derived.UseDefaultCredentials)

        ' An explicit UseDefaultCredentials = True survives a later change of Url to another host.
        Dim chosen As New sCCService With {.UseDefaultCredentials = True}
        chosen.Url = "http://dataservice.example/sCCService.asmx"
        Assert.True(chosen.UseDefaultCredentials)
    End Sub

End Class
