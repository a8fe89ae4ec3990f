Imports System.IO
Imports WelriNix

''' <summary>Settings saved and read back: the local file and the office's remote "settings" file.</summary>
Public Class SettingsTests

    <Fact>
    Public Sub SavedSettingsAreReadBackByANewRegistration()
        ' Directories are created first, so that save has somewhere to write.
        Call New cSetup().CheckDirectories()
        SaveLocalOffice(Nothing)
        Dim office As Guid = Guid.NewGuid()
        Dim saved As New Setting
        ' setOfficeID returns True for a well-formed GUID string.
        Assert.True(saved.setOfficeID(office.ToString()))
        saved.setPms("DentrixG5")
        saved.setDataPath(DentrixFolder)
        saved.setConnectionString("DSN=c-treeACE ODBC Driver")
        ' save writes the local settings that a new Registration then reads back.
        saved.save()

        Dim read As New Registration
        Assert.Equal(office, read.getOfficeGuid())
        Assert.Equal("DentrixG5", read.getPms())
        Assert.Equal(saved.getdataPath(), read.getdataPath())
        Assert.Equal("DSN=c-treeACE ODBC Driver", read.getXmlSettingsLocal().Root.<connectionstring>.Value)
        ' The random office reads back as not registered.
        Assert.Equal("not registered", read.getRegistrationStatus())
    End Sub

    <Fact>
    Public Sub WithoutASettingsFileNoOfficeIsSetAndTheDataServiceIsNotCalled()
        SaveLocalOffice(Nothing)
        ' Service calls are counted before and after to show that Registration makes none without
        ' a settings file.
        Dim callsBefore As Integer = DataServiceCalls().Length
        Dim read As New Registration
        Assert.Equal(Guid.Empty, read.getOfficeGuid())
        ' The status is Nothing, not "not registered", because no lookup took place.
        Assert.Null(read.getRegistrationStatus())
        Assert.Equal("", read.getPms())
        Assert.Equal(callsBefore, DataServiceCalls().Length)
    End Sub

End Class
