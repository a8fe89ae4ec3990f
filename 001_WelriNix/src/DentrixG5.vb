''' <summary>
''' Builds a c-tree ODBC connection string for the CMSYASP4 user, after createUser runs, pointing at
''' the registry-resolved server host on port 6597.
''' </summary>
Public Class DentrixG5: Inherits Dentrix

    '       The function returns the connection string G5

    Public Sub New(ByVal newSettings As Setting)
        MyBase.New(newSettings)
    End Sub

    Public Function getConnectionString() As String
        createUser()
        Return "UID=CMSYASP4;PWD=<password>;Database=DentrixSQL;host=" & GetServerMachine() & ";DSN=c-treeACE ODBC Driver;port=6597"
    End Function


End Class
