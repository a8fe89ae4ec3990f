' Acts as a SOAP client for one web service. Each remote operation has a blocking method that
' calls Invoke and casts the first result, plus two Async overloads that call InvokeAsync and
' later raise a matching Completed event. The constructor reads the endpoint URL from application
' settings. The shadowed Url and UseDefaultCredentials properties then work together: the current
' user's default credentials are switched on for a localhost endpoint on a port of 1024 or above,
' and switched off again when the URL leaves it, unless a caller chose the setting. Callback
' fields are created lazily and shared by all async calls of one operation.
Option Strict Off
Option Explicit On

Imports System
Imports System.ComponentModel
Imports System.Data
Imports System.Diagnostics
Imports System.Web.Services
Imports System.Web.Services.Protocols
Imports System.Xml.Serialization


''' <summary>
''' DebuggerStepThrough makes the debugger step over these members, and DesignerCategory("code")
''' opens the class in the code editor rather than as a design surface. The binding attribute ties
''' the class to the binding named sCCServiceSoap in the service namespace. Every operation
''' attribute below repeats that same namespace for its request and response elements, so a
''' namespace change has to be made in all of them together.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code"),  _
 System.Web.Services.WebServiceBindingAttribute(Name:="sCCServiceSoap", [Namespace]:="http://dataservice.example")>  _
