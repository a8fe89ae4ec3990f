Option Strict Off
Option Explicit On

''' <summary>
''' The completion delegates and event arguments of sCCService's Async calls. Operations without
''' a result raise System.ComponentModel.AsyncCompletedEventArgs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0"),  _
 System.Diagnostics.DebuggerStepThroughAttribute(),  _
 System.ComponentModel.DesignerCategoryAttribute("code")>  _
Public MustInherit Class OperationCompletedEventArgs(Of TResult)
    Inherits System.ComponentModel.AsyncCompletedEventArgs
    
    ''' <summary>
    ''' Holds the reply values of one Async call. Result reads only element 0, so a reply with a
    ''' single result value needs nothing more.
    ''' </summary>
    Private results() As Object
    
    ''' <summary>
    ''' The constructor is Friend, so only code in this assembly builds these arguments. The
    ''' exception, cancelled and userState values come back as Error, Cancelled and UserState.
    ''' UserState is the last argument given to the Async call: in Example,
    ''' CheckOfficeRegistrationAsync(office, "example state") gives the handler an e.UserState of
    ''' "example state".
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        ' AsyncCompletedEventArgs keeps Error, Cancelled and UserState. RaiseExceptionIfNecessary
        ' in Result checks those same values before any reply is read.
        MyBase.New(exception, cancelled, userState)
        ' The array is kept as given and isn't read until a handler asks for Result. Constructing
        ' these arguments therefore never fails on the reply's contents.
        Me.results = results
    End Sub
    
    ''' <summary>
    ''' Raises the call's error, or an InvalidOperationException when it was cancelled, before
    ''' the reply is read.
    ''' </summary>
    Public ReadOnly Property Result() As TResult
        Get
            ' RaiseExceptionIfNecessary wraps a failed call's error in a
            ' TargetInvocationException, with the original as InnerException. A handler that only
            ' logs or ignores a failure should check e.Error and e.Cancelled instead of reading
            ' Result, which would throw.
            Me.RaiseExceptionIfNecessary
            ' Because TResult is generic, CType turns a Nothing reply into TResult's default
            ' value. The Guid results then read Guid.Empty and the Boolean result reads False.
            ' String, Object and DataTable results stay Nothing.
            Return CType(Me.results(0),TResult)
        End Get
    End Property
End Class

''' <summary>
''' The completion handler for GetConsultantData, whose Result is a String. A Nothing reply stays
''' Nothing, so handlers should test for Nothing as well as for "".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetConsultantDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetConsultantDataCompletedEventArgs)

Partial Public Class GetConsultantDataCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    ''' <summary>
    ''' Every derived constructor only passes its four arguments on. All reply reading lives in
    ''' OperationCompletedEventArgs, so a change there reaches every operation at once.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' IsConsultantActive's Result is a String, not a Boolean. DataService answers it with the
''' operation's name and its inputs, for example "IsConsultantActive: x".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub IsConsultantActiveCompletedEventHandler(ByVal sender As Object, ByVal e As IsConsultantActiveCompletedEventArgs)

Partial Public Class IsConsultantActiveCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' AddNewTemplate's Result is the service's String reply. DataService returns "AddNewTemplate: "
''' followed by the inputs joined with ", ".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub AddNewTemplateCompletedEventHandler(ByVal sender As Object, ByVal e As AddNewTemplateCompletedEventArgs)

Partial Public Class AddNewTemplateCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' AddConClient's Result is a String. It has no special case in DataService, which echoes the
''' operation and its inputs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub AddConClientCompletedEventHandler(ByVal sender As Object, ByVal e As AddConClientCompletedEventArgs)

Partial Public Class AddConClientCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' ClientRegistration's Result is a String. DataService always answers "not registered" for it.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub ClientRegistrationCompletedEventHandler(ByVal sender As Object, ByVal e As ClientRegistrationCompletedEventArgs)

Partial Public Class ClientRegistrationCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' ClientUnRegistration's Result is a String. DataService treats it as an ordinary operation and
''' echoes its inputs, unlike ClientRegistration.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub ClientUnRegistrationCompletedEventHandler(ByVal sender As Object, ByVal e As ClientUnRegistrationCompletedEventArgs)

Partial Public Class ClientUnRegistrationCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' DialedIn's Result is a Guid. DataService builds the Guid from the 16-byte MD5 hash of the
''' operation's name joined to its inputs. Example's DialedIn(42) therefore hashes "DialedIn42" and
''' returns the same Guid on every call.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub DialedInCompletedEventHandler(ByVal sender As Object, ByVal e As DialedInCompletedEventArgs)

Partial Public Class DialedInCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of System.Guid)
    ''' <summary>
    ''' Through the base class's CType, a Nothing reply reaches a DialedIn handler as Guid.Empty,
    ''' not as an error.
    ''' </summary>
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' ConsultantRegistration's Result is a String. DataService refuses it with "not registered".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub ConsultantRegistrationCompletedEventHandler(ByVal sender As Object, ByVal e As ConsultantRegistrationCompletedEventArgs)

Partial Public Class ConsultantRegistrationCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' AddQBData's Result is declared as Object, so CType does no conversion and the handler gets
''' whatever value was read from the reply. DataService marks this result xsi:type xsd:string, so it
''' arrives as a String, which Example prints with ToString.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub AddQBDataCompletedEventHandler(ByVal sender As Object, ByVal e As AddQBDataCompletedEventArgs)

Partial Public Class AddQBDataCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of Object)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetProducerTypes's Result is a String. DataService echoes the operation and its inputs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetProducerTypesCompletedEventHandler(ByVal sender As Object, ByVal e As GetProducerTypesCompletedEventArgs)

Partial Public Class GetProducerTypesCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' UpdateClientConsultant's Result is a String. DataService stores ConsultantID under ConClientID
''' and answers "Success". GetConsultantIDByClient later returns the stored value.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub UpdateClientConsultantCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateClientConsultantCompletedEventArgs)

