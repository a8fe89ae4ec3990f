' Calls the data service through sCCService: a blocking call of each reply shape, then one Async
' call and its Completed event. The service's address is the first argument, for example the
' stand-in's: mono Example.exe http://localhost:8731/sCCService.asmx
Imports QuavaRel.briravan.ws

Module Example
    Sub Main(ByVal args As String())
        Dim client As New sCCService With {.Url = args(0)}
        Dim office As Guid = Guid.NewGuid()

        client.IUDEUPluginFileData(office, "example", "<example/>")
        Console.WriteLine("String:    " & client.GetZALREVEXPluginFileData(office, "example"))
        Console.WriteLine("Guid:      " & client.DialedIn(42).ToString())
        Console.WriteLine("Boolean:   " & client.CheckPluginSubscription(office, Guid.NewGuid()).ToString())
        Dim table As Data.DataTable = client.GetExtractionTablesBySystem(7)
        Console.WriteLine("DataTable: " & table.TableName & ", " & table.Rows.Count & " row, SysId " & table.Rows(0)("SysId").ToString())
        Console.WriteLine("Object:    " & client.AddQBData(office, "invoice", "<qb/>").ToString())
        client.EmailAlerts(office, "example alert")
        Console.WriteLine("none:      EmailAlerts sent")

        Dim done As New Threading.ManualResetEvent(False)
        AddHandler client.CheckOfficeRegistrationCompleted,
            Sub(sender As Object, e As CheckOfficeRegistrationCompletedEventArgs)
                Console.WriteLine("Async:     " & e.Result & " (state " & e.UserState.ToString() & ")")
                done.Set()
            End Sub
        client.CheckOfficeRegistrationAsync(office, "example state")
        done.WaitOne()
    End Sub
End Module
