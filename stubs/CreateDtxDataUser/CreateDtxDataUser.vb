' Stand-in for Dentrix's CreateDtxDataUser.exe, which creates the database user CMSYASP4 that Dentrix
' G5 and G6 admit over ODBC. WelriNix ships it in "External References" and runs it from the Dentrix
' folder (Dentrix.createUser); it creates that user in the stand-in Dentrix database, as the
' database's own account, when the user is missing.
Imports System.Data.Odbc

Module CreateDtxDataUser
    Sub Main()
        Using connection As New OdbcConnection("DSN=c-treeACE ODBC Driver")
            connection.Open()
            Dim exists As New OdbcCommand("SELECT COUNT(*) FROM pg_roles WHERE rolname = ?", connection)
            exists.Parameters.AddWithValue("rolname", "CMSYASP4")
            If CInt(exists.ExecuteScalar()) = 0 Then
                Call New OdbcCommand("CREATE ROLE ""CMSYASP4"" LOGIN", connection).ExecuteNonQuery()
            End If
        End Using
    End Sub
End Module
