Imports System.IO
Imports Telerik.WinControls.UI
Imports WelriNix

''' <summary>The setup window and Advanced Settings, through their own handlers.</summary>
Public Class FormTests

    ''' <summary>
    ''' The window is checked through its controls only. Find is given each control's name and type,
    ''' and the test sees no fields of FMain.
    ''' </summary>
    <Fact>
    Public Sub TheSetupWindowLoadsUnregisteredAndClosesOnNo()
        ' A freshly generated office GUID is saved locally, and the window is expected to report
        ' it as unregistered and keep the PMS controls locked.
        SaveLocalOffice(Guid.NewGuid())
        ' Shown collects each message text the form displays. This test expects exactly one, the
        ' registration prompt.
        Using boxes As New MessageBoxes("No")
            Dim window As New FMain
            window.Show()
            Assert.Equal("Office Key Is UnRegistered", Find(Of RadLabel)(window, "lblKeyStatus").Text)
            ' Each control name is passed as the assertion message, so a failure reports which
            ' control was still enabled.
            For Each name As String In {"ddlPMS", "txtPMSPath", "btnPMSPath", "btnUpdatePMS", "btnAdvanced"}
                Assert.False(Find(Of Control)(window, name).Enabled, name)
            Next
            ' The PMS list is filled with nine entries even while it is disabled.
            Assert.Equal(9, Find(Of RadDropDownList)(window, "ddlPMS").Items.Count)

            ' With the answer No, closing must end in disposal and not leave a hidden window.
            window.Close()
            Assert.True(window.IsDisposed)
            Assert.StartsWith("You must register your Office License Key", boxes.Shown.Single())
        End Using
    End Sub

    <Fact>
    Public Sub ARefusedLicenseKeyIsNotStored()
        ' With no office saved, registering a random key is refused, and the refusal text is
        ' returned rather than thrown.
        SaveLocalOffice(Nothing)
        Dim registration As New Registration
        Assert.Equal("OfficeID not found", registration.RegisterLicenseKey(Guid.NewGuid().ToString()))
        ' A refusal leaves the office GUID empty and writes no settings file.
        Assert.Equal(Guid.Empty, registration.getOfficeGuid())
        Assert.False(File.Exists(SettingsFile))
    End Sub

    <Fact>
    Public Sub AdvancedSettingsShowsTheServiceStatus()
        SaveLocalOffice(Nothing)
        ' A fresh form is built for each state, because the label and button text are set as the
        ' form loads.
        For Each status As String In {"Stopped", "Running"}
            File.WriteAllText(ServiceState, status)
            Using boxes As New MessageBoxes(), form As New FAdvancedSettings(New Setting)
                form.Show()
                Assert.Equal("Status: " & status, Find(Of RadLabel)(form, "lblServiceStatus").Text)
                ' The caption follows the state: Start for Stopped, ReStart for any other state.
                Assert.Equal(If(status = "Stopped", "Start Service", "ReStart Service"), Find(Of RadButton)(form, "btnRestartService").Text)
                Assert.Contains("<nessettings>", Find(Of RadTextBox)(form, "txtCoreSettings").Text)
            End Using
        Next
    End Sub

    <Fact>
    Public Sub TheServiceButtonStartsAStoppedServiceAndRestartsARunningOne()
        SaveLocalOffice(Nothing)
        File.WriteAllText(ServiceState, "Stopped")
        ' The answer Yes lets each confirmation go ahead, so every click acts on the service.
        Using boxes As New MessageBoxes("Yes"), form As New FAdvancedSettings(New Setting)
            form.Show()
            ' This office has no schedule on the server, which the form reports as it loads.
            boxes.Shown.Clear()
            Dim button As RadButton = Find(Of RadButton)(form, "btnRestartService")
            button.PerformClick()
            ' After the first click, both the state file and the form's label and caption show
            ' Running.
            Assert.Equal("Running", File.ReadAllText(ServiceState))
            Assert.Equal("Status: Running", Find(Of RadLabel)(form, "lblServiceStatus").Text)
            Assert.Equal("ReStart Service", button.Text)
            button.PerformClick()
            ' Starting a service that is still running fails, so no message beyond the two questions means it was stopped first.
            Assert.Equal(Enumerable.Repeat("Are you sure you want to restart the Data Extraction Service?", 2), boxes.Shown)
            Assert.Equal("Running", File.ReadAllText(ServiceState))

            ' A service that falls back to Stopped in startup ends the wait with a message. Were the
            ' wait unlimited, the service would be brought up after a minute, so the test fails, not hangs.
            File.WriteAllText(ServiceState, "Stopped" & vbLf & "Stopped")
            ' The timer fires once after 60000 ms because its period is Infinite. Disposing it at
            ' End Using cancels it if the click returns first.
            Using rescue As New Threading.Timer(Sub(state) File.WriteAllText(ServiceState, "Running"), Nothing, 60000, Threading.Timeout.Infinite)
                button.PerformClick()
            End Using
            ' Two earlier questions, plus this click's question and its failure message, make
            ' four.
            Assert.Equal(4, boxes.Shown.Count)
            Assert.Contains("did not reach Running", boxes.Shown.Last())
        End Using
    End Sub

    <Fact>
    Public Sub TheScheduleSavesAnEmptyDayAsEmptyAndLoadsItBack()
        Dim office As Guid = Guid.NewGuid()
        SaveLocalOffice(office)
        Using boxes As New MessageBoxes(), form As New FAdvancedSettings(New Setting)
            form.Show()
            ' A schedule that could not be loaded is reported: here the server has none yet.
            Assert.Single(boxes.Shown)
            ' The schedule page is selected before its pickers are edited.
            Find(Of RadPageView)(form, "rpvAdvancedSettings").SelectedPage = Find(Of RadPageViewPage)(form, "pvpDPP")
            ' DateTime.MinValue marks Monday as empty, and it must save as empty text.
            Find(Of RadDateTimePicker)(form, "dtpMonday").Value = DateTime.MinValue
            ' 14.5 hours past midnight is 14:30, which is the value checked in the saved XML.
            Find(Of RadDateTimePicker)(form, "dtpTuesday").Value = Date.Today.AddHours(14.5)
            Dim save As RadButton = Find(Of RadButton)(form, "btnDPPSave")
            Assert.True(save.Enabled)
            save.PerformClick()
            ' A successful save leaves the button disabled.
            Assert.False(save.Enabled)
        End Using

        ' The saved schedule is read straight from the web service under the "CMSDEU" name for
        ' this office.
        Dim schedule As XElement = XElement.Parse(New QuavaRel.briravan.ws.sCCService().GetZALREVEXPluginFileData(office, "CMSDEU"))
        Assert.Equal("", schedule.<nescore>.<monday>.Value)
        Assert.Equal("14:30:00", schedule.<nescore>.<tuesday>.Value)
        ' Sunday was left untouched and saves as midnight, unlike Monday's empty value.
        Assert.Equal("00:00:00", schedule.<nescore>.<sunday>.Value)
        Assert.Equal("7/1/2013", schedule.<nescore>.<lastrundate>.Value)

        ' A second form loads the saved schedule back, with Monday blank and Tuesday at 14:30.
        Using form As New FAdvancedSettings(New Setting)
            form.Show()
            Assert.Equal("", Find(Of RadDateTimePicker)(form, "dtpMonday").Text)
            Assert.Equal(New TimeSpan(14, 30, 0), Find(Of RadDateTimePicker)(form, "dtpTuesday").Value.TimeOfDay)
        End Using
    End Sub

End Class
