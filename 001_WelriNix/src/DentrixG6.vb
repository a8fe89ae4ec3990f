''' <summary>
''' Returns a connection string: when the configured PMS name equals DentrixG6 ignoring case, it
''' creates the data user and builds the same c-tree ODBC string as DentrixG5; otherwise it calls
''' Register on a new Connection and returns that object's GetConnectionString result.
''' </summary>
Public Class DentrixG6: Inherits Dentrix

    Public Sub New(ByVal newSettings As Setting)
        MyBase.New(newSettings)
    End Sub

    '       <summary> This method return the connection string for Dentrix G6</summary>

    Public Function getConnectionString() As String
        If settings.getPms.ToUpper = "DentrixG6".ToUpper Then
            createUser()
            Return "UID=CMSYASP4;PWD=<password>;Database=DentrixSQL;host=" & GetServerMachine() & ";DSN=c-treeACE ODBC Driver;port=6597"
        Else
            Dim connection As New Connection()
            connection.Register()
            Return connection.GetConnectionString()
        End If


    End Function
End Class
