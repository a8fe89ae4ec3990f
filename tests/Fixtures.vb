Imports System.IO
Imports System.Reflection

''' <summary>
''' What the tests share: the folders that ./run sets up, the saved settings and the data service
''' stand-in's record of calls.
''' </summary>
Friend Module Fixtures

    Public ReadOnly MainFolder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "DentalPracticePro")
    Public ReadOnly SettingsFile As String = Path.Combine(MainFolder, "core", "settings.xml")
    Public ReadOnly DentrixFolder As String = Environment.GetEnvironmentVariable("DENTRIX")
    Public ReadOnly ServiceState As String = Path.Combine(Environment.GetEnvironmentVariable("SERVICE_STATES"), "BRIRAVAN Data Service")

    ''' <summary>The saved settings hold this office, or none; the remote files stay as they are.</summary>
    Public Sub SaveLocalOffice(ByVal office As Guid?)
        Directory.CreateDirectory(Path.GetDirectoryName(SettingsFile))
        File.Delete(SettingsFile)
        If office.HasValue Then
            Dim xml As New XDocument(<nessettings><officeid><%= office.Value %></officeid></nessettings>)
            xml.Save(SettingsFile)
        End If
    End Sub

    Public Function DataServiceCalls() As String()
        Dim log As String = Path.Combine(Environment.GetEnvironmentVariable("DATASERVICE_STORE"), "calls.log")
        Return If(File.Exists(log), File.ReadAllLines(log), New String() {})
    End Function

    ''' <summary>The stand-in Dentrix database without the user CMSYASP4, as ./run leaves it.</summary>
    Public Sub DropDentrixUser()
        Using database As New Data.Odbc.OdbcConnection("DSN=c-treeACE ODBC Driver")
            database.Open()
            Call New Data.Odbc.OdbcCommand("DROP ROLE IF EXISTS ""CMSYASP4""", database).ExecuteNonQuery()
        End Using
    End Sub

    Public Function Find(Of T As Control)(ByVal form As Form, ByVal name As String) As T
        Return CType(form.Controls.Find(name, True).Single(), T)
    End Function

End Module

''' <summary>
''' Answers every message box that the code under test shows while it lives: keeps its text and
''' clicks the button with the given caption. A folder dialog is answered OK, with the folder that
''' the test set as its SelectedPath.
''' </summary>
Friend Class MessageBoxes
    Implements IDisposable

    Public ReadOnly Shown As New List(Of String)
    Private WithEvents timer As New Timer With {.Interval = 100}
    Private ReadOnly answer As String

    Public Sub New(Optional ByVal answer As String = "OK")
        Me.answer = answer
        timer.Start()
    End Sub

    Private Sub Tick(sender As Object, e As EventArgs) Handles timer.Tick
        For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "MessageBoxForm").ToList()
            Shown.Add(CStr(box.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(box)))
            box.Controls.OfType(Of Button)().First(Function(b) b.Text = answer OrElse b.Text = "OK").PerformClick()
        Next
        For Each dialog As Form In Application.OpenForms.Cast(Of Form)().Where(Function(f) f.GetType().Name = "DialogForm").ToList()
            dialog.Controls.OfType(Of Button)().First(Function(b) b.Text = "OK").PerformClick()
        Next
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        timer.Dispose()
    End Sub

End Class