Partial Public Class UpdateClientConsultantCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetConsultantIDByClient's Result is a Guid. DataService parses the consultant stored for
''' ConClientID, or returns Guid.Empty when none is stored.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetConsultantIDByClientCompletedEventHandler(ByVal sender As Object, ByVal e As GetConsultantIDByClientCompletedEventArgs)

Partial Public Class GetConsultantIDByClientCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of System.Guid)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetConClientUserID's Result is a Guid. DataService always returns Guid.Empty, meaning no licence
''' was found.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetConClientUserIDCompletedEventHandler(ByVal sender As Object, ByVal e As GetConClientUserIDCompletedEventArgs)

Partial Public Class GetConClientUserIDCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of System.Guid)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetConsultantEmail's Result is a String. DataService echoes the operation and its inputs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetConsultantEmailCompletedEventHandler(ByVal sender As Object, ByVal e As GetConsultantEmailCompletedEventArgs)

Partial Public Class GetConsultantEmailCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetConsultantFormDesc's Result is a String. It is answered the same way as the other operations
''' without a special case.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetConsultantFormDescCompletedEventHandler(ByVal sender As Object, ByVal e As GetConsultantFormDescCompletedEventArgs)

Partial Public Class GetConsultantFormDescCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetDataFields's Result is a String. DataService echoes the operation and its inputs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetDataFieldsCompletedEventHandler(ByVal sender As Object, ByVal e As GetDataFieldsCompletedEventArgs)

Partial Public Class GetDataFieldsCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' CheckDentalClientLicense's Result is a String. DataService answers "not registered".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub CheckDentalClientLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As CheckDentalClientLicenseCompletedEventArgs)

Partial Public Class CheckDentalClientLicenseCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' CheckPluginSubscription's Result is a Boolean. A Nothing reply becomes False through CType, so
''' False alone doesn't tell an empty reply from a refusal. DataService sends "false", written with
''' XmlConvert.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub CheckPluginSubscriptionCompletedEventHandler(ByVal sender As Object, ByVal e As CheckPluginSubscriptionCompletedEventArgs)

Partial Public Class CheckPluginSubscriptionCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of Boolean)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' RegisterOfficeLicense's Result is a String. DataService answers "OfficeID not found".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub RegisterOfficeLicenseCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterOfficeLicenseCompletedEventArgs)

Partial Public Class RegisterOfficeLicenseCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' RegisterOfficePMS's Result is a String. DataService answers "not registered".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub RegisterOfficePMSCompletedEventHandler(ByVal sender As Object, ByVal e As RegisterOfficePMSCompletedEventArgs)

Partial Public Class RegisterOfficePMSCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetPluginLocation's Result is a String. DataService echoes the operation and its inputs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetPluginLocationCompletedEventHandler(ByVal sender As Object, ByVal e As GetPluginLocationCompletedEventArgs)

Partial Public Class GetPluginLocationCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetPluginVersion's Result is a String. It has no special case in DataService.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetPluginVersionCompletedEventHandler(ByVal sender As Object, ByVal e As GetPluginVersionCompletedEventArgs)

Partial Public Class GetPluginVersionCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetSubscriptionInfo's Result is a String. DataService always answers "unpaid".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetSubscriptionInfoCompletedEventHandler(ByVal sender As Object, ByVal e As GetSubscriptionInfoCompletedEventArgs)

Partial Public Class GetSubscriptionInfoCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' CreateSubscriptionByString's Result is a String. DataService answers "unpaid" here too, whatever
''' the inputs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub CreateSubscriptionByStringCompletedEventHandler(ByVal sender As Object, ByVal e As CreateSubscriptionByStringCompletedEventArgs)

Partial Public Class CreateSubscriptionByStringCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' CancelSubscriptionByString's Result is a String. DataService answers "unpaid".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub CancelSubscriptionByStringCompletedEventHandler(ByVal sender As Object, ByVal e As CancelSubscriptionByStringCompletedEventArgs)

Partial Public Class CancelSubscriptionByStringCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' ReActivateSubscriptionByString's Result is a String. DataService answers "unpaid".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub ReActivateSubscriptionByStringCompletedEventHandler(ByVal sender As Object, ByVal e As ReActivateSubscriptionByStringCompletedEventArgs)

