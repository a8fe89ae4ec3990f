' Lets a user check and restart a local Windows service, view the local settings XML, and edit
' seven per-weekday run times kept on a web service. On Load, LoadDPPSettings fetches the server
' XML for the office Guid captured in the constructor and fills the weekday pickers. ServiceStatus
' then labels the service button, and LoadCoreSettings fills the text box. Save is disabled last,
' so only a later picker change turns it on. Saving re-reads the server XML, overwrites just the
' weekday elements from the pickers, writes the result back and reloads, while the service actions
' block the UI thread for as long as their waits take.
Imports System.ServiceProcess
Imports Telerik.WinControls

''' <summary>
''' This form shows and restarts the local BRIRAVAN Data Service, shows the local settings read-only, and
''' edits the per-weekday run times stored on the server for this office.
''' </summary>
Public Class FAdvancedSettings

    Dim cbG4 As Boolean = False
    ''' <summary>
    ''' Key for both the server read in LoadDPPSettings and the write in SaveDPPSettings, so loading
    ''' and saving always address the same server file.
    ''' </summary>
    Dim guOfficeId As Guid
    ''' <summary>
    ''' Only LoadCoreSettings reads it; nothing in this form writes through it.
    ''' </summary>
    Dim currentSetting As Setting
    ' How long the service buttons wait for the service to reach a state, as the service manager
    ' waits for a service to start.
    Dim serviceTimeout As TimeSpan = TimeSpan.FromSeconds(30)
    ''' <summary>
    ''' newSetting is used at once, so passing Nothing throws a NullReferenceException before the
    ''' form exists.
    ''' </summary>
    Public Sub New(ByRef newSetting As Setting)

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        guOfficeId = newSetting.getOfficeGuid()
        currentSetting = newSetting
    End Sub

    Private Sub FAdvancedSettings_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        Try
            ' The order matters: filling the pickers raises each ValueChanged handler, which
            ' enables Save, so Save has to be disabled after this call, not before it.
            LoadDPPSettings()
            ServiceStatus()
            LoadCoreSettings()

            'Disable Save buttons unless something changes
            btnDPPSave.Enabled = False


        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

#Region "BRIRAVAN Service"
    ''' <summary>
    ''' Chooses the action from the live service state, not from the button caption. For example,
    ''' when Running it stops, waits up to 30 s for Stopped, starts, and waits up to 30 s again, so
    ''' one click can block the form for up to a minute.
    ''' </summary>
    Private Sub btnRestartService_Click(sender As System.Object, e As System.EventArgs) Handles btnRestartService.Click
        Try

            Dim YesNo As DialogResult
            YesNo = MessageBox.Show("Are you sure you want to restart the Data Extraction Service?", "", MessageBoxButtons.YesNo)

            ' Any answer other than Yes leaves the service untouched.
            If YesNo = DialogResult.Yes Then
                ' The cursor is reset on both the normal path and in the Catch, so an exception
                ' does not leave the wait cursor showing.
                Cursor = Cursors.WaitCursor

                ' Using disposes the controller's handle to the service manager even when a wait
                ' times out.
                Using scServices As New ServiceController("BRIRAVAN Data Service")

                    Select Case scServices.Status
                        Case ServiceProcess.ServiceControllerStatus.Stopped
                            ' Start the service if the current status is stopped.
                            scServices.Start()
                            ' Each wait gives up after serviceTimeout with a TimeoutException, shown by
                            ' the Catch, so a service that never reaches the state does not hang the form.
                            scServices.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, serviceTimeout)

                            ' ServiceStatus opens its own controller, so the label and caption
                            ' reflect a fresh query after the wait.
                            ServiceStatus()

                        Case ServiceProcess.ServiceControllerStatus.Running
                            scServices.Stop()
                            scServices.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, serviceTimeout)
                            scServices.Start()
                            scServices.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, serviceTimeout)

                            ServiceStatus()

                        ' A paused service is resumed with Continue rather than restarted.
                        Case ServiceProcess.ServiceControllerStatus.Paused
                            scServices.Continue()
                            scServices.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, serviceTimeout)

                            ServiceStatus()

                        ' Reached for the pending states; the same stop-then-start sequence as for
                        ' Running is tried, and any exception the service manager raises goes to
                        ' the Catch below.
                        Case Else
                            scServices.Stop()
                            scServices.WaitForStatus(ServiceProcess.ServiceControllerStatus.Stopped, serviceTimeout)
                            scServices.Start()
                            scServices.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, serviceTimeout)
                            ServiceStatus()
                    End Select
                End Using

                Cursor = Cursors.Default

            End If

        Catch ex As Exception
            Cursor = Cursors.Default
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the service state to the status label and the button caption. Every state except
    ''' Running gets "Start Service". When the service is not installed, reading Status throws
    ''' InvalidOperationException, which is shown here and leaves both texts unchanged.
    ''' </summary>
    Private Sub ServiceStatus()
        Using scServices As New ServiceController("BRIRAVAN Data Service")

            Try
                Select Case scServices.Status
                    Case ServiceProcess.ServiceControllerStatus.Stopped
                        lblServiceStatus.Text = "Status: Stopped"
                        btnRestartService.Text = "Start Service"
                    Case ServiceProcess.ServiceControllerStatus.Running
                        lblServiceStatus.Text = "Status: Running"
                        btnRestartService.Text = "ReStart Service"
                    Case ServiceProcess.ServiceControllerStatus.Paused
                        lblServiceStatus.Text = "Status: Paused"
                        btnRestartService.Text = "Start Service"
                    ' StartPending, StopPending, ContinuePending and PausePending all show as
                    ' "Pending".
                    Case Else
                        lblServiceStatus.Text = "Status: Pending"
                        btnRestartService.Text = "Start Service"
                End Select

            Catch ex As Exception
                MessageBox.Show(ex.Message)
            End Try
        End Using
    End Sub
#End Region

#Region "General"

    ''' <summary>
    ''' Shows the local settings XML as plain text; nothing in this form writes the text box back.
    ''' </summary>
    Private Sub LoadCoreSettings()
        txtCoreSettings.Text = currentSetting.getXmlSettingsLocal.ToString
    End Sub


    Private Sub btnClose_Click(sender As Object, e As System.EventArgs) Handles btnClose.Click
        Try
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub


