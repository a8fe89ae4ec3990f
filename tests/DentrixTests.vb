Imports System.IO
Imports System.Reflection
Imports Telerik.WinControls.UI
Imports WelriNix

''' <summary>Connecting to the Dentrix stand-in over ODBC, for each Dentrix version.</summary>
Public Class DentrixTests

    ''' <summary>
    ''' This is the G4 ODBC driver's key in the 32-bit registry view; the update test deletes it
    ''' first and then checks whether the update wrote its Driver value.
    ''' </summary>
    Private Const G4DriverKey As String = "SOFTWARE\Wow6432Node\ODBC\ODBCINST.INI\NESG4 ODBC"

    <Fact>
    Public Sub AFailingConnectionReturnsTheDriversMessageAndIsReported()
        ' With no office saved, the error report below is expected to carry Guid.Empty as its
        ' UserID.
        SaveLocalOffice(Nothing)
        Dim errorLog As String = Path.Combine(MainFolder, "errors.log")
        ' Deleting the log first means the check below can only find this test's entry.
        File.Delete(errorLog)
        ' Only calls recorded after this count are searched, so PluginErrorEmail lines from
        ' earlier tests cannot satisfy the assert.
        Dim callsBefore As Integer = DataServiceCalls().Length
        ' UID=nobody names a role that the database lacks, so the driver refuses the connection
        ' and its message is what TestConnection returns.
        Dim result As String = New Dentrix(New Setting).TestConnection("DSN=c-treeACE ODBC Driver;UID=nobody")
        Assert.Contains("role ""nobody"" does not exist", result)
        Assert.Contains(result, File.ReadAllText(errorLog))
        Assert.Contains(DataServiceCalls().Skip(callsBefore), Function(line) line.StartsWith("PluginErrorEmail" & vbTab & "UserID=" & Guid.Empty.ToString()))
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
        ' Dropping CMSYASP4 and the G4 driver key undoes what an earlier case may have created, so
        ' each case starts from the state that ./run leaves.
        DropDentrixUser()
        My.Computer.Registry.LocalMachine.DeleteSubKey(G4DriverKey, False)
        Using boxes As New MessageBoxes(), window As New FMain
            window.Show()
            window.isregistered()
            Find(Of RadDropDownList)(window, "ddlPMS").SelectedValue = pms
            Assert.Equal(DentrixFolder, Find(Of RadTextBox)(window, "txtPMSPath").Text)
            Find(Of RadButton)(window, "btnUpdatePMS").PerformClick()
            Assert.Equal({"Settings successfully updated!"}, boxes.Shown)
            ' The state file now reading Running shows that the update started the service.
            Assert.Equal("Running", File.ReadAllText(ServiceState))
        End Using
        Dim saved As New Setting
        Assert.Equal(pms, saved.getPms())
        ' The data path is saved as the folder with a trailing backslash.
        Assert.Equal(DentrixFolder & "\", saved.getdataPath())
        Assert.StartsWith(connection, saved.getXmlSettingsLocal().Root.<connectionstring>.Value)
        ' Only DentrixG4 writes a Driver value pointing at the DLL in the Dentrix folder; for the
        ' other versions the key stays deleted and GetValue gives Nothing.
        Assert.Equal(If(pms = "DentrixG4", DentrixFolder & "\NESG4 ODBC.dll", Nothing), My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\" & G4DriverKey, "Driver", Nothing))
    End Sub

    <Fact>
    Public Sub AServiceThatFailsToStartEndsTheUpdateOnTheErrorPanel()
        SaveLocalOffice(Guid.NewGuid())
        ' The service falls back to Stopped in startup. Were the wait unlimited, the service would be
        ' brought up after a minute, so the test fails, not hangs.
        File.WriteAllText(ServiceState, "Stopped" & vbLf & "Stopped")
        ' Leaving the Using disposes the timer, which cancels the rescue write when the test ends
        ' within the minute.
        Using boxes As New MessageBoxes(), window As New FMain, rescue As New Threading.Timer(Sub(state) File.WriteAllText(ServiceState, "Running"), Nothing, 60000, Threading.Timeout.Infinite)
            window.Show()
            window.isregistered()
            Find(Of RadDropDownList)(window, "ddlPMS").SelectedValue = "DentrixG6.2"
            Find(Of RadButton)(window, "btnUpdatePMS").PerformClick()
            ' The success box comes first, and the error box follows once the wait for Running
            ' fails.
            Assert.Equal({"Settings successfully updated!", "There was an error please review the error panel for more information."}, boxes.Shown)
            Assert.True(Find(Of RadPanel)(window, "pnlConnDetails").Visible)
            ' The timeout message from waiting on the service is what reaches the error details
            ' box.
            Assert.Contains("did not reach Running", Find(Of RadTextBox)(window, "txtErrorDetails").Text)
        End Using
    End Sub

    ''' <summary>The folder dialog is answered with a folder that holds only the other versions' marker, then with one that holds this version's.</summary>
    <Theory>
    <InlineData("DentrixG4", "odbc140.dll", "Ctree.Data.SqlClient.dll")>
    <InlineData("DentrixG5", "Ctree.Data.SqlClient.dll", "odbc140.dll")>
    Public Sub BrowsingTakesOnlyAFolderHoldingTheVersionsMarkerFile(ByVal pms As String, ByVal marker As String, ByVal otherMarker As String)
        SaveLocalOffice(Guid.NewGuid())
        Using boxes As New MessageBoxes(), window As New FMain
            window.Show()
            window.isregistered()
            Find(Of RadDropDownList)(window, "ddlPMS").SelectedValue = pms
            Dim pathBox As RadTextBox = Find(Of RadTextBox)(window, "txtPMSPath")
            ' The dialog is a non-public property of FMain, so it is reached by reflection and its
            ' SelectedPath is set before MessageBoxes answers it OK.
            Dim dialog As FolderBrowserDialog = CType(GetType(FMain).GetProperty("fbdPMSDataPath", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(window), FolderBrowserDialog)

            dialog.SelectedPath = FolderHolding(otherMarker)
            Find(Of RadButton)(window, "btnPMSPath").PerformClick()
            ' Single also proves that the rejection showed exactly one box.
            Assert.StartsWith("That does not appear to be a correct path for Dentrix.", boxes.Shown.Single())
            ' The rejected folder leaves the path box on the Dentrix folder that selecting the
            ' version put there.
            Assert.Equal(DentrixFolder, pathBox.Text)

            dialog.SelectedPath = FolderHolding(marker)
            Find(Of RadButton)(window, "btnPMSPath").PerformClick()
            Assert.Equal(dialog.SelectedPath, pathBox.Text)
            ' The accepted folder adds no box, so the list still holds just the one rejection.
            Assert.Single(boxes.Shown)
        End Using
    End Sub

    Private Function FolderHolding(ByVal marker As String) As String
        ' Each call makes its own GUID-named temp folder, so the two folders never share a marker.
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), Guid.NewGuid().ToString())).FullName
        ' The marker only needs to exist, so it is written empty.
        File.WriteAllText(Path.Combine(folder, marker), "")
        Return folder
    End Function

End Class