Public Class sCCService
    Inherits System.Web.Services.Protocols.SoapHttpClientProtocol
    
    ''' <summary>
    ''' Cached completion callback for the GetConsultantData async path. It stays Nothing until the
    ''' first async call of that operation, then is reused by every later one. Every
    ''' SendOrPostCallback field down to PostApptConfirmationOperationCompleted follows this pattern
    ''' for its own operation, and none of them is shared between operations.
    ''' </summary>
    Private GetConsultantDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private IsConsultantActiveOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddNewTemplateOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddConClientOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ClientRegistrationOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Its handler, OnClientUnRegistrationOperationCompleted, is separate from the one for
    ''' ClientRegistration, so the two events never receive each other's results.
    ''' </summary>
    Private ClientUnRegistrationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private DialedInOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ConsultantRegistrationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private AddQBDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetProducerTypesOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateClientConsultantOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetConsultantIDByClientOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetConClientUserIDOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetConsultantEmailOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetConsultantFormDescOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetDataFieldsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CheckDentalClientLicenseOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CheckPluginSubscriptionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RegisterOfficeLicenseOperationCompleted As System.Threading.SendOrPostCallback
    
    Private RegisterOfficePMSOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetPluginLocationOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Paired with GetPluginLocationOperationCompleted above; both operations take a PluginID, but
    ''' each result is routed only through its own callback and event.
    ''' </summary>
    Private GetPluginVersionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetSubscriptionInfoOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CreateSubscriptionByStringOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CancelSubscriptionByStringOperationCompleted As System.Threading.SendOrPostCallback
    
    Private ReActivateSubscriptionByStringOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CMSTransferRequestMergeOperationCompleted As System.Threading.SendOrPostCallback
    
    Private IUDEUPluginFileDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetZALREVEXPluginFileDataOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetExtractionTablesBySystemOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetExtractionTableColumnsBySystemOperationCompleted As System.Threading.SendOrPostCallback
    
    Private CheckOfficeRegistrationOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' The five callbacks for operations without a return value (PluginRunLog, PluginUpdateLog,
    ''' EmailAlerts, PluginErrorEmail, EmailSuccessfulRun) are built and cached the same way as the
    ''' others. Only their handlers differ, because they raise events without a result.
    ''' </summary>
    Private PluginRunLogOperationCompleted As System.Threading.SendOrPostCallback
    
    Private PluginUpdateLogOperationCompleted As System.Threading.SendOrPostCallback
    
    Private UpdateVendorAccountOperationCompleted As System.Threading.SendOrPostCallback
    
    Private EmailAlertsOperationCompleted As System.Threading.SendOrPostCallback
    
    Private PluginErrorEmailOperationCompleted As System.Threading.SendOrPostCallback
    
    Private EmailSuccessfulRunOperationCompleted As System.Threading.SendOrPostCallback
    
    Private PostDataExtractionOperationCompleted As System.Threading.SendOrPostCallback
    
    Private GetApptConfirmationOperationCompleted As System.Threading.SendOrPostCallback
    
    Private PostApptConfirmationOperationCompleted As System.Threading.SendOrPostCallback
    
    ''' <summary>
    ''' Remembers whether UseDefaultCredentials has been set by a caller rather than chosen
    ''' automatically. While it is False, the Url setter may turn default credentials off when the
    ''' endpoint moves away from localhost. Once it is True, no URL change touches the credential
    ''' setting again for this instance.
    ''' </summary>
    Private useDefaultCredentialsSetExplicitly As Boolean
    
    ''' <summary>
    ''' Builds the proxy against the endpoint stored in the project settings. No request is sent
    ''' here; the first network traffic happens on the first operation call.
    ''' </summary>
    Public Sub New()
        MyBase.New
        ' Goes through the shadowed Url setter, not the base property. The base URL is still empty
        ' at this point, so the local-endpoint test on the old value fails and the setter only
        ' stores the new URL.
        Me.Url = Global.QuavaRel.briravan.ws.My.MySettings.Default.QuavaRel_briravan_ws_sCCService
        If (Me.IsLocalFileSystemWebService(Me.Url) = true) Then
            ' Assigned through the shadowed property, whose setter also raises
            ' useDefaultCredentialsSetExplicitly to True as a side effect.
            Me.UseDefaultCredentials = true
            ' Must come after the line above, because it clears the flag that the property setter
            ' just raised, so this automatic choice does not count as a caller's. If the two lines
            ' were swapped, the flag would stay True and moving the Url to a remote host later
            ' would leave default credentials switched on.
            Me.useDefaultCredentialsSetExplicitly = false
        Else
            ' For a non-local endpoint the flag is set up front. After that, the Url setter never
            ' changes credentials for this instance, even if the URL is later pointed at
            ' localhost.
            Me.useDefaultCredentialsSetExplicitly = true
        End If
    End Sub
    
    ''' <summary>
    ''' Shadows the base Url so that changing the endpoint can also adjust credentials. Because
    ''' Shadows hides rather than overrides, code holding this object through a base-class reference
    ''' sets the base property directly and skips this logic.
    ''' </summary>
    Public Shadows Property Url() As String
        Get
            ' Reads straight from the base class; only the setter adds behaviour.
            Return MyBase.Url
        End Get
        Set
            If (((Me.IsLocalFileSystemWebService(MyBase.Url) = true)  _
                        AndAlso (Me.useDefaultCredentialsSetExplicitly = false))  _
                        AndAlso (Me.IsLocalFileSystemWebService(value) = false)) Then
                ' Written to MyBase rather than through the shadowed property, so
                ' useDefaultCredentialsSetExplicitly stays False and a later move back and forth
                ' is still handled automatically.
                MyBase.UseDefaultCredentials = false
            End If
            ' The new URL is always stored. This setter can only switch credentials off; only the
            ' constructor switches them on automatically.
            MyBase.Url = value
        End Set
    End Property
    
    ''' <summary>
    ''' Shadows the base property so every assignment made through this class is remembered as a
    ''' caller's decision.
    ''' </summary>
    Public Shadows Property UseDefaultCredentials() As Boolean
        Get
            Return MyBase.UseDefaultCredentials
        End Get
        Set
            ' Applies the value to the underlying protocol first, so the next request uses it
            ' whether the value is True or False.
            MyBase.UseDefaultCredentials = value
            ' From here on, the Url setter leaves credentials alone, so an explicit False stays
            ' False and an explicit True stays True across endpoint changes.
            Me.useDefaultCredentialsSetExplicitly = true
        End Set
    End Property
    
    ''' <summary>
    ''' Raised by OnGetConsultantDataOperationCompleted after an asynchronous GetConsultantData call
    ''' ends, with the result or the error. Each Completed event below pairs with exactly one
    ''' operation in the same way and is raised only from that operation's handler.
    ''' </summary>
    Public Event GetConsultantDataCompleted As GetConsultantDataCompletedEventHandler
    
    Public Event IsConsultantActiveCompleted As IsConsultantActiveCompletedEventHandler
    
    Public Event AddNewTemplateCompleted As AddNewTemplateCompletedEventHandler
    
    Public Event AddConClientCompleted As AddConClientCompletedEventHandler
    
    Public Event ClientRegistrationCompleted As ClientRegistrationCompletedEventHandler
    
    Public Event ClientUnRegistrationCompleted As ClientUnRegistrationCompletedEventHandler
    
    Public Event DialedInCompleted As DialedInCompletedEventHandler
    
    Public Event ConsultantRegistrationCompleted As ConsultantRegistrationCompletedEventHandler
    
    Public Event AddQBDataCompleted As AddQBDataCompletedEventHandler
    
    Public Event GetProducerTypesCompleted As GetProducerTypesCompletedEventHandler
    
    Public Event UpdateClientConsultantCompleted As UpdateClientConsultantCompletedEventHandler
    
    Public Event GetConsultantIDByClientCompleted As GetConsultantIDByClientCompletedEventHandler
    
    Public Event GetConClientUserIDCompleted As GetConClientUserIDCompletedEventHandler
    
    Public Event GetConsultantEmailCompleted As GetConsultantEmailCompletedEventHandler
    
    Public Event GetConsultantFormDescCompleted As GetConsultantFormDescCompletedEventHandler
    
    Public Event GetDataFieldsCompleted As GetDataFieldsCompletedEventHandler
    
    Public Event CheckDentalClientLicenseCompleted As CheckDentalClientLicenseCompletedEventHandler
    
    Public Event CheckPluginSubscriptionCompleted As CheckPluginSubscriptionCompletedEventHandler
    
    Public Event RegisterOfficeLicenseCompleted As RegisterOfficeLicenseCompletedEventHandler
    
    Public Event RegisterOfficePMSCompleted As RegisterOfficePMSCompletedEventHandler
    
    Public Event GetPluginLocationCompleted As GetPluginLocationCompletedEventHandler
    
    Public Event GetPluginVersionCompleted As GetPluginVersionCompletedEventHandler
    
    Public Event GetSubscriptionInfoCompleted As GetSubscriptionInfoCompletedEventHandler
    
    Public Event CreateSubscriptionByStringCompleted As CreateSubscriptionByStringCompletedEventHandler
    
    Public Event CancelSubscriptionByStringCompleted As CancelSubscriptionByStringCompletedEventHandler
    
    Public Event ReActivateSubscriptionByStringCompleted As ReActivateSubscriptionByStringCompletedEventHandler
    
    Public Event CMSTransferRequestMergeCompleted As CMSTransferRequestMergeCompletedEventHandler
    
    Public Event IUDEUPluginFileDataCompleted As IUDEUPluginFileDataCompletedEventHandler
    
    Public Event GetZALREVEXPluginFileDataCompleted As GetZALREVEXPluginFileDataCompletedEventHandler
    
    Public Event GetExtractionTablesBySystemCompleted As GetExtractionTablesBySystemCompletedEventHandler
    
    Public Event GetExtractionTableColumnsBySystemCompleted As GetExtractionTableColumnsBySystemCompletedEventHandler
    
    Public Event CheckOfficeRegistrationCompleted As CheckOfficeRegistrationCompletedEventHandler
    
    ''' <summary>
    ''' Unlike the value-returning operations, this event and the four others for operations without
    ''' a return value carry a plain AsyncCompletedEventArgs. It has an error, a cancel flag and the
    ''' user state, but no result.
    ''' </summary>
    Public Event PluginRunLogCompleted As PluginRunLogCompletedEventHandler
    
    Public Event PluginUpdateLogCompleted As PluginUpdateLogCompletedEventHandler
    
    Public Event UpdateVendorAccountCompleted As UpdateVendorAccountCompletedEventHandler
    
    Public Event EmailAlertsCompleted As EmailAlertsCompletedEventHandler
    
    Public Event PluginErrorEmailCompleted As PluginErrorEmailCompletedEventHandler
    
    Public Event EmailSuccessfulRunCompleted As EmailSuccessfulRunCompletedEventHandler
    
    Public Event PostDataExtractionCompleted As PostDataExtractionCompletedEventHandler
    
    Public Event GetApptConfirmationCompleted As GetApptConfirmationCompletedEventHandler
    
    Public Event PostApptConfirmationCompleted As PostApptConfirmationCompletedEventHandler
    
    ''' <summary>
    ''' The attribute values form the wire contract. The first string is sent as the SOAPAction
    ''' header. With Literal use and Wrapped style, the arguments travel inside one element named
    ''' after the operation, each under an element named after its Visual Basic parameter, so
    ''' renaming ConsultantID would change the XML sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetConsultantData", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetConsultantData(ByVal ConsultantID As System.Guid) As String
        ' Invoke looks up this method's SOAP metadata by the operation name, serializes the array
        ' values in position order against the parameter list, and blocks until the response
        ' arrives. It throws a SoapException on a server fault and a WebException on transport
        ' failure.
        Dim results() As Object = Me.Invoke("GetConsultantData", New Object() {ConsultantID})
        ' With Option Strict Off this cast is checked only at run time. A response whose value
        ' does not convert to String fails here with an InvalidCastException rather than at
        ' compile time.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' The short overload passes Nothing as the user state. The base class tracks pending calls by
    ''' that state, so starting a second GetConsultantData call this way while the first is still
    ''' pending is refused.
    ''' </summary>
    Public Overloads Sub GetConsultantDataAsync(ByVal ConsultantID As System.Guid)
        Me.GetConsultantDataAsync(ConsultantID, Nothing)
    End Sub
    
    Public Overloads Sub GetConsultantDataAsync(ByVal ConsultantID As System.Guid, ByVal userState As Object)
        ' The delegate is built on the first async call and cached in the field, so every later
        ' call of this operation reuses the same callback instead of binding a new one.
        If (Me.GetConsultantDataOperationCompleted Is Nothing) Then
            Me.GetConsultantDataOperationCompleted = AddressOf Me.OnGetConsultantDataOperationCompleted
        End If
        ' Returns at once while the request runs in the background. The cached callback is later
        ' posted through the synchronization context captured here, so a handler started from a UI
        ' thread runs back on that thread.
        Me.InvokeAsync("GetConsultantData", New Object() {ConsultantID}, Me.GetConsultantDataOperationCompleted, userState)
    End Sub
    
    ''' <summary>
    ''' Receives the InvokeCompletedEventArgs built by the base class. The parameter is typed Object
    ''' only because SendOrPostCallback requires that signature.
    ''' </summary>
    Private Sub OnGetConsultantDataOperationCompleted(ByVal arg As Object)
        ' GetConsultantDataCompletedEvent is the backing delegate Visual Basic generates for the
        ' event. When no handler is attached, the result and any error of the call are dropped
        ' without notice.
        If (Not (Me.GetConsultantDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Results, Error, Cancelled and UserState are passed over unchanged. A failed call
            ' therefore still raises the event, with Error set, instead of throwing on the
            ' background path.
            RaiseEvent GetConsultantDataCompleted(Me, New GetConsultantDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same document-literal wrapped contract as GetConsultantData, with ConsultantID as the only
    ''' element. The answer comes back as text, not as a Boolean, so interpreting it is left to the
    ''' caller.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/IsConsultantActive", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function IsConsultantActive(ByVal ConsultantID As System.Guid) As String
        ' The string "IsConsultantActive" must equal this method's own name, because the base
        ' class finds the SOAP metadata for the call by that name.
        Dim results() As Object = Me.Invoke("IsConsultantActive", New Object() {ConsultantID})
        ' results(0) is the deserialized return element; any further array entries would be out
        ' values, and this operation declares none.
        Return CType(results(0),String)
    End Function
    
    ''' <summary>
    ''' Delegates to the full overload with Nothing as the state, so concurrent IsConsultantActive
    ''' calls started this way cannot be told apart in the event.
    ''' </summary>
    Public Overloads Sub IsConsultantActiveAsync(ByVal ConsultantID As System.Guid)
        Me.IsConsultantActiveAsync(ConsultantID, Nothing)
    End Sub
    
    Public Overloads Sub IsConsultantActiveAsync(ByVal ConsultantID As System.Guid, ByVal userState As Object)
        ' Each operation keeps its own callback field, so creating this one has no effect on any
        ' other operation's completion path.
        If (Me.IsConsultantActiveOperationCompleted Is Nothing) Then
            Me.IsConsultantActiveOperationCompleted = AddressOf Me.OnIsConsultantActiveOperationCompleted
        End If
        ' Only the argument array and the cached callback differ from the synchronous path;
        ' serialization and the SOAP contract are the same.
        Me.InvokeAsync("IsConsultantActive", New Object() {ConsultantID}, Me.IsConsultantActiveOperationCompleted, userState)
    End Sub
    
    Private Sub OnIsConsultantActiveOperationCompleted(ByVal arg As Object)
        ' Skips building event arguments entirely when nothing is subscribed.
        If (Not (Me.IsConsultantActiveCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Callers read the outcome from the typed event arguments, which are built from the
            ' same Results array that the synchronous method indexes at 0.
            RaiseEvent IsConsultantActiveCompleted(Me, New IsConsultantActiveCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes three arguments whose element names, ConsultantID, TemplateName and TemplateSchema,
    ''' come from the parameter names under the Wrapped style.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/AddNewTemplate", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddNewTemplate(ByVal ConsultantID As System.Guid, ByVal TemplateName As String, ByVal TemplateSchema As String) As String
        ' TemplateSchema is sent as an ordinary string element, so any markup inside it is escaped
        ' as text by the serializer rather than embedded as XML.
        Dim results() As Object = Me.Invoke("AddNewTemplate", New Object() {ConsultantID, TemplateName, TemplateSchema})
        ' Returns whatever text the service answers with. No parsing or success check happens on
        ' the client side.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub AddNewTemplateAsync(ByVal ConsultantID As System.Guid, ByVal TemplateName As String, ByVal TemplateSchema As String)
        ' Forwards all three values unchanged, adding Nothing as the state.
        Me.AddNewTemplateAsync(ConsultantID, TemplateName, TemplateSchema, Nothing)
    End Sub
    
    Public Overloads Sub AddNewTemplateAsync(ByVal ConsultantID As System.Guid, ByVal TemplateName As String, ByVal TemplateSchema As String, ByVal userState As Object)
        ' The callback is created once per proxy instance, on the first AddNewTemplate async call.
        If (Me.AddNewTemplateOperationCompleted Is Nothing) Then
            Me.AddNewTemplateOperationCompleted = AddressOf Me.OnAddNewTemplateOperationCompleted
        End If
        ' The array order must match the parameter order of the synchronous AddNewTemplate,
        ' because values are bound to parameters by position.
        Me.InvokeAsync("AddNewTemplate", New Object() {ConsultantID, TemplateName, TemplateSchema}, Me.AddNewTemplateOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddNewTemplateOperationCompleted(ByVal arg As Object)
        ' No subscriber means the template result and any fault are lost.
        If (Not (Me.AddNewTemplateCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The user state passed to AddNewTemplateAsync comes back here as UserState, letting
            ' one handler match results to several outstanding calls.
            RaiseEvent AddNewTemplateCompleted(Me, New AddNewTemplateCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Four parameters of two kinds: two Guids and two names. Their names become element names, so
    ''' Fname and LName must keep their exact spelling and case.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/AddConClient", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddConClient(ByVal ConsultantID As System.Guid, ByVal Fname As String, ByVal LName As String, ByVal TemplateId As System.Guid) As String
        ' ConsultantID and TemplateId share a type. Swapping them in this array would still
        ' compile, but would send each value under the other's element.
        Dim results() As Object = Me.Invoke("AddConClient", New Object() {ConsultantID, Fname, LName, TemplateId})
        ' The service's text reply is returned as-is.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub AddConClientAsync(ByVal ConsultantID As System.Guid, ByVal Fname As String, ByVal LName As String, ByVal TemplateId As System.Guid)
        ' Short form; the state is fixed to Nothing.
        Me.AddConClientAsync(ConsultantID, Fname, LName, TemplateId, Nothing)
    End Sub
    
    Public Overloads Sub AddConClientAsync(ByVal ConsultantID As System.Guid, ByVal Fname As String, ByVal LName As String, ByVal TemplateId As System.Guid, ByVal userState As Object)
        ' The lazy creation here is repeated per operation so that each event can be raised
        ' independently of the others.
        If (Me.AddConClientOperationCompleted Is Nothing) Then
            Me.AddConClientOperationCompleted = AddressOf Me.OnAddConClientOperationCompleted
        End If
        ' Uses the same four-value array as the synchronous call, built in the same order.
        Me.InvokeAsync("AddConClient", New Object() {ConsultantID, Fname, LName, TemplateId}, Me.AddConClientOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddConClientOperationCompleted(ByVal arg As Object)
        ' The event's backing field is Nothing until a handler is added with AddHandler or a
        ' WithEvents declaration.
        If (Not (Me.AddConClientCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Packs the result array together with the error and cancel state into
            ' AddConClientCompletedEventArgs.
            RaiseEvent AddConClientCompleted(Me, New AddConClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' A single Guid, ClientKey, is the whole request body.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/ClientRegistration", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ClientRegistration(ByVal ClientKey As System.Guid) As String
        ' Blocks the calling thread until the service responds or the protocol's timeout expires.
        Dim results() As Object = Me.Invoke("ClientRegistration", New Object() {ClientKey})
        ' A String result is returned; an empty or missing element is not turned into an error
        ' here.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub ClientRegistrationAsync(ByVal ClientKey As System.Guid)
        ' Passes Nothing, so only one such call may be outstanding at a time.
        Me.ClientRegistrationAsync(ClientKey, Nothing)
    End Sub
    
    Public Overloads Sub ClientRegistrationAsync(ByVal ClientKey As System.Guid, ByVal userState As Object)
        ' Builds the completion delegate only on the first async registration call.
        If (Me.ClientRegistrationOperationCompleted Is Nothing) Then
            Me.ClientRegistrationOperationCompleted = AddressOf Me.OnClientRegistrationOperationCompleted
        End If
        ' Starts the request and returns immediately; the result arrives later through
        ' ClientRegistrationCompleted.
        Me.InvokeAsync("ClientRegistration", New Object() {ClientKey}, Me.ClientRegistrationOperationCompleted, userState)
    End Sub
    
    Private Sub OnClientRegistrationOperationCompleted(ByVal arg As Object)
        ' No handler attached means the outcome is discarded.
        If (Not (Me.ClientRegistrationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' A transport failure arrives here as Error rather than as an exception thrown to the
            ' caller.
            RaiseEvent ClientRegistrationCompleted(Me, New ClientRegistrationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Mirror of ClientRegistration with the same single ClientKey element, but under its own
    ''' SOAPAction and operation element.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/ClientUnRegistration", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ClientUnRegistration(ByVal ClientKey As System.Guid) As String
        ' Calls a different remote operation from ClientRegistration even though the argument is
        ' identical, so this name string decides which of the two runs.
        Dim results() As Object = Me.Invoke("ClientUnRegistration", New Object() {ClientKey})
        ' Returns the text answer unchanged.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub ClientUnRegistrationAsync(ByVal ClientKey As System.Guid)
        ' Short overload with a Nothing state.
        Me.ClientUnRegistrationAsync(ClientKey, Nothing)
    End Sub
    
    Public Overloads Sub ClientUnRegistrationAsync(ByVal ClientKey As System.Guid, ByVal userState As Object)
        ' Uses its own callback field, separate from the registration callback.
        If (Me.ClientUnRegistrationOperationCompleted Is Nothing) Then
            Me.ClientUnRegistrationOperationCompleted = AddressOf Me.OnClientUnRegistrationOperationCompleted
        End If
        ' The operation name here must stay in step with the synchronous method's name.
        Me.InvokeAsync("ClientUnRegistration", New Object() {ClientKey}, Me.ClientUnRegistrationOperationCompleted, userState)
    End Sub
    
    Private Sub OnClientUnRegistrationOperationCompleted(ByVal arg As Object)
        ' Discards the result when no handler has been attached.
        If (Not (Me.ClientUnRegistrationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the full completion state to ClientUnRegistrationCompleted.
            RaiseEvent ClientUnRegistrationCompleted(Me, New ClientUnRegistrationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The only operation that sends an Integer and receives a Guid.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/DialedIn", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function DialedIn(ByVal DialID As Integer) As System.Guid
        ' The Integer DialID is boxed into the array and written as an integer element.
        Dim results() As Object = Me.Invoke("DialedIn", New Object() {DialID})
        ' Unboxes the deserialized Guid. The response has to hold a valid Guid value for this
        ' conversion to succeed.
        Return CType(results(0),System.Guid)
    End Function
    
    Public Overloads Sub DialedInAsync(ByVal DialID As Integer)
        ' Adds a Nothing state to the single Integer argument.
        Me.DialedInAsync(DialID, Nothing)
    End Sub
    
    Public Overloads Sub DialedInAsync(ByVal DialID As Integer, ByVal userState As Object)
        ' The callback is created once and then reused for every DialedIn call.
        If (Me.DialedInOperationCompleted Is Nothing) Then
            Me.DialedInOperationCompleted = AddressOf Me.OnDialedInOperationCompleted
        End If
        ' Runs the Integer-to-Guid call in the background.
        Me.InvokeAsync("DialedIn", New Object() {DialID}, Me.DialedInOperationCompleted, userState)
    End Sub
    
    Private Sub OnDialedInOperationCompleted(ByVal arg As Object)
        ' When nobody listens, the returned Guid is dropped.
        If (Not (Me.DialedInCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The boxed Guid stays inside Results, and DialedInCompletedEventArgs receives it from
            ' there.
            RaiseEvent DialedInCompleted(Me, New DialedInCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' One Guid argument, answered with text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/ConsultantRegistration", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ConsultantRegistration(ByVal ConsultantID As System.Guid) As String
        ' The request element is named ConsultantRegistration and holds a single ConsultantID
        ' child.
        Dim results() As Object = Me.Invoke("ConsultantRegistration", New Object() {ConsultantID})
        ' Returns the response text exactly as the service sent it.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub ConsultantRegistrationAsync(ByVal ConsultantID As System.Guid)
        ' Forwards with a Nothing state.
        Me.ConsultantRegistrationAsync(ConsultantID, Nothing)
    End Sub
    
    Public Overloads Sub ConsultantRegistrationAsync(ByVal ConsultantID As System.Guid, ByVal userState As Object)
        ' Lazily binds OnConsultantRegistrationOperationCompleted the first time it is needed.
        If (Me.ConsultantRegistrationOperationCompleted Is Nothing) Then
            Me.ConsultantRegistrationOperationCompleted = AddressOf Me.OnConsultantRegistrationOperationCompleted
        End If
        ' Same argument as the synchronous call, sent without blocking.
        Me.InvokeAsync("ConsultantRegistration", New Object() {ConsultantID}, Me.ConsultantRegistrationOperationCompleted, userState)
    End Sub
    
    Private Sub OnConsultantRegistrationOperationCompleted(ByVal arg As Object)
        ' No subscriber means no event arguments are built.
        If (Not (Me.ConsultantRegistrationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Delivers the result, error and cancel state together.
            RaiseEvent ConsultantRegistrationCompleted(Me, New ConsultantRegistrationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The only operation whose return type is Object. The caller receives whatever the serializer
    ''' produced for the response and has to check its run-time type.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/AddQBData", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function AddQBData(ByVal guidoid As System.Guid, ByVal strtype As String, ByVal strResponse As String) As Object
        ' Sends guidoid, strtype and strResponse in that order. The element names keep those exact
        ' parameter names.
        Dim results() As Object = Me.Invoke("AddQBData", New Object() {guidoid, strtype, strResponse})
        ' Converting to Object changes nothing; it only keeps the same shape as the other methods.
        Return CType(results(0),Object)
    End Function
    
    Public Overloads Sub AddQBDataAsync(ByVal guidoid As System.Guid, ByVal strtype As String, ByVal strResponse As String)
        ' Forwards all three arguments with a Nothing state.
        Me.AddQBDataAsync(guidoid, strtype, strResponse, Nothing)
    End Sub
    
    Public Overloads Sub AddQBDataAsync(ByVal guidoid As System.Guid, ByVal strtype As String, ByVal strResponse As String, ByVal userState As Object)
        ' Creates the callback once per instance.
        If (Me.AddQBDataOperationCompleted Is Nothing) Then
            Me.AddQBDataOperationCompleted = AddressOf Me.OnAddQBDataOperationCompleted
        End If
        ' The array must keep the guidoid, strtype, strResponse order of the synchronous method.
        Me.InvokeAsync("AddQBData", New Object() {guidoid, strtype, strResponse}, Me.AddQBDataOperationCompleted, userState)
    End Sub
    
    Private Sub OnAddQBDataOperationCompleted(ByVal arg As Object)
        ' The result, of whatever run-time type, is dropped when no handler is attached.
        If (Not (Me.AddQBDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The untyped result goes into AddQBDataCompletedEventArgs through the same Results
            ' array.
            RaiseEvent AddQBDataCompleted(Me, New AddQBDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Keyed by ConClientID; the answer comes back as text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetProducerTypes", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetProducerTypes(ByVal ConClientID As System.Guid) As String
        ' The one-element array binds ConClientID by position.
        Dim results() As Object = Me.Invoke("GetProducerTypes", New Object() {ConClientID})
        ' The text is passed back to the caller unparsed.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetProducerTypesAsync(ByVal ConClientID As System.Guid)
        ' Short overload with a Nothing state.
        Me.GetProducerTypesAsync(ConClientID, Nothing)
    End Sub
    
    Public Overloads Sub GetProducerTypesAsync(ByVal ConClientID As System.Guid, ByVal userState As Object)
        ' Registers its callback on first use.
        If (Me.GetProducerTypesOperationCompleted Is Nothing) Then
            Me.GetProducerTypesOperationCompleted = AddressOf Me.OnGetProducerTypesOperationCompleted
        End If
        ' Background form of GetProducerTypes.
        Me.InvokeAsync("GetProducerTypes", New Object() {ConClientID}, Me.GetProducerTypesOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetProducerTypesOperationCompleted(ByVal arg As Object)
        ' Ignores completion when there are no listeners.
        If (Not (Me.GetProducerTypesCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards everything InvokeAsync reported.
            RaiseEvent GetProducerTypesCompleted(Me, New GetProducerTypesCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Two Guids, ConClientID then ConsultantID. Both have the same type, so the parameter names
    ''' are all that tell them apart on the wire.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/UpdateClientConsultant", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateClientConsultant(ByVal ConClientID As System.Guid, ByVal ConsultantID As System.Guid) As String
        ' Swapping the two values here would compile and send each Guid under the other's element
        ' name.
        Dim results() As Object = Me.Invoke("UpdateClientConsultant", New Object() {ConClientID, ConsultantID})
        ' Returns the service's text reply.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateClientConsultantAsync(ByVal ConClientID As System.Guid, ByVal ConsultantID As System.Guid)
        ' Adds a Nothing state and keeps the argument order.
        Me.UpdateClientConsultantAsync(ConClientID, ConsultantID, Nothing)
    End Sub
    
    Public Overloads Sub UpdateClientConsultantAsync(ByVal ConClientID As System.Guid, ByVal ConsultantID As System.Guid, ByVal userState As Object)
        ' Creates the callback on the first call.
        If (Me.UpdateClientConsultantOperationCompleted Is Nothing) Then
            Me.UpdateClientConsultantOperationCompleted = AddressOf Me.OnUpdateClientConsultantOperationCompleted
        End If
        ' Must list the Guids in the same order as the synchronous method's parameters.
        Me.InvokeAsync("UpdateClientConsultant", New Object() {ConClientID, ConsultantID}, Me.UpdateClientConsultantOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateClientConsultantOperationCompleted(ByVal arg As Object)
        ' Drops the result when there is no subscriber.
        If (Not (Me.UpdateClientConsultantCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises UpdateClientConsultantCompleted with the full completion data.
            RaiseEvent UpdateClientConsultantCompleted(Me, New UpdateClientConsultantCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Guid in, Guid out: looks up one identifier from another.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetConsultantIDByClient", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetConsultantIDByClient(ByVal ConClientID As System.Guid) As System.Guid
        ' Sends ConClientID as the sole element.
        Dim results() As Object = Me.Invoke("GetConsultantIDByClient", New Object() {ConClientID})
        ' Unboxes the returned Guid. A response that holds no valid Guid fails this conversion.
        Return CType(results(0),System.Guid)
    End Function
    
    Public Overloads Sub GetConsultantIDByClientAsync(ByVal ConClientID As System.Guid)
        ' Forwards with a Nothing state.
        Me.GetConsultantIDByClientAsync(ConClientID, Nothing)
    End Sub
    
    Public Overloads Sub GetConsultantIDByClientAsync(ByVal ConClientID As System.Guid, ByVal userState As Object)
        ' Lazily creates the callback for this lookup.
        If (Me.GetConsultantIDByClientOperationCompleted Is Nothing) Then
            Me.GetConsultantIDByClientOperationCompleted = AddressOf Me.OnGetConsultantIDByClientOperationCompleted
        End If
        ' Performs the lookup without blocking the caller.
        Me.InvokeAsync("GetConsultantIDByClient", New Object() {ConClientID}, Me.GetConsultantIDByClientOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetConsultantIDByClientOperationCompleted(ByVal arg As Object)
        ' Discards the looked-up Guid when nobody handles the event.
        If (Not (Me.GetConsultantIDByClientCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The Guid travels boxed inside Results to the event arguments.
            RaiseEvent GetConsultantIDByClientCompleted(Me, New GetConsultantIDByClientCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes LicKey and returns a Guid.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetConClientUserID", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetConClientUserID(ByVal LicKey As System.Guid) As System.Guid
        ' LicKey is serialized under its own parameter name.
        Dim results() As Object = Me.Invoke("GetConClientUserID", New Object() {LicKey})
        ' Same run-time unboxing as the other Guid-returning operations.
        Return CType(results(0),System.Guid)
    End Function
    
    Public Overloads Sub GetConClientUserIDAsync(ByVal LicKey As System.Guid)
        ' Short overload; the state is Nothing.
        Me.GetConClientUserIDAsync(LicKey, Nothing)
    End Sub
    
    Public Overloads Sub GetConClientUserIDAsync(ByVal LicKey As System.Guid, ByVal userState As Object)
        ' Callback bound once.
        If (Me.GetConClientUserIDOperationCompleted Is Nothing) Then
            Me.GetConClientUserIDOperationCompleted = AddressOf Me.OnGetConClientUserIDOperationCompleted
        End If
        ' Asynchronous LicKey lookup.
        Me.InvokeAsync("GetConClientUserID", New Object() {LicKey}, Me.GetConClientUserIDOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetConClientUserIDOperationCompleted(ByVal arg As Object)
        ' Nothing happens if nobody is subscribed.
        If (Not (Me.GetConClientUserIDCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the boxed result and status.
            RaiseEvent GetConClientUserIDCompleted(Me, New GetConClientUserIDCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Returns text for one ConsultantID.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetConsultantEmail", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetConsultantEmail(ByVal ConsultantID As System.Guid) As String
        ' A single-element request body.
        Dim results() As Object = Me.Invoke("GetConsultantEmail", New Object() {ConsultantID})
        ' The string comes back unvalidated.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetConsultantEmailAsync(ByVal ConsultantID As System.Guid)
        ' Forwards with a Nothing state.
        Me.GetConsultantEmailAsync(ConsultantID, Nothing)
    End Sub
    
    Public Overloads Sub GetConsultantEmailAsync(ByVal ConsultantID As System.Guid, ByVal userState As Object)
        ' Created on the first asynchronous request for this operation.
        If (Me.GetConsultantEmailOperationCompleted Is Nothing) Then
            Me.GetConsultantEmailOperationCompleted = AddressOf Me.OnGetConsultantEmailOperationCompleted
        End If
        ' Background version of GetConsultantEmail.
        Me.InvokeAsync("GetConsultantEmail", New Object() {ConsultantID}, Me.GetConsultantEmailOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetConsultantEmailOperationCompleted(ByVal arg As Object)
        ' A missing handler means the reply is ignored.
        If (Not (Me.GetConsultantEmailCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Hands the reply over to the event.
            RaiseEvent GetConsultantEmailCompleted(Me, New GetConsultantEmailCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Another single-ConsultantID operation returning text. It differs from GetConsultantEmail
    ''' only by the operation name in the attribute and the Invoke call.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetConsultantFormDesc", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetConsultantFormDesc(ByVal ConsultantID As System.Guid) As String
        ' The operation name string selects which server method runs.
        Dim results() As Object = Me.Invoke("GetConsultantFormDesc", New Object() {ConsultantID})
        ' Returns the response text.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetConsultantFormDescAsync(ByVal ConsultantID As System.Guid)
        ' Short overload with a Nothing state.
        Me.GetConsultantFormDescAsync(ConsultantID, Nothing)
    End Sub
    
    Public Overloads Sub GetConsultantFormDescAsync(ByVal ConsultantID As System.Guid, ByVal userState As Object)
        ' Binds its callback lazily.
        If (Me.GetConsultantFormDescOperationCompleted Is Nothing) Then
            Me.GetConsultantFormDescOperationCompleted = AddressOf Me.OnGetConsultantFormDescOperationCompleted
        End If
        ' Runs in the background.
        Me.InvokeAsync("GetConsultantFormDesc", New Object() {ConsultantID}, Me.GetConsultantFormDescOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetConsultantFormDescOperationCompleted(ByVal arg As Object)
        ' Skipped when unobserved.
        If (Not (Me.GetConsultantFormDescCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the completion data.
            RaiseEvent GetConsultantFormDescCompleted(Me, New GetConsultantFormDescCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Keyed by LicKey; returns text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetDataFields", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetDataFields(ByVal LicKey As System.Guid) As String
        ' Sends the one Guid element.
        Dim results() As Object = Me.Invoke("GetDataFields", New Object() {LicKey})
        ' Returns whatever string the service produced.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetDataFieldsAsync(ByVal LicKey As System.Guid)
        ' Forwards with a Nothing state.
        Me.GetDataFieldsAsync(LicKey, Nothing)
    End Sub
    
    Public Overloads Sub GetDataFieldsAsync(ByVal LicKey As System.Guid, ByVal userState As Object)
        ' Callback created once.
        If (Me.GetDataFieldsOperationCompleted Is Nothing) Then
            Me.GetDataFieldsOperationCompleted = AddressOf Me.OnGetDataFieldsOperationCompleted
        End If
        ' Background form of GetDataFields.
        Me.InvokeAsync("GetDataFields", New Object() {LicKey}, Me.GetDataFieldsOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetDataFieldsOperationCompleted(ByVal arg As Object)
        ' Discards the result when there are no handlers.
        If (Not (Me.GetDataFieldsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Delivers the results through GetDataFieldsCompleted.
            RaiseEvent GetDataFieldsCompleted(Me, New GetDataFieldsCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Keyed by LicKey; the license check result comes back as text, not as a Boolean.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/CheckDentalClientLicense", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CheckDentalClientLicense(ByVal LicKey As System.Guid) As String
        ' The one-element body is wrapped in a CheckDentalClientLicense element.
        Dim results() As Object = Me.Invoke("CheckDentalClientLicense", New Object() {LicKey})
        ' Returned without interpretation.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CheckDentalClientLicenseAsync(ByVal LicKey As System.Guid)
        ' Short overload with a Nothing state.
        Me.CheckDentalClientLicenseAsync(LicKey, Nothing)
    End Sub
    
    Public Overloads Sub CheckDentalClientLicenseAsync(ByVal LicKey As System.Guid, ByVal userState As Object)
        ' Lazily created callback.
        If (Me.CheckDentalClientLicenseOperationCompleted Is Nothing) Then
            Me.CheckDentalClientLicenseOperationCompleted = AddressOf Me.OnCheckDentalClientLicenseOperationCompleted
        End If
        ' Non-blocking license check.
        Me.InvokeAsync("CheckDentalClientLicense", New Object() {LicKey}, Me.CheckDentalClientLicenseOperationCompleted, userState)
    End Sub
    
    Private Sub OnCheckDentalClientLicenseOperationCompleted(ByVal arg As Object)
        ' Silent when there are no subscribers.
        If (Not (Me.CheckDentalClientLicenseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the outcome.
            RaiseEvent CheckDentalClientLicenseCompleted(Me, New CheckDentalClientLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The only operation returning Boolean. It takes OfficeID then PluginID, and because both are
    ''' Guids their order in the array decides which element each value fills.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/CheckPluginSubscription", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CheckPluginSubscription(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid) As Boolean
        ' Positional binding sends OfficeID first and PluginID second.
        Dim results() As Object = Me.Invoke("CheckPluginSubscription", New Object() {OfficeID, PluginID})
        ' Unboxes the Boolean. A reply that cannot be converted to Boolean fails here at run time.
        Return CType(results(0),Boolean)
    End Function
    
    Public Overloads Sub CheckPluginSubscriptionAsync(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid)
        ' Forwards both Guids in order with a Nothing state.
        Me.CheckPluginSubscriptionAsync(OfficeID, PluginID, Nothing)
    End Sub
    
    Public Overloads Sub CheckPluginSubscriptionAsync(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid, ByVal userState As Object)
        ' Callback created on first use.
        If (Me.CheckPluginSubscriptionOperationCompleted Is Nothing) Then
            Me.CheckPluginSubscriptionOperationCompleted = AddressOf Me.OnCheckPluginSubscriptionOperationCompleted
        End If
        ' Background subscription check with the same argument order.
        Me.InvokeAsync("CheckPluginSubscription", New Object() {OfficeID, PluginID}, Me.CheckPluginSubscriptionOperationCompleted, userState)
    End Sub
    
    Private Sub OnCheckPluginSubscriptionOperationCompleted(ByVal arg As Object)
        ' No listener means the Boolean is dropped.
        If (Not (Me.CheckPluginSubscriptionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The boxed Boolean is handed over inside Results.
            RaiseEvent CheckPluginSubscriptionCompleted(Me, New CheckPluginSubscriptionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes OfficeID and three strings, K1, K2 and K3, sent under those exact element names.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/RegisterOfficeLicense", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RegisterOfficeLicense(ByVal OfficeID As System.Guid, ByVal K1 As String, ByVal K2 As String, ByVal K3 As String) As String
        ' The three strings share a type, so their order in this array alone decides which element
        ' each value fills.
        Dim results() As Object = Me.Invoke("RegisterOfficeLicense", New Object() {OfficeID, K1, K2, K3})
        ' Returns the service's text answer.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub RegisterOfficeLicenseAsync(ByVal OfficeID As System.Guid, ByVal K1 As String, ByVal K2 As String, ByVal K3 As String)
        ' Forwards all four values with a Nothing state.
        Me.RegisterOfficeLicenseAsync(OfficeID, K1, K2, K3, Nothing)
    End Sub
    
    Public Overloads Sub RegisterOfficeLicenseAsync(ByVal OfficeID As System.Guid, ByVal K1 As String, ByVal K2 As String, ByVal K3 As String, ByVal userState As Object)
        ' Lazily creates the callback.
        If (Me.RegisterOfficeLicenseOperationCompleted Is Nothing) Then
            Me.RegisterOfficeLicenseOperationCompleted = AddressOf Me.OnRegisterOfficeLicenseOperationCompleted
        End If
        ' Must keep the OfficeID, K1, K2, K3 order.
        Me.InvokeAsync("RegisterOfficeLicense", New Object() {OfficeID, K1, K2, K3}, Me.RegisterOfficeLicenseOperationCompleted, userState)
    End Sub
    
    Private Sub OnRegisterOfficeLicenseOperationCompleted(ByVal arg As Object)
        ' Skipped when nobody subscribes.
        If (Not (Me.RegisterOfficeLicenseCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the registration result.
            RaiseEvent RegisterOfficeLicenseCompleted(Me, New RegisterOfficeLicenseCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends OfficeID and a PMS string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/RegisterOfficePMS", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function RegisterOfficePMS(ByVal OfficeID As System.Guid, ByVal PMS As String) As String
        ' Two elements, bound by position.
        Dim results() As Object = Me.Invoke("RegisterOfficePMS", New Object() {OfficeID, PMS})
        ' Returns the text reply.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub RegisterOfficePMSAsync(ByVal OfficeID As System.Guid, ByVal PMS As String)
        ' Short overload with a Nothing state.
        Me.RegisterOfficePMSAsync(OfficeID, PMS, Nothing)
    End Sub
    
    Public Overloads Sub RegisterOfficePMSAsync(ByVal OfficeID As System.Guid, ByVal PMS As String, ByVal userState As Object)
        ' Created once per proxy instance.
        If (Me.RegisterOfficePMSOperationCompleted Is Nothing) Then
            Me.RegisterOfficePMSOperationCompleted = AddressOf Me.OnRegisterOfficePMSOperationCompleted
        End If
        ' Background form of RegisterOfficePMS.
        Me.InvokeAsync("RegisterOfficePMS", New Object() {OfficeID, PMS}, Me.RegisterOfficePMSOperationCompleted, userState)
    End Sub
    
    Private Sub OnRegisterOfficePMSOperationCompleted(ByVal arg As Object)
        ' Discards the result when unobserved.
        If (Not (Me.RegisterOfficePMSCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises the matching event with the full state.
            RaiseEvent RegisterOfficePMSCompleted(Me, New RegisterOfficePMSCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Keyed by PluginID; returns text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetPluginLocation", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetPluginLocation(ByVal PluginID As System.Guid) As String
        ' A single-element request.
        Dim results() As Object = Me.Invoke("GetPluginLocation", New Object() {PluginID})
        ' Returns the string unchanged.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetPluginLocationAsync(ByVal PluginID As System.Guid)
        ' Forwards with a Nothing state.
        Me.GetPluginLocationAsync(PluginID, Nothing)
    End Sub
    
    Public Overloads Sub GetPluginLocationAsync(ByVal PluginID As System.Guid, ByVal userState As Object)
        ' Callback bound lazily.
        If (Me.GetPluginLocationOperationCompleted Is Nothing) Then
            Me.GetPluginLocationOperationCompleted = AddressOf Me.OnGetPluginLocationOperationCompleted
        End If
        ' Non-blocking lookup.
        Me.InvokeAsync("GetPluginLocation", New Object() {PluginID}, Me.GetPluginLocationOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetPluginLocationOperationCompleted(ByVal arg As Object)
        ' Dropped when there are no handlers.
        If (Not (Me.GetPluginLocationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the location result.
            RaiseEvent GetPluginLocationCompleted(Me, New GetPluginLocationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Shares its PluginID argument shape with GetPluginLocation, but calls a separate operation
    ''' and raises a separate event.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetPluginVersion", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetPluginVersion(ByVal PluginID As System.Guid) As String
        ' The operation name differs from GetPluginLocation's only in this string and in the
        ' attribute.
        Dim results() As Object = Me.Invoke("GetPluginVersion", New Object() {PluginID})
        ' Returns the text reply.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetPluginVersionAsync(ByVal PluginID As System.Guid)
        ' Short overload with a Nothing state.
        Me.GetPluginVersionAsync(PluginID, Nothing)
    End Sub
    
    Public Overloads Sub GetPluginVersionAsync(ByVal PluginID As System.Guid, ByVal userState As Object)
        ' Its own callback, independent of the location lookup.
        If (Me.GetPluginVersionOperationCompleted Is Nothing) Then
            Me.GetPluginVersionOperationCompleted = AddressOf Me.OnGetPluginVersionOperationCompleted
        End If
        ' Background version lookup.
        Me.InvokeAsync("GetPluginVersion", New Object() {PluginID}, Me.GetPluginVersionOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetPluginVersionOperationCompleted(ByVal arg As Object)
        ' Ignored without subscribers.
        If (Not (Me.GetPluginVersionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Delivers through GetPluginVersionCompleted.
            RaiseEvent GetPluginVersionCompleted(Me, New GetPluginVersionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Keyed by OfficeID; returns text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetSubscriptionInfo", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetSubscriptionInfo(ByVal OfficeID As System.Guid) As String
        ' The single OfficeID element.
        Dim results() As Object = Me.Invoke("GetSubscriptionInfo", New Object() {OfficeID})
        ' Passed back unparsed.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetSubscriptionInfoAsync(ByVal OfficeID As System.Guid)
        ' Forwards with a Nothing state.
        Me.GetSubscriptionInfoAsync(OfficeID, Nothing)
    End Sub
    
    Public Overloads Sub GetSubscriptionInfoAsync(ByVal OfficeID As System.Guid, ByVal userState As Object)
        ' Created on first use.
        If (Me.GetSubscriptionInfoOperationCompleted Is Nothing) Then
            Me.GetSubscriptionInfoOperationCompleted = AddressOf Me.OnGetSubscriptionInfoOperationCompleted
        End If
        ' Runs in the background.
        Me.InvokeAsync("GetSubscriptionInfo", New Object() {OfficeID}, Me.GetSubscriptionInfoOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetSubscriptionInfoOperationCompleted(ByVal arg As Object)
        ' No handler means no event.
        If (Not (Me.GetSubscriptionInfoCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the subscription details.
            RaiseEvent GetSubscriptionInfoCompleted(Me, New GetSubscriptionInfoCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike the Guid-based operations, takes VendorID, OfficeID and PluginID as strings. No
    ''' client-side check ensures that they hold well-formed identifiers.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/CreateSubscriptionByString", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CreateSubscriptionByString(ByVal VendorID As String, ByVal OfficeID As String, ByVal PluginID As String) As String
        ' The three strings are bound by position, so reordering them silently moves values
        ' between elements.
        Dim results() As Object = Me.Invoke("CreateSubscriptionByString", New Object() {VendorID, OfficeID, PluginID})
        ' Returns the text reply.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CreateSubscriptionByStringAsync(ByVal VendorID As String, ByVal OfficeID As String, ByVal PluginID As String)
        ' Forwards the three strings with a Nothing state.
        Me.CreateSubscriptionByStringAsync(VendorID, OfficeID, PluginID, Nothing)
    End Sub
    
    Public Overloads Sub CreateSubscriptionByStringAsync(ByVal VendorID As String, ByVal OfficeID As String, ByVal PluginID As String, ByVal userState As Object)
        ' Lazily creates the callback.
        If (Me.CreateSubscriptionByStringOperationCompleted Is Nothing) Then
            Me.CreateSubscriptionByStringOperationCompleted = AddressOf Me.OnCreateSubscriptionByStringOperationCompleted
        End If
        ' Background form, with the same argument order.
        Me.InvokeAsync("CreateSubscriptionByString", New Object() {VendorID, OfficeID, PluginID}, Me.CreateSubscriptionByStringOperationCompleted, userState)
    End Sub
    
    Private Sub OnCreateSubscriptionByStringOperationCompleted(ByVal arg As Object)
        ' Skipped when unobserved.
        If (Not (Me.CreateSubscriptionByStringCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the creation result.
            RaiseEvent CreateSubscriptionByStringCompleted(Me, New CreateSubscriptionByStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same three-string shape as the creation call, sent to a different operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/CancelSubscriptionByString", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CancelSubscriptionByString(ByVal VendorID As String, ByVal OfficeID As String, ByVal PluginID As String) As String
        ' Only this name string and the attribute separate cancelling from creating or
        ' reactivating.
        Dim results() As Object = Me.Invoke("CancelSubscriptionByString", New Object() {VendorID, OfficeID, PluginID})
        ' Returns the text answer.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CancelSubscriptionByStringAsync(ByVal VendorID As String, ByVal OfficeID As String, ByVal PluginID As String)
        ' Short overload with a Nothing state.
        Me.CancelSubscriptionByStringAsync(VendorID, OfficeID, PluginID, Nothing)
    End Sub
    
    Public Overloads Sub CancelSubscriptionByStringAsync(ByVal VendorID As String, ByVal OfficeID As String, ByVal PluginID As String, ByVal userState As Object)
        ' Its own lazily created callback.
        If (Me.CancelSubscriptionByStringOperationCompleted Is Nothing) Then
            Me.CancelSubscriptionByStringOperationCompleted = AddressOf Me.OnCancelSubscriptionByStringOperationCompleted
        End If
        ' Non-blocking cancel request; CancelAsync below only stops the local wait, not this
        ' server operation.
        Me.InvokeAsync("CancelSubscriptionByString", New Object() {VendorID, OfficeID, PluginID}, Me.CancelSubscriptionByStringOperationCompleted, userState)
    End Sub
    
    Private Sub OnCancelSubscriptionByStringOperationCompleted(ByVal arg As Object)
        ' Ignored without a handler.
        If (Not (Me.CancelSubscriptionByStringCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the cancel result.
            RaiseEvent CancelSubscriptionByStringCompleted(Me, New CancelSubscriptionByStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' The third string-keyed subscription operation, with the same argument order.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/ReActivateSubscriptionByString", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function ReActivateSubscriptionByString(ByVal VendorID As String, ByVal OfficeID As String, ByVal PluginID As String) As String
        ' The operation name selects reactivation.
        Dim results() As Object = Me.Invoke("ReActivateSubscriptionByString", New Object() {VendorID, OfficeID, PluginID})
        ' Returns text.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub ReActivateSubscriptionByStringAsync(ByVal VendorID As String, ByVal OfficeID As String, ByVal PluginID As String)
        ' Forwards with a Nothing state.
        Me.ReActivateSubscriptionByStringAsync(VendorID, OfficeID, PluginID, Nothing)
    End Sub
    
    Public Overloads Sub ReActivateSubscriptionByStringAsync(ByVal VendorID As String, ByVal OfficeID As String, ByVal PluginID As String, ByVal userState As Object)
        ' Callback created on first use.
        If (Me.ReActivateSubscriptionByStringOperationCompleted Is Nothing) Then
            Me.ReActivateSubscriptionByStringOperationCompleted = AddressOf Me.OnReActivateSubscriptionByStringOperationCompleted
        End If
        ' Background reactivation.
        Me.InvokeAsync("ReActivateSubscriptionByString", New Object() {VendorID, OfficeID, PluginID}, Me.ReActivateSubscriptionByStringOperationCompleted, userState)
    End Sub
    
    Private Sub OnReActivateSubscriptionByStringOperationCompleted(ByVal arg As Object)
        ' Silent when there are no subscribers.
        If (Not (Me.ReActivateSubscriptionByStringCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the outcome.
            RaiseEvent ReActivateSubscriptionByStringCompleted(Me, New ReActivateSubscriptionByStringCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Keyed by UserID; returns text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/CMSTransferRequestMerge", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CMSTransferRequestMerge(ByVal UserID As System.Guid) As String
        ' A single-Guid body.
        Dim results() As Object = Me.Invoke("CMSTransferRequestMerge", New Object() {UserID})
        ' Returns the reply unchanged.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CMSTransferRequestMergeAsync(ByVal UserID As System.Guid)
        ' Short overload with a Nothing state.
        Me.CMSTransferRequestMergeAsync(UserID, Nothing)
    End Sub
    
    Public Overloads Sub CMSTransferRequestMergeAsync(ByVal UserID As System.Guid, ByVal userState As Object)
        ' Lazily bound callback.
        If (Me.CMSTransferRequestMergeOperationCompleted Is Nothing) Then
            Me.CMSTransferRequestMergeOperationCompleted = AddressOf Me.OnCMSTransferRequestMergeOperationCompleted
        End If
        ' Non-blocking form.
        Me.InvokeAsync("CMSTransferRequestMerge", New Object() {UserID}, Me.CMSTransferRequestMergeOperationCompleted, userState)
    End Sub
    
    Private Sub OnCMSTransferRequestMergeOperationCompleted(ByVal arg As Object)
        ' Dropped when there are no handlers.
        If (Not (Me.CMSTransferRequestMergeCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the merge result.
            RaiseEvent CMSTransferRequestMergeCompleted(Me, New CMSTransferRequestMergeCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Sends UserID, filename and the file contents as one string. The whole payload is built into
    ''' a single SOAP message and held in memory while it is sent.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/IUDEUPluginFileData", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function IUDEUPluginFileData(ByVal UserID As System.Guid, ByVal filename As String, ByVal filedata As String) As String
        ' filename and filedata are both strings, so their order in this array decides which
        ' element receives the contents.
        Dim results() As Object = Me.Invoke("IUDEUPluginFileData", New Object() {UserID, filename, filedata})
        ' Returns the service's text reply.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub IUDEUPluginFileDataAsync(ByVal UserID As System.Guid, ByVal filename As String, ByVal filedata As String)
        ' Forwards all three values with a Nothing state.
        Me.IUDEUPluginFileDataAsync(UserID, filename, filedata, Nothing)
    End Sub
    
    Public Overloads Sub IUDEUPluginFileDataAsync(ByVal UserID As System.Guid, ByVal filename As String, ByVal filedata As String, ByVal userState As Object)
        ' Created once.
        If (Me.IUDEUPluginFileDataOperationCompleted Is Nothing) Then
            Me.IUDEUPluginFileDataOperationCompleted = AddressOf Me.OnIUDEUPluginFileDataOperationCompleted
        End If
        ' The upload runs in the background with the same argument order.
        Me.InvokeAsync("IUDEUPluginFileData", New Object() {UserID, filename, filedata}, Me.IUDEUPluginFileDataOperationCompleted, userState)
    End Sub
    
    Private Sub OnIUDEUPluginFileDataOperationCompleted(ByVal arg As Object)
        ' No listener means the reply is lost.
        If (Not (Me.IUDEUPluginFileDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Delivers the upload result.
            RaiseEvent IUDEUPluginFileDataCompleted(Me, New IUDEUPluginFileDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes UserID and filename and returns the file data as a string.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetZALREVEXPluginFileData", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetZALREVEXPluginFileData(ByVal UserID As System.Guid, ByVal filename As String) As String
        ' Two elements, bound by position.
        Dim results() As Object = Me.Invoke("GetZALREVEXPluginFileData", New Object() {UserID, filename})
        ' The returned text is passed through without decoding.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetZALREVEXPluginFileDataAsync(ByVal UserID As System.Guid, ByVal filename As String)
        ' Short overload with a Nothing state.
        Me.GetZALREVEXPluginFileDataAsync(UserID, filename, Nothing)
    End Sub
    
    Public Overloads Sub GetZALREVEXPluginFileDataAsync(ByVal UserID As System.Guid, ByVal filename As String, ByVal userState As Object)
        ' Lazily created callback.
        If (Me.GetZALREVEXPluginFileDataOperationCompleted Is Nothing) Then
            Me.GetZALREVEXPluginFileDataOperationCompleted = AddressOf Me.OnGetZALREVEXPluginFileDataOperationCompleted
        End If
        ' Background fetch.
        Me.InvokeAsync("GetZALREVEXPluginFileData", New Object() {UserID, filename}, Me.GetZALREVEXPluginFileDataOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetZALREVEXPluginFileDataOperationCompleted(ByVal arg As Object)
        ' Ignored when unobserved.
        If (Not (Me.GetZALREVEXPluginFileDataCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the file text to the event.
            RaiseEvent GetZALREVEXPluginFileDataCompleted(Me, New GetZALREVEXPluginFileDataCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes an Integer SysId and returns a DataTable. DataTable implements IXmlSerializable, so
    ''' the response carries both schema and rows and is rebuilt as a new table on the client.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetExtractionTablesBySystem", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetExtractionTablesBySystem(ByVal SysId As Integer) As System.Data.DataTable
        ' SysId is written as an integer element.
        Dim results() As Object = Me.Invoke("GetExtractionTablesBySystem", New Object() {SysId})
        ' Casts the rebuilt table. Each call produces a fresh DataTable, not tied to any earlier
        ' result.
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    Public Overloads Sub GetExtractionTablesBySystemAsync(ByVal SysId As Integer)
        ' Forwards with a Nothing state.
        Me.GetExtractionTablesBySystemAsync(SysId, Nothing)
    End Sub
    
    Public Overloads Sub GetExtractionTablesBySystemAsync(ByVal SysId As Integer, ByVal userState As Object)
        ' Callback created on first use.
        If (Me.GetExtractionTablesBySystemOperationCompleted Is Nothing) Then
            Me.GetExtractionTablesBySystemOperationCompleted = AddressOf Me.OnGetExtractionTablesBySystemOperationCompleted
        End If
        ' Non-blocking table query.
        Me.InvokeAsync("GetExtractionTablesBySystem", New Object() {SysId}, Me.GetExtractionTablesBySystemOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetExtractionTablesBySystemOperationCompleted(ByVal arg As Object)
        ' The table is discarded when nobody handles the event.
        If (Not (Me.GetExtractionTablesBySystemCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' The DataTable travels inside Results to the event arguments.
            RaiseEvent GetExtractionTablesBySystemCompleted(Me, New GetExtractionTablesBySystemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same Integer-in, DataTable-out shape as the tables query, under a different operation name.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetExtractionTableColumnsBySystem", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetExtractionTableColumnsBySystem(ByVal SysId As Integer) As System.Data.DataTable
        ' The operation name decides whether tables or columns come back.
        Dim results() As Object = Me.Invoke("GetExtractionTableColumnsBySystem", New Object() {SysId})
        ' Cast to DataTable at run time.
        Return CType(results(0),System.Data.DataTable)
    End Function
    
    Public Overloads Sub GetExtractionTableColumnsBySystemAsync(ByVal SysId As Integer)
        ' Short overload with a Nothing state.
        Me.GetExtractionTableColumnsBySystemAsync(SysId, Nothing)
    End Sub
    
    Public Overloads Sub GetExtractionTableColumnsBySystemAsync(ByVal SysId As Integer, ByVal userState As Object)
        ' Its own callback field.
        If (Me.GetExtractionTableColumnsBySystemOperationCompleted Is Nothing) Then
            Me.GetExtractionTableColumnsBySystemOperationCompleted = AddressOf Me.OnGetExtractionTableColumnsBySystemOperationCompleted
        End If
        ' Background column query.
        Me.InvokeAsync("GetExtractionTableColumnsBySystem", New Object() {SysId}, Me.GetExtractionTableColumnsBySystemOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetExtractionTableColumnsBySystemOperationCompleted(ByVal arg As Object)
        ' Skipped without subscribers.
        If (Not (Me.GetExtractionTableColumnsBySystemCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the column table.
            RaiseEvent GetExtractionTableColumnsBySystemCompleted(Me, New GetExtractionTableColumnsBySystemCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Keyed by LicKey; returns text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/CheckOfficeRegistration", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function CheckOfficeRegistration(ByVal LicKey As System.Guid) As String
        ' The single-element request.
        Dim results() As Object = Me.Invoke("CheckOfficeRegistration", New Object() {LicKey})
        ' Returns the registration text as sent.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub CheckOfficeRegistrationAsync(ByVal LicKey As System.Guid)
        ' Forwards with a Nothing state.
        Me.CheckOfficeRegistrationAsync(LicKey, Nothing)
    End Sub
    
    Public Overloads Sub CheckOfficeRegistrationAsync(ByVal LicKey As System.Guid, ByVal userState As Object)
        ' Lazily bound callback.
        If (Me.CheckOfficeRegistrationOperationCompleted Is Nothing) Then
            Me.CheckOfficeRegistrationOperationCompleted = AddressOf Me.OnCheckOfficeRegistrationOperationCompleted
        End If
        ' Non-blocking registration check.
        Me.InvokeAsync("CheckOfficeRegistration", New Object() {LicKey}, Me.CheckOfficeRegistrationOperationCompleted, userState)
    End Sub
    
    Private Sub OnCheckOfficeRegistrationOperationCompleted(ByVal arg As Object)
        ' Ignored without a handler.
        If (Not (Me.CheckOfficeRegistrationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the result.
            RaiseEvent CheckOfficeRegistrationCompleted(Me, New CheckOfficeRegistrationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Has no return value. It sends two Guids and four strings, CompID, IPAddr, DescLog and
    ''' CompName, in that order, under those parameter names.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/PluginRunLog", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub PluginRunLog(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid, ByVal CompID As String, ByVal IPAddr As String, ByVal DescLog As String, ByVal CompName As String)
        ' The result array of Invoke is ignored. The call still blocks until the response and
        ' still throws on a fault, so a logging failure surfaces as an exception here.
        Me.Invoke("PluginRunLog", New Object() {OfficeID, PluginID, CompID, IPAddr, DescLog, CompName})
    End Sub
    
    Public Overloads Sub PluginRunLogAsync(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid, ByVal CompID As String, ByVal IPAddr As String, ByVal DescLog As String, ByVal CompName As String)
        ' Forwards all six values with a Nothing state.
        Me.PluginRunLogAsync(OfficeID, PluginID, CompID, IPAddr, DescLog, CompName, Nothing)
    End Sub
    
    Public Overloads Sub PluginRunLogAsync(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid, ByVal CompID As String, ByVal IPAddr As String, ByVal DescLog As String, ByVal CompName As String, ByVal userState As Object)
        ' Created on the first async log call.
        If (Me.PluginRunLogOperationCompleted Is Nothing) Then
            Me.PluginRunLogOperationCompleted = AddressOf Me.OnPluginRunLogOperationCompleted
        End If
        ' The four strings share a type, so their order here alone keeps each value under its
        ' intended element.
        Me.InvokeAsync("PluginRunLog", New Object() {OfficeID, PluginID, CompID, IPAddr, DescLog, CompName}, Me.PluginRunLogOperationCompleted, userState)
    End Sub
    
    Private Sub OnPluginRunLogOperationCompleted(ByVal arg As Object)
        ' Without a subscriber, even an error from the log call goes unnoticed.
        If (Not (Me.PluginRunLogCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Builds a plain AsyncCompletedEventArgs, since there is no result to carry; only the
            ' error, cancel flag and state remain.
            RaiseEvent PluginRunLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Identical in parameters to PluginRunLog; only the operation name, and therefore the server
    ''' method reached, differs.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/PluginUpdateLog", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub PluginUpdateLog(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid, ByVal CompID As String, ByVal IPAddr As String, ByVal DescLog As String, ByVal CompName As String)
        ' Exchanging this name with PluginRunLog's would still compile and would write to the
        ' other log.
        Me.Invoke("PluginUpdateLog", New Object() {OfficeID, PluginID, CompID, IPAddr, DescLog, CompName})
    End Sub
    
    Public Overloads Sub PluginUpdateLogAsync(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid, ByVal CompID As String, ByVal IPAddr As String, ByVal DescLog As String, ByVal CompName As String)
        ' Forwards the six values with a Nothing state.
        Me.PluginUpdateLogAsync(OfficeID, PluginID, CompID, IPAddr, DescLog, CompName, Nothing)
    End Sub
    
    Public Overloads Sub PluginUpdateLogAsync(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid, ByVal CompID As String, ByVal IPAddr As String, ByVal DescLog As String, ByVal CompName As String, ByVal userState As Object)
        ' Its own lazily created callback.
        If (Me.PluginUpdateLogOperationCompleted Is Nothing) Then
            Me.PluginUpdateLogOperationCompleted = AddressOf Me.OnPluginUpdateLogOperationCompleted
        End If
        ' Same six-value order as the synchronous form.
        Me.InvokeAsync("PluginUpdateLog", New Object() {OfficeID, PluginID, CompID, IPAddr, DescLog, CompName}, Me.PluginUpdateLogOperationCompleted, userState)
    End Sub
    
    Private Sub OnPluginUpdateLogOperationCompleted(ByVal arg As Object)
        ' Errors are lost when nobody listens.
        If (Not (Me.PluginUpdateLogCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Uses a result-less AsyncCompletedEventArgs.
            RaiseEvent PluginUpdateLogCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Unlike the string-keyed subscription calls, VendorID here is a Guid. It is sent with one
    ''' string, K1.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/UpdateVendorAccount", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function UpdateVendorAccount(ByVal VendorID As System.Guid, ByVal K1 As String) As String
        ' Two elements, bound by position.
        Dim results() As Object = Me.Invoke("UpdateVendorAccount", New Object() {VendorID, K1})
        ' Returns the text reply.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub UpdateVendorAccountAsync(ByVal VendorID As System.Guid, ByVal K1 As String)
        ' Short overload with a Nothing state.
        Me.UpdateVendorAccountAsync(VendorID, K1, Nothing)
    End Sub
    
    Public Overloads Sub UpdateVendorAccountAsync(ByVal VendorID As System.Guid, ByVal K1 As String, ByVal userState As Object)
        ' Created on first use.
        If (Me.UpdateVendorAccountOperationCompleted Is Nothing) Then
            Me.UpdateVendorAccountOperationCompleted = AddressOf Me.OnUpdateVendorAccountOperationCompleted
        End If
        ' Background account update.
        Me.InvokeAsync("UpdateVendorAccount", New Object() {VendorID, K1}, Me.UpdateVendorAccountOperationCompleted, userState)
    End Sub
    
    Private Sub OnUpdateVendorAccountOperationCompleted(ByVal arg As Object)
        ' Ignored when unobserved.
        If (Not (Me.UpdateVendorAccountCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Carries a result, unlike the logging and email operations.
            RaiseEvent UpdateVendorAccountCompleted(Me, New UpdateVendorAccountCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Has no return value; sends UserID and MessageContents.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/EmailAlerts", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub EmailAlerts(ByVal UserID As System.Guid, ByVal MessageContents As String)
        ' Blocks until acknowledged and throws on a fault, even though nothing is returned.
        Me.Invoke("EmailAlerts", New Object() {UserID, MessageContents})
    End Sub
    
    Public Overloads Sub EmailAlertsAsync(ByVal UserID As System.Guid, ByVal MessageContents As String)
        ' Forwards with a Nothing state.
        Me.EmailAlertsAsync(UserID, MessageContents, Nothing)
    End Sub
    
    Public Overloads Sub EmailAlertsAsync(ByVal UserID As System.Guid, ByVal MessageContents As String, ByVal userState As Object)
        ' Callback created once.
        If (Me.EmailAlertsOperationCompleted Is Nothing) Then
            Me.EmailAlertsOperationCompleted = AddressOf Me.OnEmailAlertsOperationCompleted
        End If
        ' Sends the alert without blocking.
        Me.InvokeAsync("EmailAlerts", New Object() {UserID, MessageContents}, Me.EmailAlertsOperationCompleted, userState)
    End Sub
    
    Private Sub OnEmailAlertsOperationCompleted(ByVal arg As Object)
        ' Without a handler, a failed send is not reported anywhere.
        If (Not (Me.EmailAlertsCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Reports only error, cancel and state.
            RaiseEvent EmailAlertsCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Same UserID and MessageContents shape as EmailAlerts, sent to a separate operation.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/PluginErrorEmail", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub PluginErrorEmail(ByVal UserID As System.Guid, ByVal MessageContents As String)
        ' The operation name alone routes the message to this server method.
        Me.Invoke("PluginErrorEmail", New Object() {UserID, MessageContents})
    End Sub
    
    Public Overloads Sub PluginErrorEmailAsync(ByVal UserID As System.Guid, ByVal MessageContents As String)
        ' Short overload with a Nothing state.
        Me.PluginErrorEmailAsync(UserID, MessageContents, Nothing)
    End Sub
    
    Public Overloads Sub PluginErrorEmailAsync(ByVal UserID As System.Guid, ByVal MessageContents As String, ByVal userState As Object)
        ' Its own callback field.
        If (Me.PluginErrorEmailOperationCompleted Is Nothing) Then
            Me.PluginErrorEmailOperationCompleted = AddressOf Me.OnPluginErrorEmailOperationCompleted
        End If
        ' Background send.
        Me.InvokeAsync("PluginErrorEmail", New Object() {UserID, MessageContents}, Me.PluginErrorEmailOperationCompleted, userState)
    End Sub
    
    Private Sub OnPluginErrorEmailOperationCompleted(ByVal arg As Object)
        ' Skipped when nobody subscribes.
        If (Not (Me.PluginErrorEmailCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Result-less completion, like the other operations without a return value.
            RaiseEvent PluginErrorEmailCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Has no return value; takes OfficeID then PluginID, both Guids, so their order matters.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/EmailSuccessfulRun", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Sub EmailSuccessfulRun(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid)
        ' The return array is discarded; only faults reach the caller.
        Me.Invoke("EmailSuccessfulRun", New Object() {OfficeID, PluginID})
    End Sub
    
    Public Overloads Sub EmailSuccessfulRunAsync(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid)
        ' Forwards both Guids with a Nothing state.
        Me.EmailSuccessfulRunAsync(OfficeID, PluginID, Nothing)
    End Sub
    
    ''' <summary>
    ''' The full overload keeps the OfficeID, PluginID order.
    ''' </summary>
    Public Overloads Sub EmailSuccessfulRunAsync(ByVal OfficeID As System.Guid, ByVal PluginID As System.Guid, ByVal userState As Object)
        ' Lazily created.
        If (Me.EmailSuccessfulRunOperationCompleted Is Nothing) Then
            Me.EmailSuccessfulRunOperationCompleted = AddressOf Me.OnEmailSuccessfulRunOperationCompleted
        End If
        ' Non-blocking notification.
        Me.InvokeAsync("EmailSuccessfulRun", New Object() {OfficeID, PluginID}, Me.EmailSuccessfulRunOperationCompleted, userState)
    End Sub
    
    Private Sub OnEmailSuccessfulRunOperationCompleted(ByVal arg As Object)
        ' Errors go unseen without a handler.
        If (Not (Me.EmailSuccessfulRunCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Raises the event without a result.
            RaiseEvent EmailSuccessfulRunCompleted(Me, New System.ComponentModel.AsyncCompletedEventArgs(invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes an office Guid, a type string and three Date values. Date is a value type, so all
    ''' three are always sent, even when a caller never assigned them.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/PostDataExtraction", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function PostDataExtraction(ByVal cguidOfficeID As System.Guid, ByVal strType As String, ByVal PROCLOG As Date, ByVal APPOINTMENT As Date, ByVal CLAIMS As Date) As String
        ' The Dates are written as xsd:dateTime elements, and their DateTimeKind affects how the
        ' serializer writes the time zone. Keeping PROCLOG, APPOINTMENT and CLAIMS in this order
        ' matters because all three share a type.
        Dim results() As Object = Me.Invoke("PostDataExtraction", New Object() {cguidOfficeID, strType, PROCLOG, APPOINTMENT, CLAIMS})
        ' Returns the service's text reply.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub PostDataExtractionAsync(ByVal cguidOfficeID As System.Guid, ByVal strType As String, ByVal PROCLOG As Date, ByVal APPOINTMENT As Date, ByVal CLAIMS As Date)
        ' Forwards all five values with a Nothing state.
        Me.PostDataExtractionAsync(cguidOfficeID, strType, PROCLOG, APPOINTMENT, CLAIMS, Nothing)
    End Sub
    
    Public Overloads Sub PostDataExtractionAsync(ByVal cguidOfficeID As System.Guid, ByVal strType As String, ByVal PROCLOG As Date, ByVal APPOINTMENT As Date, ByVal CLAIMS As Date, ByVal userState As Object)
        ' Callback created on first use.
        If (Me.PostDataExtractionOperationCompleted Is Nothing) Then
            Me.PostDataExtractionOperationCompleted = AddressOf Me.OnPostDataExtractionOperationCompleted
        End If
        ' Same five-value order as the synchronous form.
        Me.InvokeAsync("PostDataExtraction", New Object() {cguidOfficeID, strType, PROCLOG, APPOINTMENT, CLAIMS}, Me.PostDataExtractionOperationCompleted, userState)
    End Sub
    
    Private Sub OnPostDataExtractionOperationCompleted(ByVal arg As Object)
        ' Ignored without subscribers.
        If (Not (Me.PostDataExtractionCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the extraction result.
            RaiseEvent PostDataExtractionCompleted(Me, New PostDataExtractionCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Keyed by cguidOfficeID; returns text.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/GetApptConfirmation", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function GetApptConfirmation(ByVal cguidOfficeID As System.Guid) As String
        ' A single-element body.
        Dim results() As Object = Me.Invoke("GetApptConfirmation", New Object() {cguidOfficeID})
        ' The reply is returned without being parsed here.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub GetApptConfirmationAsync(ByVal cguidOfficeID As System.Guid)
        ' Short overload with a Nothing state.
        Me.GetApptConfirmationAsync(cguidOfficeID, Nothing)
    End Sub
    
    Public Overloads Sub GetApptConfirmationAsync(ByVal cguidOfficeID As System.Guid, ByVal userState As Object)
        ' Lazily bound callback.
        If (Me.GetApptConfirmationOperationCompleted Is Nothing) Then
            Me.GetApptConfirmationOperationCompleted = AddressOf Me.OnGetApptConfirmationOperationCompleted
        End If
        ' Non-blocking fetch.
        Me.InvokeAsync("GetApptConfirmation", New Object() {cguidOfficeID}, Me.GetApptConfirmationOperationCompleted, userState)
    End Sub
    
    Private Sub OnGetApptConfirmationOperationCompleted(ByVal arg As Object)
        ' Dropped when unobserved.
        If (Not (Me.GetApptConfirmationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the confirmation text.
            RaiseEvent GetApptConfirmationCompleted(Me, New GetApptConfirmationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Takes an office Guid and a string named jsonIn. The string is sent as ordinary element text;
    ''' no JSON is checked or built on the client.
    ''' </summary>
    <System.Web.Services.Protocols.SoapDocumentMethodAttribute("http://dataservice.example/PostApptConfirmation", RequestNamespace:="http://dataservice.example", ResponseNamespace:="http://dataservice.example", Use:=System.Web.Services.Description.SoapBindingUse.Literal, ParameterStyle:=System.Web.Services.Protocols.SoapParameterStyle.Wrapped)>  _
    Public Function PostApptConfirmation(ByVal cguidOfficeID As System.Guid, ByVal jsonIn As String) As String
        ' Two elements, bound by position.
        Dim results() As Object = Me.Invoke("PostApptConfirmation", New Object() {cguidOfficeID, jsonIn})
        ' Returns the text reply.
        Return CType(results(0),String)
    End Function
    
    Public Overloads Sub PostApptConfirmationAsync(ByVal cguidOfficeID As System.Guid, ByVal jsonIn As String)
        ' Forwards with a Nothing state.
        Me.PostApptConfirmationAsync(cguidOfficeID, jsonIn, Nothing)
    End Sub
    
    Public Overloads Sub PostApptConfirmationAsync(ByVal cguidOfficeID As System.Guid, ByVal jsonIn As String, ByVal userState As Object)
        ' Created once.
        If (Me.PostApptConfirmationOperationCompleted Is Nothing) Then
            Me.PostApptConfirmationOperationCompleted = AddressOf Me.OnPostApptConfirmationOperationCompleted
        End If
        ' Background post.
        Me.InvokeAsync("PostApptConfirmation", New Object() {cguidOfficeID, jsonIn}, Me.PostApptConfirmationOperationCompleted, userState)
    End Sub
    
    Private Sub OnPostApptConfirmationOperationCompleted(ByVal arg As Object)
        ' Ignored when there is no handler.
        If (Not (Me.PostApptConfirmationCompletedEvent) Is Nothing) Then
            Dim invokeArgs As System.Web.Services.Protocols.InvokeCompletedEventArgs = CType(arg,System.Web.Services.Protocols.InvokeCompletedEventArgs)
            ' Forwards the post result.
            RaiseEvent PostApptConfirmationCompleted(Me, New PostApptConfirmationCompletedEventArgs(invokeArgs.Results, invokeArgs.Error, invokeArgs.Cancelled, invokeArgs.UserState))
        End If
    End Sub
    
    ''' <summary>
    ''' Cancels the pending asynchronous call that was started with this same userState. Calls
    ''' started through the short overloads all share the state Nothing.
    ''' </summary>
    Public Shadows Sub CancelAsync(ByVal userState As Object)
        MyBase.CancelAsync(userState)
    End Sub
    
    ''' <summary>
    ''' Decides whether the endpoint counts as local: Nothing or the empty string gives False before
    ''' any parsing. New Uri throws UriFormatException for a string that is not an absolute URI, so
    ''' a malformed URL set on the proxy fails here.
    ''' </summary>
    Private Function IsLocalFileSystemWebService(ByVal url As String) As Boolean
        If ((url Is Nothing)  _
                    OrElse (url Is String.Empty)) Then
            Return false
        End If
        ' Uri.Port supplies the scheme's default port when none is written: 80 for http and 443
        ' for https.
        Dim wsUri As System.Uri = New System.Uri(url)
        If ((wsUri.Port >= 1024)  _
                    AndAlso (String.Compare(wsUri.Host, "localHost", System.StringComparison.OrdinalIgnoreCase) = 0)) Then
            Return true
        End If
        ' Any other host or a lower port is treated as remote.
        Return false
    End Function
End Class
