' Holds the application's configuration by combining a local settings XML file under the common
' application data folder with a remote settings document fetched from the web service by office
' GUID. The order of steps in init matters. The local document must load before the office GUID is
' read from it, and the GUID must be known before the remote settings are fetched. The pms name
' and the data path are then taken from the remote settings. save writes through xmlSettings and
' then reloads both documents.
Imports System.Xml.Linq

Public Class Setting
    Protected xmlSettingsLocal As XDocument
    Protected xmlSettingsRemote As XDocument
    ''' <summary>
    ''' Guid.Empty (Nothing) marks an office with no ID; a parse failure in setOfficeGuid also
    ''' resets the GUID to this value.
    ''' </summary>
    Private officeGuid As Guid = New Guid()
    Private pms As String
    Private dataPath As String
    Private mainFolder As String
    Private compatiblePms As New Dictionary(Of String, String)
    ''' <summary>
    ''' Service proxy shared with subclasses for registration and remote settings calls.
    ''' </summary>
    Protected ws As New briravan.ws.sCCService
    Private installpath As String = AppDomain.CurrentDomain.BaseDirectory
    Private connectionString As String = ""

    Public Sub New()
        init()
    End Sub


    Private Sub init()
        mainFolder = System.IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "DentalPracticePro")
        setCompatiblePms()
        setXmlSettingsLocal()
        setOfficeGuid()
        setxmlSettingsRemote(officeGuid)
        setPms()
        setDataPath()
    End Sub
    Private Sub setCompatiblePms()
        ' An empty key maps to a blank display name, which gives an entry for no selection.
        compatiblePms.Add("", " ")
        compatiblePms.Add("DentrixG4", "Dentrix G4")
        compatiblePms.Add("DentrixG5", "Dentrix G5")
        compatiblePms.Add("DentrixG6", "Dentrix G6")
        compatiblePms.Add("DentrixG6.2", "Dentrix G6.2")
        compatiblePms.Add("DentrixG6.3", "Dentrix G6.3")
        compatiblePms.Add("DentrixG6.4", "Dentrix G6.4")
        compatiblePms.Add("DentrixG6.6", "Dentrix G6.6")
        compatiblePms.Add("DentrixG7.0", "Dentrix G7.0")
    End Sub
    Public Sub setConnectionString(ByVal newCon As String)
        connectionString = newCon
    End Sub
    Public Function getConnectionString() As String
        ' Returns an empty string in place of Nothing; in VB an empty string also compares equal
        ' to Nothing.
        If connectionString = Nothing Then
            Return ""
        Else
            Return connectionString
        End If

    End Function
    Public Function getCompatiblePms() As Dictionary(Of String, String)
        Return compatiblePms
    End Function
    Private Sub setXmlSettingsLocal()
        ' With no settings file yet, a template built by xmlSettings is used instead, so later
        ' queries always have a document to read.
        If Not System.IO.File.Exists(mainFolder & "\core\settings.xml") Then
            Dim xs As New WelriNix.xmlSettings(Me)
            xmlSettingsLocal = xs.getXmlTemplateLocal()
        Else
            xmlSettingsLocal = XDocument.Load(mainFolder & "\core\settings.xml")
        End If
    End Sub
    Public Function getXmlSettingsLocal() As XDocument
        Return xmlSettingsLocal
    End Function
    Public Function getOfficeGuid() As Guid
        Return officeGuid
    End Function
    Private Sub setOfficeGuid()
        Dim settingsQuery = From settings As XElement In xmlSettingsLocal.Descendants("nessettings")
                            Select settings
        Try
            ' Reads the officeid child of the nessettings elements; a missing value is Nothing and
            ' a malformed one fails to parse, and either way Guid.Parse throws and the GUID
            ' becomes Guid.Empty.
            officeGuid = Guid.Parse(settingsQuery.<officeid>.Value)
        Catch ex As Exception
            officeGuid = Nothing
        End Try
    End Sub
    ''' <summary>
    ''' Returns False and leaves the current GUID unchanged when officeid is not a valid GUID.
    ''' </summary>
    Function setOfficeID(ByVal officeid As String) As Boolean
        Try
            officeGuid = Guid.Parse(officeid)
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function
    Private Sub setxmlSettingsRemote(ByVal officeId As Guid)
        Dim externalSettings As String = ""
        ' Without an office GUID no remote fetch is made, and an empty or missing reply falls back
        ' to the remote template.
        If officeGuid <> Nothing Then
            externalSettings = ws.GetZALREVEXPluginFileData(officeId, "settings")
        End If
        If String.IsNullOrEmpty(externalSettings) Then
            Dim xs As New WelriNix.xmlSettings(Me)
            xmlSettingsRemote = xs.getXmlTemplateRemote()
        Else
            xmlSettingsRemote = XDocument.Parse(externalSettings)
        End If
    End Sub
    Public Sub setPms(ByVal strPms As String)
        pms = strPms
    End Sub
    Private Sub setPms()
        'Note that pms should be empty. It should not default to a value.
        Dim settingsQuery = From settings As XElement In xmlSettingsRemote.Descendants("pms")
                            Select settings

        ' This is the value of the first name element under the pms elements; if none exists it is
        ' Nothing, which compares equal to "" and gives an empty pms.
        If settingsQuery.<name>.Value <> "" Then
            pms = settingsQuery.<name>.Value
        Else
            pms = ""
        End If
    End Sub
    Public Function getPms() As String
        Return pms
    End Function
    Public Sub setDataPath(ByVal strDataPath As String)
        ' Trimming first turns whitespace-only input into an empty path; a non-empty path gets a
        ' trailing backslash, e.g. " C:\Data " becomes "C:\Data\".
        strDataPath = strDataPath.Trim()
        If strDataPath <> "" Then
            If Right(strDataPath, 1) <> "\" Then
                strDataPath = strDataPath & "\"
            End If
        End If

        dataPath = strDataPath
    End Sub
    Private Sub setDataPath()
        Dim settingsQuery = From settings As XElement In xmlSettingsRemote.Descendants("pms")
                            Select settings

        ' Unlike the public setter, the remote value is stored as it is, without a trailing
        ' backslash being added.
        If settingsQuery.<datapath>.Value <> "" Then
            dataPath = settingsQuery.<datapath>.Value
        Else
            dataPath = ""
        End If
    End Sub
    Public Function getdataPath() As String
        Return dataPath
    End Function
    Public Function getMainFolder() As String
        Return mainFolder
    End Function
    Public Function getInstallPath() As String
        Return installpath
    End Function
    Public Sub save()
        ' Writing goes through xmlSettings with this object; both documents are then reloaded,
        ' from the file and from the service, using the current office GUID.
        Dim x As New xmlSettings(Me)
        Call x.save()
        setXmlSettingsLocal()
        setxmlSettingsRemote(officeGuid)
    End Sub

End Class
