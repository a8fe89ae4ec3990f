Imports System.Runtime.InteropServices
Imports System.Text

''' <summary>
''' Dentrix G6.2 and later admit only a program that has registered with the Dentrix API of the
''' install (Dentrix.API.dll); the API then hands that program the ODBC connection string of the
''' Dentrix database.
''' </summary>
Public Class Connection

    <DllImport("Dentrix.API.dll", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function DentrixApiRegister(ByVal program As String) As Integer
    End Function

    <DllImport("Dentrix.API.dll", CharSet:=CharSet.Ansi, CallingConvention:=CallingConvention.Cdecl)>
    Private Shared Function DentrixApiGetConnectionString(ByVal buffer As StringBuilder, ByVal size As Integer) As Integer
    End Function

    '   Registers this program, by its name, with the Dentrix API.

    Public Sub Register()
        Dim status As Integer = DentrixApiRegister(GetType(Connection).Assembly.GetName().Name)
        If status <> 0 Then
            Throw New InvalidOperationException("The Dentrix API did not register this program (status " & status & ").")
        End If
    End Sub

    '       <Return>The ODBC connection string that the Dentrix API hands to a registered program</Return>

    Public Function GetConnectionString() As String
        Dim buffer As New StringBuilder(1024)
        Dim status As Integer = DentrixApiGetConnectionString(buffer, buffer.Capacity)
        If status <> 0 Then
            Throw New InvalidOperationException("The Dentrix API handed out no connection string (status " & status & ").")
        End If
        Return buffer.ToString()
    End Function

End Class
