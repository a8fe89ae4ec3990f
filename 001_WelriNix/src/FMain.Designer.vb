<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FMain
    Inherits Telerik.WinControls.UI.RadForm

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents ddlPMS As Telerik.WinControls.UI.RadDropDownList
    Friend WithEvents btnUpdatePMS As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtOfficeLicenseKey As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents RadLabel2 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents RadLabel3 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnClose As Telerik.WinControls.UI.RadButton
    Friend WithEvents txtPMSPath As Telerik.WinControls.UI.RadTextBox
    Friend WithEvents dtnPMSPath As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadLabel4 As Telerik.WinControls.UI.RadLabel
    Friend WithEvents btnRegisterKey As Telerik.WinControls.UI.RadButton
    Friend WithEvents RadGroupBox1 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents fbdPMSDataPath As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents RadGroupBox2 As Telerik.WinControls.UI.RadGroupBox
    Friend WithEvents Office2010BlackTheme1 As Telerik.WinControls.Themes.Office2010BlackTheme
    Friend WithEvents btnAdvanced As Telerik.WinControls.UI.RadButton
    Friend WithEvents pnlConnDetails As Telerik.WinControls.UI.RadPanel
    Friend WithEvents lblKeyStatus As Telerik.WinControls.UI.RadLabel
    Friend WithEvents txtErrorDetails As Telerik.WinControls.UI.RadTextBox

End Class
