' Runs the setup window that registers an office license key and links the program to a practice
' management system before a background Windows service is started. Load reads the registration
' status from a shared Registration object, unlocks the system controls once the key is active,
' and fills the system list. The dropdown and the folder button choose a data path, and the update
' button tests a connection through the class that matches the chosen system. Only a test result
' equal to "True" stores the connection string, calls save and starts the service; a failure opens
' the error panel and clears the system and path in the settings. Closing checks the same settings
' and offers to keep the window open while any step is unfinished.
Imports WelriNix.briravan.ws
Imports Telerik.WinControls
Imports Microsoft.Win32
Imports System.ServiceProcess


Public Class FMain
    ''' <summary>
    ''' True until Load has bound the dropdown, so ddlPMS_SelectedIndexChanged ignores selection
    ''' changes made while loading instead of overwriting the stored system or opening dialogs. If
    ''' Load throws before the flag is cleared, it stays True and the dropdown handler keeps doing
    ''' nothing.
    ''' </summary>
    Private cbOnLoad As Boolean = True
    ''' <summary>
    ''' Set only through isregistered; FormClosing reads it to choose between the registration
    ''' prompt and the system connection prompts.
    ''' </summary>
    Private cbIsRegistered As Boolean = False


    ''' <summary>
    ''' One Registration instance is shared by every handler and handed to each system class and to
    ''' the advanced settings form, so all their reads and writes meet in the same object.
    ''' </summary>
    Dim setting As New Registration
    Public Sub New()
        InitializeComponent()
        ThemeResolutionService.ApplicationThemeName = "Office2010Black"
    End Sub

    ''' <summary>
    ''' Closing is cancelled only when the user answers Yes, which keeps the window open; No lets it
    ''' close. Registration is checked first, then the stored system, then the data path, so at most
    ''' one prompt appears.
    ''' </summary>
    Private Sub FMain_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If cbIsRegistered = False Then
            Dim msg = MessageBox.Show("You must register your Office License Key before your services can begin." & vbCrLf + vbCrLf + "Would you like to finish registration now?", "Registration Cancelled", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
            If msg = DialogResult.Yes Then
                e.Cancel = True
                Exit Sub
            End If
        Else
            If setting.getOfficeGuid() <> Nothing Then
                If setting.getPms() = "" Then

                    Dim msg = MessageBox.Show("Before your services can begin you must establish a connection with your Practice Management System." & vbCrLf + vbCrLf + "Would you like to do that now?", "Registration Cancelled", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If msg = DialogResult.Yes Then
                        e.Cancel = True
                        Exit Sub
                    End If
                ElseIf setting.getdataPath() = "" Then

                    Dim msg = MessageBox.Show("Before your services can begin you must establish a connection with your Practice Management System." & vbCrLf + vbCrLf + "Would you like to do that now?", "Registration Cancelled", MessageBoxButtons.YesNo, MessageBoxIcon.Question)
                    If msg = DialogResult.Yes Then
                        e.Cancel = True
                        Exit Sub
                    End If
                Else
                    'do nothing as form will close
                End If
            Else
                'do nothing as form will close
            End If

        End If


    End Sub

    Private Sub FMain_Load(sender As Object, e As EventArgs) Handles Me.Load


        Dim csetup As New cSetup
        Try
            Dim regStatus As String = setting.getRegistrationStatus()

            ' The status must equal "active" for key entry to lock and the system controls to
            ' open; any other value leaves the form unregistered.
            If regStatus = "active" Then

                isregistered()

            Else
                lblKeyStatus.Text = "Office Key Is UnRegistered"
                cbIsRegistered = False
            End If

            ' CheckDirectories and LoadSettings run for both outcomes, and cbOnLoad is cleared
            ' last so dropdown events raised while binding are ignored.
            csetup.CheckDirectories()
            LoadSettings()
            cbOnLoad = False
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    ''' <summary>
    ''' Locks key entry and opens the system controls and the advanced button. Load calls it for an
    ''' already active key, and the register button calls it on a "Success" reply.
    ''' </summary>
    Sub isregistered()
        lblKeyStatus.Text = "Office Key Is Registered"
        txtOfficeLicenseKey.Enabled = False
        btnRegisterKey.Enabled = False
        cbIsRegistered = True
        btnAdvanced.Enabled = True
        btnUpdatePMS.Enabled = True
        txtPMSPath.Enabled = True
        btnPMSPath.Enabled = True
        ddlPMS.Enabled = True
    End Sub

    Private Sub btnRegisterKey_Click(sender As Object, e As EventArgs) Handles btnRegisterKey.Click
        Try
            Dim csetup As New cSetup
            csetup.CheckDirectories()


            Dim sKey As String = txtOfficeLicenseKey.Text
            Dim officeLicenseKey As Guid = Nothing
            ' The text must parse as a Guid before anything is sent; for example "abc" is rejected
            ' here, while a dashed 36-character key passes. RegisterLicenseKey receives the raw
            ' text, not the parsed Guid.
            If Not Guid.TryParse(sKey, officeLicenseKey) Then
                MessageBox.Show("That doesn't appear to be a valid Office License Key." & vbCrLf + vbCrLf + "You should have received an email with your Office License Key." & vbCrLf + vbCrLf + "It's easiest to copy & paste the key from your email into the Office License Key area.", "Incorrect Office License Key")
                Exit Sub
            End If


            Dim response As String
            Me.Cursor = Cursors.WaitCursor

            ' The reply is a plain string matched exactly by the Select Case below; anything
            ' unlisted, including an empty reply, falls to the unknown error message.
            response = setting.RegisterLicenseKey(txtOfficeLicenseKey.Text)
            'returns: Success, Suspended, OfficeID not found, Already Active, Multiple Rows
            Me.Cursor = Cursors.Default
            Select Case response
                Case "Suspended"
                    MessageBox.Show("This account has been suspended. Please contact support to resolve.")
                Case "OfficeID not found"
                    MessageBox.Show("This Office License Key was not found in our system. You must enter the correct Office License Key (including dashes) as you received it." & vbCrLf & vbCrLf & "Tip: You can copy & paste your Office License Key from the registration email you received.")
                Case "Already Active"
                    MessageBox.Show("This Office License Key is already registered.")
                Case "Multiple Rows"
                    MessageBox.Show("Multiple Office's found. Please contact support to resolve.")
                Case "Success"
                    isregistered()
                    MessageBox.Show("Office License Key successfully registered!")
                Case Else
                    MessageBox.Show("Unknown error. Please contact support to resolve.")
            End Select


        Catch ex As Exception
            ' The cursor is restored here as well, because an exception from RegisterLicenseKey
            ' skips the reset that follows the call.
            Me.Cursor = Cursors.Default
            MessageBox.Show(ex.Message)

        End Try
    End Sub


    Private Sub btnUpdatePMS_Click(sender As Object, e As EventArgs) Handles btnUpdatePMS.Click
        Dim connStatus As String = ""
        Dim newConnString As String = ""
        Try
            ' Both checks read only the form controls. The typed path is not passed on, since each
            ' getDefaultDataPath call below receives an empty string.
            If ddlPMS.Text.Trim() = "" Then
                MessageBox.Show("You must select your Practice Management System")
                Exit Sub
            End If

            If txtPMSPath.Text = "" Then
                MessageBox.Show("You must enter your Dental System Path")
                Exit Sub
            End If




            Me.Cursor = Cursors.WaitCursor

            ' The G4 value has its own class for both the path lookup and the connection test.
            ' Every other value checks the path through a shared class first and only then picks a
            ' generation class for the test.
            Select Case ddlPMS.SelectedValue.ToString()
                Case "DentrixG4"
                    ' If the path lookup returns empty, nothing is stored and connStatus stays
                    ' empty, so the failure branch below shows the panel with no details and
                    ' clears the settings.
                    Dim PmsApp As New DentrixG4(setting)
                    If Not String.IsNullOrEmpty(PmsApp.getDefaultDataPath("")) Then
                        setting.setPms(ddlPMS.SelectedValue.ToString())
                        setting.setDataPath(PmsApp.getDefaultDataPath(""))
                        newConnString = PmsApp.getConnectionString()
                        connStatus = PmsApp.TestConnection(newConnString)
                        If connStatus <> "True" Then
                            connStatus = "A connection to your Dentrix G4 system cannot be established. Please check that the Dental System Path is correct and try again." & vbCrLf & vbCrLf & "The driver file we are looking for is odbc140.dll. This file is typically located with the Dentrix executables, for example C:\Program Files\Dentrix\ApptBook.exe." & vbCrLf & vbCrLf & "A notification has been sent to customer support about this error and will be contacting you shortly to help resolve this issue." & vbCrLf & vbCrLf & "Error Details:" & vbCrLf & connStatus
                        End If
                    End If
                Case Else
                    Dim PmsApp As New Dentrix(setting)

                    If String.IsNullOrEmpty(PmsApp.getDefaultDataPath("")) Then
                        connStatus = "The Dental System Path you entered does not appear to be correct. The Dental System Path will contain a file called 'Ctree.Data.SqlClient.dll' and we cannot find that file." & vbCrLf & vbCrLf & "In order for a database connection to be made the correct Dental System Path must be entered.  This file is typically located with the Dentrix executables, for example C:\Program Files\Dentrix\ApptBook.exe." & vbCrLf & vbCrLf
                        NoConnectionReset()
                    Else
                        setting.setPms(ddlPMS.SelectedValue.ToString())
                        setting.setDataPath(PmsApp.getDefaultDataPath(""))

                        ' Only the G5 value picks the G5 class. Every other value that reaches
                        ' here, for example the G6.2 entry, is tested with the G6 class.
                        If ddlPMS.SelectedValue.ToString() = "DentrixG5" Then
                            Dim dentrix5 As New DentrixG5(setting)

                            newConnString = dentrix5.getConnectionString()
                            connStatus = dentrix5.TestConnection(newConnString)
                        Else
                            Dim dentrix6 As New DentrixG6(setting)

                            newConnString = dentrix6.getConnectionString()
                            connStatus = dentrix6.TestConnection(newConnString)

                        End If
                    End If
            End Select
            ' The test result is compared with the literal "True". On success the connection
            ' string is stored and save is called, the only save in this form.
            If connStatus = "True" Then

                setting.setConnectionString(newConnString)

                setting.save()
                MessageBox.Show("Settings successfully updated!")
                HideConnectionErrorPanel()
                ' The service name must match the installed service exactly. It is started only
                ' from Stopped, and any other state is left alone. A service that does not report
                ' Running within 30 seconds, as the service manager allows, ends in the Catch.
                Using sc As New ServiceController("BRIRAVAN Data Service")
                    If sc.Status = ServiceProcess.ServiceControllerStatus.Stopped Then
                        sc.Start()
                        sc.WaitForStatus(ServiceProcess.ServiceControllerStatus.Running, TimeSpan.FromSeconds(30))
                    End If
                End Using
            Else
                ' The error panel receives the test message, and NoConnectionReset clears the
                ' system and path so FormClosing offers the connection prompt again.
                If Not connStatus = "True" Then
                    ShowConnectionErrorPanel(1, connStatus)
                    NoConnectionReset()

                End If

            End If
            Me.Cursor = Cursors.Default

        Catch ex As Exception
            ' Any exception in this handler ends here and is shown in the error panel, including
            ' one from starting the service after settings were already saved.
            Me.Cursor = Cursors.Default
            MsgBox("There was an error please review the error panel for more information.", MsgBoxStyle.Critical)
            ShowConnectionErrorPanel(1, ex.Message)

        End Try

    End Sub

    ''' <summary>
    ''' The window height switches between 298 and 400 so that the error panel is in view only while
    ''' it is shown.
    ''' </summary>
    Private Sub HideConnectionErrorPanel()
        Me.Height = 298
        pnlConnDetails.Visible = False


    End Sub

    ''' <summary>
    ''' Both handled PMS values write the same text. Any other value still resizes and shows the
    ''' panel but leaves the previous error text in place.
    ''' </summary>
    Private Sub ShowConnectionErrorPanel(PMS As Integer, ErrorMessage As String)
        Me.Height = 400
        pnlConnDetails.Visible = True
        Select Case PMS
            Case 0
                txtErrorDetails.Text = "Error: " & vbCrLf & ErrorMessage
            Case 1
                txtErrorDetails.Text = "Error: " & vbCrLf & ErrorMessage
        End Select
    End Sub

    ''' <summary>
    ''' Clears the system and path through the shared settings object without calling save.
    ''' </summary>
    Private Sub NoConnectionReset()
        setting.setPms("")
        setting.setDataPath("")
    End Sub

    ''' <summary>
    ''' The system list is bound before the key is shown, and the key box is filled only when
    ''' getOfficeGuid returns something other than Nothing.
    ''' </summary>
    Private Sub LoadSettings()
        LoadPMSystems()
        If setting.getOfficeGuid <> Nothing Then
            txtOfficeLicenseKey.Text = setting.getOfficeGuid().ToString
        End If


    End Sub

    Private Sub LoadPMSystems()
        ' The compatible systems are bound with Key as the value and Value as the display text, so
        ' SelectedValue carries the key strings the handlers match on. Selecting the stored system
        ' here happens while cbOnLoad is still True.
        Me.ddlPMS.DataSource = New BindingSource(setting.getCompatiblePms, Nothing)
        Me.ddlPMS.ValueMember = "Key"
        Me.ddlPMS.DisplayMember = "Value"
        Me.ddlPMS.SelectedValue = setting.getPms()
        txtPMSPath.Text = setting.getdataPath()

    End Sub

    Private Sub ddlPMS_SelectedIndexChanged(sender As Object, e As Telerik.WinControls.UI.Data.PositionChangedEventArgs) Handles ddlPMS.SelectedIndexChanged
        Try
            If cbOnLoad = True Then
                Exit Sub
            End If
            ' The choice goes into the settings at once, while any path found or picked below goes
            ' only into the text box.
            setting.setPms(ddlPMS.SelectedValue.ToString())
            Select Case ddlPMS.SelectedValue.ToString()
                ' An empty key clears the path box.
                Case ""
                    txtPMSPath.Text = ""
                Case "DentrixG4"
                    Dim PmsApp As New DentrixG4(setting)
                    Dim datapath As String = PmsApp.getDefaultDataPath("")
                    If datapath = "" Then
                        MessageBox.Show("We are unable to locate the default install location for Dentrix." & vbCrLf & vbCrLf & "Please use the Dental System Path locator to show us where Dentrix is located." & vbCrLf & vbCrLf & "The driver file we are looking for is odbc140.dll. This file is typically located with the Dentrix executables, for example C:\Program Files\Dentrix\ApptBook.exe.")
                        ' The dialog result is not checked, so after Cancel the box receives
                        ' whatever SelectedPath already holds.
                        fbdPMSDataPath.ShowDialog()
                        txtPMSPath.Text = fbdPMSDataPath.SelectedPath
                    Else
                        txtPMSPath.Text = datapath

                    End If

                Case Else
                    Dim PmsApp As New Dentrix(setting)
                    Dim datapath As String = PmsApp.getDefaultDataPath("")
                    If datapath = "" Then
                        MessageBox.Show("We are unable to locate the default install location for Dentrix." & vbCrLf & vbCrLf & "Please use the Dental System Path locator to show us where Dentrix is located." & vbCrLf & vbCrLf & "The driver file we are looking for is Ctree.Data.SqlClient.dll. This file is typically located with the Dentrix executables, for example C:\Program Files\Dentrix\ApptBook.exe.")
                        fbdPMSDataPath.ShowDialog()
                        txtPMSPath.Text = fbdPMSDataPath.SelectedPath
                    Else
                        txtPMSPath.Text = datapath
                    End If

            End Select
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnPMSPath_Click(sender As Object, e As EventArgs) Handles btnPMSPath.Click
        Try
            ' A system must be selected before the folder dialog opens; the dialog result is not
            ' checked here either.
            If ddlPMS.SelectedValue.ToString() = "" Then
                MessageBox.Show("Please select a Dental System")
                Exit Sub
            End If
            fbdPMSDataPath.ShowDialog()

            ' The picked folder is validated by passing it to getDefaultDataPath, and only a
            ' non-empty result stores it in the settings and the text box. Values other than the
            ' four listed do nothing after the dialog.
            Select Case ddlPMS.SelectedValue.ToString()
                Case "DentrixG4"
                    Dim PmsApp As New DentrixG4(setting)
                    If String.IsNullOrEmpty(PmsApp.getDefaultDataPath(fbdPMSDataPath.SelectedPath)) Then
                        MessageBox.Show("That does not appear to be a correct path for Dentrix." & vbCrLf & vbCrLf & "Please use the Dental System Path locator to show us where Dentrix is located." & vbCrLf & vbCrLf & "The driver file we are looking for is odbc140.dll. It's typically located with the Dentrix executables, for example C:\Program Files\Dentrix\ApptBook.exe.")
                    Else
                        setting.setDataPath(fbdPMSDataPath.SelectedPath)
                        txtPMSPath.Text = fbdPMSDataPath.SelectedPath
                    End If

                Case "DentrixG5", "DentrixG6", "DentrixG6.2"
                    Dim PmsApp As New Dentrix(setting)
                    If String.IsNullOrEmpty(PmsApp.getDefaultDataPath(fbdPMSDataPath.SelectedPath)) Then
                        MessageBox.Show("That does not appear to be a correct path for Dentrix." & vbCrLf & vbCrLf & "Please use the Dental System Path locator to show us where Dentrix is located." & vbCrLf & vbCrLf & "The driver file we are looking for is Ctree.Data.SqlClient.dll. It's typically located with the Dentrix executables, for example C:\Program Files\Dentrix\ApptBook.exe.")
                    Else
                        setting.setDataPath(fbdPMSDataPath.SelectedPath)
                        txtPMSPath.Text = fbdPMSDataPath.SelectedPath
                    End If

            End Select

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try

    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Try
            ' Close goes through FormClosing, which can cancel it.
            Me.Close()
        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub

    Private Sub btnAdvanced_Click(sender As Object, e As EventArgs) Handles btnAdvanced.Click
        ' The advanced form receives the same settings object, so its changes are visible here;
        ' isregistered is what enables this button.
        Dim frm As FAdvancedSettings = New FAdvancedSettings(setting)
        Try
            frm.ShowDialog()

        Catch ex As Exception
            MessageBox.Show(ex.Message)
        End Try
    End Sub
End Class
