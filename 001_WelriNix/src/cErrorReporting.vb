''' <summary>
''' Records an error in the DentalPracticePro folder (errors.log) and notifies customer support of
''' it through the data service, for the office of the saved settings. Reporting never throws, so
''' a failure to record or to notify leaves the caller's own result as it was.
''' </summary>
Public Class cErrorReporting

    Public Sub ReportError(ByVal errorCode As Integer, ByVal location As String, ByVal message As String, ByVal stackTrace As String)
        Try
            Dim report As String = Now.ToString("yyyy-MM-dd HH:mm:ss") & " error " & errorCode & " in " & location & ": " & message & vbCrLf & stackTrace & vbCrLf
            IO.File.AppendAllText(IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData), "DentalPracticePro", "errors.log"), report)
            Dim ws As New briravan.ws.sCCService
            ws.PluginErrorEmail(New Setting().getOfficeGuid(), report)
        Catch ex As Exception
        End Try
    End Sub

End Class
