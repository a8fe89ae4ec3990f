Imports Microsoft.Win32
Imports System.IO
Imports System.Net

''' <summary>
''' Unlike the base class, locates the data folder by odbc140.dll and connects through an ODBC
''' driver it registers itself rather than through a created database user.
''' </summary>
Public Class DentrixG4: Inherits Dentrix

    '   Set settings
     
    Public Sub New(ByVal newSettings As Setting)
        MyBase.New(newSettings)
    End Sub


    '   This function downloads the NESG4 ODBC.dll file to the data folder if it is missing and registers it as an ODBC driver.
     
    '       <Parameters>
    '       <param name = " dataPath"> This is the path where the NESG4 ODBC.dll is copy to.</param>
    '       </Parameters>

    Private Sub CopyG4Driver(ByVal DataPath As String)
        Dim webClient As New WebClient()

        ' Strips one trailing backslash so the later DataPath & "\NESG4 ODBC.dll" joins give a
        ' single separator, e.g. C:\Dentrix\ becomes C:\Dentrix.
        If DataPath.EndsWith("\") Then
            DataPath = DataPath.Remove(DataPath.Length - 1, 1)
        End If


        ' On 64-bit Windows the driver is registered under Wow6432Node, the registry view 32-bit
        ' ODBC clients read; the other branch repeats the same steps under the plain ODBCINST.INI
        ' key.
        If Environment.Is64BitOperatingSystem Then
            ' If the folder does not exist nothing is downloaded or registered and no error is
            ' raised.
            If Directory.Exists(DataPath) Then
                ' An existing DLL is kept as is; the download runs only when the file is absent,
                ' and any network or write failure propagates to the caller.
                If Not File.Exists(DataPath & "\NESG4 ODBC.dll") Then
                    webClient.DownloadFile("https://downloads.example/utilities/NESG4 ODBC.dll", DataPath & "\NESG4 ODBC.dll")
                End If

                ' Writing under HKEY_LOCAL_MACHINE needs administrative rights; the subkey has to
                ' exist before the next block opens it to set values.
                Using regkey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\ODBC\ODBCINST.INI", True)
                    regkey.CreateSubKey("NESG4 ODBC")
                End Using

                Using regkey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\ODBC\ODBCINST.INI\NESG4 ODBC", True)
                    ' With DWord kind the string "00000000" is converted to the number zero.
                    regkey.SetValue("UsageCount", "00000000", RegistryValueKind.DWord)
                    regkey.SetValue("Setup", DataPath & "\NESG4 ODBC.dll", RegistryValueKind.String)
                    regkey.SetValue("Driver", DataPath & "\NESG4 ODBC.dll", RegistryValueKind.String)
                End Using

                ' Listing the name under ODBC Drivers as Installed lets the connection string
                ' refer to it as Driver={NESG4 ODBC}.
                Using regkey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\Wow6432Node\ODBC\ODBCINST.INI\ODBC Drivers", True)
                    regkey.SetValue("NESG4 ODBC", "Installed", RegistryValueKind.String)
                End Using

            End If
        Else
            If Directory.Exists(DataPath) Then
                If Not File.Exists(DataPath & "\NESG4 ODBC.dll") Then
                    webClient.DownloadFile("https://downloads.example/utilities/NESG4 ODBC.dll", DataPath & "\NESG4 ODBC.dll")
                End If

                Using regkey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBCINST.INI", True)
                    regkey.CreateSubKey("NESG4 ODBC")
                End Using

                Using regkey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBCINST.INI\NESG4 ODBC", True)
                    regkey.SetValue("UsageCount", "00000000", RegistryValueKind.DWord)
                    regkey.SetValue("Setup", DataPath & "\NESG4 ODBC.dll", RegistryValueKind.String)
                    regkey.SetValue("Driver", DataPath & "\NESG4 ODBC.dll", RegistryValueKind.String)
                End Using

                Using regkey As RegistryKey = My.Computer.Registry.LocalMachine.OpenSubKey("SOFTWARE\ODBC\ODBCINST.INI\ODBC Drivers", True)
                    regkey.SetValue("NESG4 ODBC", "Installed", RegistryValueKind.String)
                End Using


            End If

        End If
    End Sub

    '   The the connection string for G4
    '       <Return>The function return the G4 connection string</Return>


    Public Function getConnectionString() As String
        ' Runs the driver install on every call, so the settings data path should already be set,
        ' e.g. by getDefaultDataPath; download or registry exceptions reach the caller.
        CopyG4Driver(settings.getdataPath)
        Return "Driver={NESG4 ODBC};DBQ=."
    End Function


    '   This function try to find the data on the HKEY_CURRENT_USER or HKEY_LOCAL_MACHINE

    '       <Parameters>
    '       <param name="location"> The location where the data is going to be looking for.</param>
    '       </Parameters>

    Public Shadows Function getDefaultDataPath(Optional ByVal location As String = "") As String
        ' Shadows rather than overrides, so a call through a Dentrix-typed reference runs the base
        ' search for Ctree.Data.SqlClient.dll instead of this one.
        Dim path As String

        Dim found As Boolean = False
        If Not String.IsNullOrEmpty(location) Then
            path = location.Trim
        Else

            path = GetEXEPath()
        End If

        ' Both joins are tried because the path may or may not end in a backslash; C:\Dentrix
        ' checks C:\Dentrix\odbc140.dll first.
        If path <> "" Then
            If File.Exists(path & "\odbc140.dll") Then
                found = True
            ElseIf File.Exists(path & "odbc140.dll") Then
                found = True
            End If
        End If

        ' The fixed install folders are tried only when no location was given; an explicit
        ' location lacking the DLL yields an empty string.
        If Not found And String.IsNullOrEmpty(location) Then
            If Environment.Is64BitOperatingSystem Then
                path = "C:\Program Files (x86)\Dentrix\"
                If File.Exists(path & "odbc140.dll") Then
                    found = True
                End If
            Else
                path = "C:\Program Files\Dentrix\"
                If File.Exists(path & "odbc140.dll") Then
                    found = True
                End If
            End If

        End If

        ' Only a found path is stored in settings; on failure the earlier data path stays
        ' unchanged.
        If (found) Then
            settings.setDataPath(path)
            Return path
        Else
            Return ""
        End If

    End Function


End Class
