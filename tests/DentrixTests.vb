Imports System.IO
Imports Telerik.WinControls.UI
Imports WelriNix

''' <summary>Connecting to the Dentrix stand-in over ODBC, for each Dentrix version.</summary>
Public Class DentrixTests

    Private Function DentrixSetting(ByVal pms As String) As Setting
        SaveLocalOffice(Nothing)
        Dim setting As New Setting
        setting.setPms(pms)
        setting.setDataPath(DentrixFolder)
        Return setting
    End Function

    <Fact>
    Public Sub G5AndG6CreateTheirUserAndTheirConnectionStringsOpen()
        Dim g5 As New DentrixG5(DentrixSetting("DentrixG5"))
        Assert.Equal("True", g5.TestConnection(g5.getConnectionString()))
        Dim g6 As New DentrixG6(DentrixSetting("DentrixG6"))
        Assert.Equal("True", g6.TestConnection(g6.getConnectionString()))
    End Sub

    <Fact>
    Public Sub G62AndLaterConnectThroughTheDentrixApi()
        Dim g62 As New DentrixG6(DentrixSetting("DentrixG6.2"))
        Dim connectionString As String = g62.getConnectionString()
        Assert.Equal("DSN=c-treeACE ODBC Driver", connectionString)
        Assert.Equal("True", g62.TestConnection(connectionString))
    End Sub

    <Fact>
    Public Sub G4RegistersItsDriverAndConnects()
        Dim g4 As New DentrixG4(DentrixSetting("DentrixG4"))
        Assert.Equal("True", g4.TestConnection(g4.getConnectionString()))
        Assert.Equal(DentrixFolder & "\NESG4 ODBC.dll", My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Wow6432Node\ODBC\ODBCINST.INI\NESG4 ODBC", "Driver", ""))
    End Sub

    <Fact>
    Public Sub TheDataPathIsAFolderHoldingTheVersionsMarkerFile()
        Dim setting As Setting = DentrixSetting("")
        Dim empty As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        Assert.Equal(DentrixFolder, New Dentrix(setting).getDefaultDataPath(""))
        Assert.Equal(DentrixFolder, New DentrixG4(setting).getDefaultDataPath(DentrixFolder))
        Assert.Equal("", New Dentrix(setting).getDefaultDataPath(empty))
        Assert.Equal("", New DentrixG4(setting).getDefaultDataPath(empty))
        Assert.Equal(DentrixFolder & "\", setting.getdataPath())
    End Sub

    <Fact>
    Public Sub AFailingConnectionReturnsTheDriversMessageAndIsReported()
        Dim errorLog As String = Path.Combine(MainFolder, "errors.log")
        File.Delete(errorLog)
        Dim result As String = New Dentrix(DentrixSetting("")).TestConnection("DSN=c-treeACE ODBC Driver;UID=nobody")
        Assert.Contains("role ""nobody"" does not exist", result)
        Assert.Contains(result, File.ReadAllText(errorLog))
        Assert.Contains(DataServiceCalls(), Function(line) line.StartsWith("PluginErrorEmail" & vbTab & "UserID=" & Guid.Empty.ToString()))
    End Sub

    <Theory>
    <InlineData("DentrixG5", "UID=CMSYASP4;")>
    <InlineData("DentrixG6", "UID=CMSYASP4;")>
    <InlineData("DentrixG6.2", "DSN=c-treeACE ODBC Driver")>
    <InlineData("DentrixG4", "Driver={NESG4 ODBC}")>
    Public Sub UpdatePmsSavesTheConnectionAndStartsTheDataService(ByVal pms As String, ByVal connection As String)
        Dim office As Guid = Guid.NewGuid()
        SaveLocalOffice(office)
        File.WriteAllText(ServiceState, "Stopped")
        Using boxes As New MessageBoxes(), window As New FMain
            window.Show()
            window.isregistered()
            Find(Of RadDropDownList)(window, "ddlPMS").SelectedValue = pms
            Assert.Equal(DentrixFolder, Find(Of RadTextBox)(window, "txtPMSPath").Text)
            Find(Of RadButton)(window, "btnUpdatePMS").PerformClick()
            Assert.Equal({"Settings successfully updated!"}, boxes.Shown)
            Assert.Equal("Running", File.ReadAllText(ServiceState))
        End Using
        Dim saved As New Setting
        Assert.Equal(pms, saved.getPms())
        Assert.Equal(DentrixFolder & "\", saved.getdataPath())
        Assert.StartsWith(connection, saved.getXmlSettingsLocal().Root.<connectionstring>.Value)
    End Sub

End Class
