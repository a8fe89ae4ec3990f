' Stand-in for the data service that sCCService calls (SOAP 1.1, document/literal, wrapped,
' namespace http://dataservice.example), which can't be had here. Run under Mono as
'     mono DataService.exe <port> <store folder>
' it listens on localhost and answers every operation of sCCService, in the request and reply
' shapes that the client's own signatures give:
' - licence and registration: always refused ("OfficeID not found", never "active", False, and
'   GetConClientUserID finds no licence: Guid.Empty);
' - subscriptions and billing: unpaid;
' - IUDEUPluginFileData stores a plugin file under (UserID, filename) in the store folder, which
'   outlives a restart; GetZALREVEXPluginFileData returns it, or "" when there is none;
' - UpdateClientConsultant and PostApptConfirmation store what GetConsultantIDByClient and
'   GetApptConfirmation return; every other operation answers from its own inputs;
' - every call is written, with all it was sent, as a line of calls.log in the store folder.
Imports System.Data
Imports System.IO
Imports System.Net
Imports System.Security.Cryptography
Imports System.Text
Imports System.Xml.Linq
Imports QuavaRel.briravan.ws

Module DataService

    Private ReadOnly service As XNamespace = "http://dataservice.example"
    Private ReadOnly soap As XNamespace = "http://schemas.xmlsoap.org/soap/envelope/"
    Private ReadOnly xsi As XNamespace = "http://www.w3.org/2001/XMLSchema-instance"
    Private ReadOnly xsd As XNamespace = "http://www.w3.org/2001/XMLSchema"
    Private store As String

    Sub Main(ByVal args As String())
        store = args(1)
        Directory.CreateDirectory(store)
        Dim listener As New HttpListener()
        listener.Prefixes.Add("http://localhost:" & args(0) & "/")
        listener.Start()
        Console.WriteLine("Data service stand-in listening on http://localhost:" & args(0) & "/, store " & store)
        Do
            Answer(listener.GetContext())
        Loop
    End Sub

    Private Sub Answer(ByVal context As HttpListenerContext)
        Dim body As XElement
        Try
            Dim request As XElement = XDocument.Load(context.Request.InputStream).Root.Element(soap + "Body").Elements().First()
            Dim operation As String = request.Name.LocalName
            Dim inputs As Dictionary(Of String, String) = request.Elements().ToDictionary(Function(e) e.Name.LocalName, Function(e) e.Value)
            File.AppendAllText(Path.Combine(store, "calls.log"), operation & String.Concat(inputs.Select(Function(i) vbTab & i.Key & "=" & i.Value)) & vbLf)
            body = New XElement(service + (operation & "Response"))
            Dim replyType As Type = GetType(sCCService).GetMethod(operation).ReturnType
            If replyType IsNot GetType(Void) Then
                body.Add(Reply(operation & "Result", replyType, Operate(operation, replyType, inputs)))
            End If
        Catch ex As Exception
            context.Response.StatusCode = 500
            body = New XElement(soap + "Fault", New XElement("faultcode", "soap:Server"), New XElement("faultstring", ex.Message))
        End Try
        Dim envelope As New XElement(soap + "Envelope", New XAttribute(XNamespace.Xmlns + "soap", soap), New XAttribute(XNamespace.Xmlns + "xsi", xsi),
                                     New XAttribute(XNamespace.Xmlns + "xsd", xsd), New XElement(soap + "Body", body))
        Dim bytes As Byte() = Encoding.UTF8.GetBytes(envelope.ToString(SaveOptions.DisableFormatting))
        context.Response.ContentType = "text/xml; charset=utf-8"
        context.Response.OutputStream.Write(bytes, 0, bytes.Length)
        context.Response.Close()
    End Sub

    Private Function Operate(ByVal operation As String, ByVal replyType As Type, ByVal inputs As Dictionary(Of String, String)) As Object
        Select Case operation
            Case "RegisterOfficeLicense"
                Return "OfficeID not found"
            Case "CheckOfficeRegistration", "CheckDentalClientLicense", "ClientRegistration", "ConsultantRegistration", "RegisterOfficePMS"
                Return "not registered"
            Case "GetConClientUserID"
                Return Guid.Empty
            Case "CheckPluginSubscription"
                Return False
            Case "GetSubscriptionInfo", "CreateSubscriptionByString", "CancelSubscriptionByString", "ReActivateSubscriptionByString", "UpdateVendorAccount"
                Return "unpaid"
            Case "IUDEUPluginFileData"
                Return Keep("files", inputs("UserID"), inputs("filename"), Input(inputs, "filedata"))
            Case "GetZALREVEXPluginFileData"
                Return Kept("files", inputs("UserID"), inputs("filename"))
            Case "UpdateClientConsultant"
                Return Keep("consultants", inputs("ConClientID"), "consultant", inputs("ConsultantID"))
            Case "GetConsultantIDByClient"
                Dim consultant As String = Kept("consultants", inputs("ConClientID"), "consultant")
                Return If(consultant = "", Guid.Empty, New Guid(consultant))
            Case "PostApptConfirmation"
                Return Keep("confirmations", inputs("cguidOfficeID"), "confirmation", Input(inputs, "jsonIn"))
            Case "GetApptConfirmation"
                Return Kept("confirmations", inputs("cguidOfficeID"), "confirmation")
        End Select
        ' The rest answer from their inputs: a Guid made from them, a table holding them, or the
        ' operation's name with them.
        If replyType Is GetType(Guid) Then
            Using md5 As MD5 = MD5.Create()
                Return New Guid(md5.ComputeHash(Encoding.UTF8.GetBytes(operation & String.Join(",", inputs.Values))))
            End Using
        ElseIf replyType Is GetType(DataTable) Then
            Dim table As New DataTable(operation)
            For Each name As String In inputs.Keys
                table.Columns.Add(name)
            Next
            table.Rows.Add(inputs.Values.ToArray())
            Return table
        End If
        Return operation & ": " & String.Join(", ", inputs.Values)
    End Function

    Private Function Input(ByVal inputs As Dictionary(Of String, String), ByVal name As String) As String
        Return If(inputs.ContainsKey(name), inputs(name), "")
    End Function

    Private Function Keep(ByVal kind As String, ByVal key As String, ByVal name As String, ByVal data As String) As String
        Dim folder As String = Path.Combine(store, kind, Uri.EscapeDataString(key))
        Directory.CreateDirectory(folder)
        File.WriteAllText(Path.Combine(folder, Uri.EscapeDataString(name)), data)
        Return "Success"
    End Function

    Private Function Kept(ByVal kind As String, ByVal key As String, ByVal name As String) As String
        Dim file As String = Path.Combine(store, kind, Uri.EscapeDataString(key), Uri.EscapeDataString(name))
        Return If(IO.File.Exists(file), IO.File.ReadAllText(file), "")
    End Function

    ''' <summary>
    ''' The result element: text for String, Guid and Boolean, typed as a string where the client
    ''' declares Object; a schema and diffgram for a DataTable.
    ''' </summary>
    Private Function Reply(ByVal name As String, ByVal replyType As Type, ByVal value As Object) As XElement
        Dim result As New XElement(service + name)
        If replyType Is GetType(Object) Then result.Add(New XAttribute(xsi + "type", "xsd:string"))
        If TypeOf value Is DataTable Then
            Dim schema As New StringWriter(), diffgram As New StringWriter()
            CType(value, DataTable).WriteXmlSchema(schema)
            CType(value, DataTable).WriteXml(diffgram, XmlWriteMode.DiffGram)
            result.Add(XDocument.Parse(schema.ToString()).Root, XDocument.Parse(diffgram.ToString()).Root)
        ElseIf TypeOf value Is Boolean Then
            result.Value = Xml.XmlConvert.ToString(CBool(value))
        Else
            result.Value = value.ToString()
        End If
        Return result
    End Function

End Module
