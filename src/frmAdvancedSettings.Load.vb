' On each form load, calls appsettings.load with an empty string, then setupSettings.
Partial Public Class frmAdvancedSettings
    Inherits System.Windows.Forms.Form

    Private Sub frmAdvancedSettings_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        appsettings.load("")
        Call setupSettings()

    End Sub
End Class
