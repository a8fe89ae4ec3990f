Imports Microsoft.Win32 'To access to system registry
Imports System.Data.Odbc 'Used for c-tree
Imports System.IO
Imports System.Runtime.InteropServices


Public Class Dentrix

    Protected settings As Setting
    Protected connectionString As String

    Public Sub New(ByVal newSettings As Setting)
        setSettings(newSettings)
    End Sub

    Public Sub setSettings(ByVal newSettings As Setting)
        settings = newSettings
    End Sub

    '       <summary>Creates the database user CMSYASP4 by running CreateDtxDataUser.exe</summary>

    Protected Sub createUser()
        If File.Exists(settings.getdataPath & "CreateDtxDataUser.exe") Then

            File.Delete(settings.getdataPath & "CreateDtxDataUser.exe")
        End If
        File.Copy(settings.getInstallPath & "External References\CreateDtxDataUser.exe", settings.getdataPath & "CreateDtxDataUser.exe", True)
        ShellandWait()
    End Sub


    '   This class check to see if the settings is store in 
    'HKEY_CURRENT_USER or HKEY_LOCAL_MACHINE


    '   This function will try to find the path to the data on HKEY_CURRENT_USER or on HKEY_LOCAL_MACHINE.
    '       
    '       <Parameter>
    '       <param name=" location">The location where the data is going to be looking for.</param>
    '       </Parameter>

    Public Function getDefaultDataPath(Optional ByVal location As String = "") As String
        Dim path As String

        Dim found As Boolean = False
        If Not String.IsNullOrEmpty(location) Then
            path = location.Trim
        Else

            path = GetEXEPath()
        End If

        If path <> "" Then
            If File.Exists(path & "\Ctree.Data.SqlClient.dll") Then
                found = True
            ElseIf File.Exists(path & "Ctree.Data.SqlClient.dll") Then
                found = True
            End If
        End If

        If Not found And String.IsNullOrEmpty(location) Then
            If Environment.Is64BitOperatingSystem Then
                path = "C:\Program Files (x86)\Dentrix\"
                If File.Exists(path & "Ctree.Data.SqlClient.dll") Then
                    found = True
                End If
            Else
                path = "C:\Program Files\Dentrix\"
                If File.Exists(path & "Ctree.Data.SqlClient.dll") Then
                    found = True
                End If
            End If

        End If

        If (found) Then
            settings.setDataPath(path)
            Return path
        Else
            Return ""
        End If

    End Function


    Protected Friend Function GetEXEPath() As String
        Dim sSubKey As String

        Dim Value As Object

        sSubKey = "\Software\Dentrix Dental Systems, Inc.\Dentrix\General"

        Value = Registry.GetValue(Registry.CurrentUser.ToString + sSubKey, "EXEPATH", "")

        If Value Is Nothing OrElse Value.Equals("") Then
            Value = Registry.GetValue(Registry.LocalMachine.ToString + sSubKey, "EXEPATH", "")
            If Value Is Nothing OrElse Value.Equals("") Then
                Value = ""

            End If
        End If



        Return Value.ToString
    End Function


    Protected Shared Function GetServerMachine() As String
        Dim sSubKey As String

        Dim Value As Object


        sSubKey = "\Software\Dentrix Dental Systems, Inc.\Dentrix\General"

        Value = Registry.GetValue(Registry.CurrentUser.ToString + sSubKey, "ServerMachineName", "")

        If Value Is Nothing OrElse Value.Equals("") Then
            Value = Registry.GetValue(Registry.LocalMachine.ToString + sSubKey, "ServerMachineName", "localhost")
            If Value Is Nothing OrElse Value.Equals("") Then
                Value = "localhost"

            End If
        End If

        Return Value.ToString
    End Function


    '   This function test the Connection String using OdbcConnection

    '       <Parameter>
    '       <param> Connection String which is going to be tested</param>
    '       <Return> If the Connection string works it return "True". Otherwise, it return an error message </Return>
    '       </Parameter>


    Public Function TestConnection(ByVal ConnString As String) As String
        Try
            Dim connection As New OdbcConnection()
            connection.ConnectionString = ConnString
            connection.Open()
            connection.Close()
            Return "True"
        Catch ex As Exception
            Dim reportError As New cErrorReporting()
            Call reportError.ReportError(4, "TestConnection: PMSHEre", ex.Message, ex.StackTrace)
            Return ex.Message
        End Try
    End Function

    Public Sub ShellandWait()
        Dim ProcessPath As String = settings.getdataPath & "CreateDtxDataUser.exe"
        Try
            Dim MyProcess As New System.Diagnostics.Process
            MyProcess.StartInfo.FileName = ProcessPath
            MyProcess.StartInfo.WindowStyle = ProcessWindowStyle.Normal
            MyProcess.StartInfo.Arguments = "<access-key>"
            MyProcess.Start()
            MyProcess.WaitForExit()
            MyProcess.Close()
        Catch ex As Exception
            MessageBox.Show("Could not start process " + ProcessPath, "Error")
        End Try
    End Sub
End Class