#End Region

#Region "DPP Scheduler"

    ' Load the schedule
    Private Sub LoadDPPSettings()
        'Load from Server Settings   
        Try
            ' A new proxy is made on each load and each save, so no connection state is shared
            ' between them.
            Dim sc As New briravan.ws.sCCService
            ' The office Guid plus "CMSDEU" identifies the server file. An empty or missing file
            ' makes XElement.Parse throw, and the Catch shows the error, leaving every picker at its
            ' designer value.
            Dim xSettings As XElement = XElement.Parse(sc.GetZALREVEXPluginFileData(guOfficeId, "CMSDEU"))

            ' Descendants finds every nescore element at any depth, and Elements then yields the
            ' direct children of each one. A weekday that appears under two nescore elements is
            ' set twice, and the later one wins.
            Dim tvAppSettings As IEnumerable(Of XElement) = From settings In xSettings.Descendants("nescore") Select settings
            For Each element As XElement In tvAppSettings.Elements()

                ' The match is exact and case-sensitive on the local name with no namespace, so
                ' "Monday" or lastrundate fall through untouched.
                Select Case element.Name
                    Case "monday"

                        Dim strMonday As String = element.Value

                        ' Only an "HH:mm:ss" string is accepted. For example "00:05:00" becomes 0
                        ' h 5 m 0 s on today's date. The Substring pieces are converted to Integer
                        ' implicitly, so non-digits throw, stop the whole loop and are shown.
                        If strMonday.Length = 8 Then

                            Dim tsMonday As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day, strMonday.Substring(0, 2), strMonday.Substring(3, 2), strMonday.Substring(6, 2))
                            dtpMonday.Value = tsMonday
                        Else
                            ' Any other length, including an empty element or a value such as
                            ' "5:00:00", sets MinValue instead of keeping the previous picker
                            ' value.
                            dtpMonday.Value = DateTime.MinValue
                        End If

                    ' The remaining weekdays follow the same eight-character rule as monday.
                    Case "tuesday"
                        Dim strTuesday As String = element.Value

                        If strTuesday.Length = 8 Then
                            Dim tsTuesday As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day, strTuesday.Substring(0, 2), strTuesday.Substring(3, 2), strTuesday.Substring(6, 2))
                            dtpTuesday.Value = tsTuesday
                        Else
                            dtpTuesday.Value = DateTime.MinValue
                        End If

                    Case "wednesday"

                        Dim strWednesday As String = element.Value

                        If strWednesday.Length = 8 Then
                            Dim tsWednesday As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day, strWednesday.Substring(0, 2), strWednesday.Substring(3, 2), strWednesday.Substring(6, 2))
                            dtpWednesday.Value = tsWednesday
                        Else
                            dtpWednesday.Value = DateTime.MinValue
                        End If

                    Case "thursday"

                        Dim strThursday As String = element.Value

                        If strThursday.Length = 8 Then
                            Dim tsThursday As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day, strThursday.Substring(0, 2), strThursday.Substring(3, 2), strThursday.Substring(6, 2))
                            dtpThursday.Value = tsThursday
                        Else
                            dtpThursday.Value = DateTime.MinValue
                        End If

                    Case "friday"

                        Dim strFriday As String = element.Value

                        If strFriday.Length = 8 Then
                            Dim tsFriday As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day, strFriday.Substring(0, 2), strFriday.Substring(3, 2), strFriday.Substring(6, 2))
                            dtpFriday.Value = tsFriday
                        Else
                            dtpFriday.Value = DateTime.MinValue
                        End If

                    Case "saturday"

                        Dim strSaturday As String = element.Value

                        If strSaturday.Length = 8 Then
                            Dim tsSaturday As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day, strSaturday.Substring(0, 2), strSaturday.Substring(3, 2), strSaturday.Substring(6, 2))
                            dtpSaturday.Value = tsSaturday
                        Else
                            dtpSaturday.Value = DateTime.MinValue
                        End If

                    Case "sunday"

                        Dim strSunday As String = element.Value

                        If strSunday.Length = 8 Then
                            Dim tsSunday As DateTime = New DateTime(Date.Today.Year, Date.Today.Month, Date.Today.Day, strSunday.Substring(0, 2), strSunday.Substring(3, 2), strSunday.Substring(6, 2))
                            dtpSunday.Value = tsSunday
                        Else
                            dtpSunday.Value = DateTime.MinValue
                        End If

                End Select

            Next
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' The only place the Save button is toggled, used by the picker handlers, the save path and
    ''' nothing else except Load.
    ''' </summary>
    Private Sub EnableDPPSaveButton(ByVal EnableYN As Boolean)
        btnDPPSave.Enabled = EnableYN
    End Sub

    ''' <summary>
    ''' Every weekday handler does the same thing. They fire during LoadDPPSettings too, which is
    ''' why Load and the save path disable Save afterwards.
    ''' </summary>
    Private Sub dtpFriday_ValueChanged(sender As Object, e As EventArgs) Handles dtpFriday.ValueChanged
        Try
            EnableDPPSaveButton(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dtpMonday_ValueChanged(sender As Object, e As EventArgs) Handles dtpMonday.ValueChanged
        Try
            EnableDPPSaveButton(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dtpSaturday_ValueChanged(sender As Object, e As EventArgs) Handles dtpSaturday.ValueChanged
        Try
            EnableDPPSaveButton(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dtpSunday_ValueChanged(sender As Object, e As EventArgs) Handles dtpSunday.ValueChanged
        Try
            EnableDPPSaveButton(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dtpThursday_ValueChanged(sender As Object, e As EventArgs) Handles dtpThursday.ValueChanged
        Try
            EnableDPPSaveButton(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dtpTuesday_ValueChanged(sender As Object, e As EventArgs) Handles dtpTuesday.ValueChanged
        Try
            EnableDPPSaveButton(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub dtpWednesday_ValueChanged(sender As Object, e As EventArgs) Handles dtpWednesday.ValueChanged
        Try
            EnableDPPSaveButton(True)

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    'Save the schedule
    Private Sub btnDPPSave_Click(sender As Object, e As EventArgs) Handles btnDPPSave.Click
        Try
            ' Reloading after a successful save shows what the server now holds. Because the
            ' reload raises ValueChanged and turns Save on again, the button is disabled after it.
            If SaveDPPSettings() = True Then
                LoadDPPSettings()

                EnableDPPSaveButton(False)
            Else
                ' SaveDPPSettings turns every exception into False, so this message is all the
                ' user sees of a failed save.
                MessageBox.Show("There was a problem saving. Please try again.")
            End If
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Read-modify-write: the current server XML is fetched so that elements other than the
    ''' weekdays, such as the run-date entries and custom, keep their stored values. Returns True
    ''' only when the write call completes without an exception.
    ''' </summary>
    Private Function SaveDPPSettings() As Boolean
        Try
            'Save To Server Settings
            'Get settings from server and apply changes
            Dim sc As New briravan.ws.sCCService
            Dim xSettings As String = sc.GetZALREVEXPluginFileData(guOfficeId, "CMSDEU")
            Dim xToSave As XElement

            ' Nothing or an empty string uses the built-in template; a non-empty string that is
            ' not XML makes Parse throw, and the function returns False.
            If String.IsNullOrEmpty(xSettings) Then 'file not found so create a default one

                ' The template's weekday values are overwritten from the pickers by the loop below
                ' before anything is saved; only its other elements are stored as written here.
                xSettings = "<pluginsettings>
                              <nescore>
                                <lastrundate>7/1/2013</lastrundate>
                                <monday>00:05:00</monday>
                                <tuesday>00:05:00</tuesday>
                                <wednesday>00:05:00</wednesday>
                                <thursday>00:05:00</thursday>
                                <friday>00:05:00</friday>
                                <saturday>00:05:00</saturday>
                                <sunday>00:05:00</sunday>
                                <procslastrundate>7/1/2013</procslastrundate>
                                <claimslastrundate>7/1/2013</claimslastrundate>
                                <apptslastrundate>4/1/2013</apptslastrundate>
                              </nescore>
                              <custom></custom>
                            </pluginsettings>"

                xToSave = XElement.Parse(xSettings)

            Else
                xToSave = XElement.Parse(xSettings)
            End If


            Dim tvAppSettings As IEnumerable(Of XElement) = From settings In xToSave.Descendants("nescore") Select settings
            ' Same traversal as the load. Weekday elements missing from the server XML are not
            ' created, so a picker change for a missing day is not saved.
            For Each element As XElement In tvAppSettings.Elements()

                Select Case element.Name
                    Case "monday"

                        ' An empty picker text stores an empty element, which LoadDPPSettings
                        ' later reads back as MinValue.
                        If dtpMonday.Text <> "" Then
                            ' TimeOfDay is always under one day, so its string starts "hh:mm:ss"
                            ' and may carry a fraction. For example, 14:30:05.25 gives
                            ' "14:30:05.2500000", cut to "14:30:05", the exact eight-character
                            ' form LoadDPPSettings accepts.
                            element.Value = dtpMonday.Value.TimeOfDay.ToString.Substring(0, 8)
                        Else
                            element.Value = ""
                        End If

                    Case "tuesday"

                        If dtpTuesday.Text <> "" Then
                            element.Value = dtpTuesday.Value.TimeOfDay.ToString.Substring(0, 8)
                        Else
                            element.Value = ""
                        End If

                    Case "wednesday"

                        If dtpWednesday.Text <> "" Then
                            element.Value = dtpWednesday.Value.TimeOfDay.ToString.Substring(0, 8)
                        Else
                            element.Value = ""
                        End If


                    Case "thursday"

                        If dtpThursday.Text <> "" Then
                            element.Value = dtpThursday.Value.TimeOfDay.ToString.Substring(0, 8)
                        Else
                            element.Value = ""
                        End If

                    Case "friday"

                        If dtpFriday.Text <> "" Then
                            element.Value = dtpFriday.Value.TimeOfDay.ToString.Substring(0, 8)
                        Else
                            element.Value = ""
                        End If

                    Case "saturday"

                        If dtpSaturday.Text <> "" Then
                            element.Value = dtpSaturday.Value.TimeOfDay.ToString.Substring(0, 8)
                        Else
                            element.Value = ""
                        End If

                    Case "sunday"

                        If dtpSunday.Text <> "" Then
                            element.Value = dtpSunday.Value.TimeOfDay.ToString.Substring(0, 8)
                        Else
                            element.Value = ""
                        End If

                End Select

            Next

            ' The whole document is written back under the same office Guid and "CMSDEU" name that
            ' were read.
            sc.IUDEUPluginFileData(guOfficeId, "CMSDEU", xToSave.ToString)

            Return True 'success

        Catch ex As Exception
            Return False
        End Try

    End Function
#End Region

    ''' <summary>
    ''' Opens Explorer on a fixed subfolder of the all-users application data folder. Any failure,
    ''' such as Explorer not starting, is caught and ignored without a message.
    ''' </summary>
    Private Sub btnCommonData_Click(sender As Object, e As EventArgs) Handles btnCommonData.Click
        Try
            System.Diagnostics.Process.Start("explorer.exe", IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "DentalPracticePro"))
        Catch ex As Exception

        End Try
    End Sub


End Class
