Public Class cSetup

    '   Creates the DentalPracticePro folder and its core folder under the common application data
    'folder when they are missing, so that the settings can be saved there.

    Public Sub CheckDirectories()
        IO.Directory.CreateDirectory(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "DentalPracticePro", "core"))
    End Sub

End Class
