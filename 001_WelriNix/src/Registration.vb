' Registers this machine's office license with the web service inherited from Setting and keeps
' the registration status that the service reports. A registration sends the office ID with the
' processor ID, the computer name and the public IP address. Only a "Success" reply stores the
' office ID, refreshes the status and saves the settings.
Imports System.Management
Imports System.Net

Public Class Registration
    Inherits Setting

    Private registrationStatus As String

    Public Sub New()
        ' The base constructor has already loaded the office GUID, so the status is queried only
        ' when a GUID was found; otherwise it stays Nothing.
        setRegistrationStatus()
    End Sub

    Public Function RegisterLicenseKey(ByVal OfficeID As String) As String
        ' New Guid throws on a malformed OfficeID before any service call is made.
        Dim result As String = ws.RegisterOfficeLicense(New Guid(OfficeID), ProcessorID(), My.Computer.Name, GetExternalIP())
        If result = "Success" Then
            setOfficeID(OfficeID)
            ' The status is refreshed after setOfficeID so that the check uses the new GUID; save
            ' then persists the settings and reloads both XML documents.
            setRegistrationStatus()
            save()
        End If
        Return result
    End Function

    Private Function ProcessorID() As String
        Dim searcher As New ManagementObjectSearcher("SELECT * FROM Win32_Processor")
        Dim processors As ManagementObjectCollection = searcher.Get()
        Dim id As String = ""
        Try
            ' If several processors are reported, the last one's ID wins; zero processors gives an
            ' empty string.
            For Each processor As Object In processors
                id = CStr(processor("ProcessorID"))
            Next
            Return id
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Function GetExternalIP() As String
        Try
            Dim doc As XElement
            Dim body As XElement
            Dim start As Integer
            Dim ip As String
            Using client As New WebClient()
                doc = XElement.Parse(client.DownloadString("http://checkip.dyndns.org/"))
            End Using
            body = doc.Element("body")
            start = body.Value.LastIndexOf(":") + 1
            ip = body.Value
            ip = ip.Substring(start, ip.Length - start).Trim()
            Return ip
        Catch ex As Exception
            ' Any network or parse failure returns Nothing, and that value is still passed on to
            ' the service.
            Return Nothing
        End Try
    End Function

    Private Sub setRegistrationStatus()
        If getOfficeGuid() <> Nothing Then
            registrationStatus = ws.CheckOfficeRegistration(getOfficeGuid())
        End If
    End Sub

    Public Function getRegistrationStatus() As String
        Return registrationStatus
    End Function

End Class
