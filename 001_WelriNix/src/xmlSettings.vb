Imports System.Xml.Linq

''' <summary>
''' The settings documents of a Setting: the local one, core\settings.xml under the main folder,
''' holds the office ID and the connection string; the remote one, the office's plugin file
''' "settings" on the data service, holds the PMS and its data path.
''' </summary>
Public Class xmlSettings

    Private settings As Setting

    Public Sub New(ByVal newSettings As Setting)
        settings = newSettings
    End Sub

    Public Function getXmlTemplateLocal() As XDocument
        Return New XDocument(<nessettings>
                                 <officeid></officeid>
                                 <connectionstring></connectionstring>
                             </nessettings>)
    End Function

    Public Function getXmlTemplateRemote() As XDocument
        Return New XDocument(<pluginsettings>
                                 <pms>
                                     <name></name>
                                     <datapath></datapath>
                                 </pms>
                             </pluginsettings>)
    End Function

    ''' <summary>
    ''' Writes the local file, then, only when an office ID is set, the office's "settings" file
    ''' through the data service.
    ''' </summary>
    Public Sub save()
        Dim local As XDocument = getXmlTemplateLocal()
        local.Root.<officeid>.Value = settings.getOfficeGuid().ToString()
        local.Root.<connectionstring>.Value = settings.getConnectionString()
        local.Save(settings.getMainFolder() & "\core\settings.xml")

        If settings.getOfficeGuid() <> Nothing Then
            Dim remote As XDocument = getXmlTemplateRemote()
            remote.Root.<pms>.<name>.Value = settings.getPms()
            remote.Root.<pms>.<datapath>.Value = settings.getdataPath()
            Dim ws As New briravan.ws.sCCService
            ws.IUDEUPluginFileData(settings.getOfficeGuid(), "settings", remote.ToString())
        End If
    End Sub

End Class