Partial Public Class ReActivateSubscriptionByStringCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' CMSTransferRequestMerge's Result is a String. DataService echoes the operation and its inputs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub CMSTransferRequestMergeCompletedEventHandler(ByVal sender As Object, ByVal e As CMSTransferRequestMergeCompletedEventArgs)

Partial Public Class CMSTransferRequestMergeCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' IUDEUPluginFileData's Result is a String. xmlSettings.save calls the blocking form to upload the
''' office's "settings" file. DataService stores filedata, or "" when it is absent, under UserID and
''' filename, and answers "Success".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub IUDEUPluginFileDataCompletedEventHandler(ByVal sender As Object, ByVal e As IUDEUPluginFileDataCompletedEventArgs)

Partial Public Class IUDEUPluginFileDataCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetZALREVEXPluginFileData's Result is a String. DataService returns the file last stored under
''' the same UserID and filename, or "" when none exists.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetZALREVEXPluginFileDataCompletedEventHandler(ByVal sender As Object, ByVal e As GetZALREVEXPluginFileDataCompletedEventArgs)

Partial Public Class GetZALREVEXPluginFileDataCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetExtractionTablesBySystem's Result is a DataTable. DataService sends it as a schema followed
''' by a diffgram, with a column named after each request element. For Example's input 7, this gives
''' one row whose SysId is "7".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetExtractionTablesBySystemCompletedEventHandler(ByVal sender As Object, ByVal e As GetExtractionTablesBySystemCompletedEventArgs)

Partial Public Class GetExtractionTablesBySystemCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of System.Data.DataTable)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetExtractionTableColumnsBySystem's Result is also a DataTable. A Nothing reply stays Nothing,
''' so handlers must check before they read Rows.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetExtractionTableColumnsBySystemCompletedEventHandler(ByVal sender As Object, ByVal e As GetExtractionTableColumnsBySystemCompletedEventArgs)

Partial Public Class GetExtractionTableColumnsBySystemCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of System.Data.DataTable)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' CheckOfficeRegistration's Result is a String. Example waits on this event and prints
''' DataService's "not registered" together with the UserState it passed in.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub CheckOfficeRegistrationCompletedEventHandler(ByVal sender As Object, ByVal e As CheckOfficeRegistrationCompletedEventArgs)

Partial Public Class CheckOfficeRegistrationCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' PluginRunLog returns nothing, so its handler gets a plain AsyncCompletedEventArgs with no
''' Result. Only e.Error and e.Cancelled tell whether the call worked.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub PluginRunLogCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

''' <summary>
''' PluginUpdateLog has no reply value either. DataService answers it with an empty response
''' element.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub PluginUpdateLogCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

''' <summary>
''' UpdateVendorAccount's Result is a String. DataService answers "unpaid".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub UpdateVendorAccountCompletedEventHandler(ByVal sender As Object, ByVal e As UpdateVendorAccountCompletedEventArgs)

Partial Public Class UpdateVendorAccountCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' EmailAlerts has no reply value. Example calls its blocking form and then only prints that it was
''' sent.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub EmailAlertsCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

''' <summary>
''' PluginErrorEmail has no reply value. cErrorReporting calls its blocking form inside a Try whose
''' Catch ignores every failure.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub PluginErrorEmailCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

''' <summary>
''' EmailSuccessfulRun has no reply value, so its handler can only inspect Error and Cancelled.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub EmailSuccessfulRunCompletedEventHandler(ByVal sender As Object, ByVal e As System.ComponentModel.AsyncCompletedEventArgs)

''' <summary>
''' PostDataExtraction's Result is a String. DataService echoes the operation and its inputs.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub PostDataExtractionCompletedEventHandler(ByVal sender As Object, ByVal e As PostDataExtractionCompletedEventArgs)

Partial Public Class PostDataExtractionCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' GetApptConfirmation's Result is a String. DataService returns what PostApptConfirmation last
''' stored for cguidOfficeID, or "" when nothing is stored.
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub GetApptConfirmationCompletedEventHandler(ByVal sender As Object, ByVal e As GetApptConfirmationCompletedEventArgs)

Partial Public Class GetApptConfirmationCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class

''' <summary>
''' PostApptConfirmation's Result is a String. DataService stores jsonIn, or "" when it is absent,
''' for cguidOfficeID and answers "Success".
''' </summary>
<System.CodeDom.Compiler.GeneratedCodeAttribute("System.Web.Services", "4.6.1586.0")>  _
Public Delegate Sub PostApptConfirmationCompletedEventHandler(ByVal sender As Object, ByVal e As PostApptConfirmationCompletedEventArgs)

Partial Public Class PostApptConfirmationCompletedEventArgs
    Inherits OperationCompletedEventArgs(Of String)
    Friend Sub New(ByVal results() As Object, ByVal exception As System.Exception, ByVal cancelled As Boolean, ByVal userState As Object)
        MyBase.New(results, exception, cancelled, userState)
    End Sub
End Class
