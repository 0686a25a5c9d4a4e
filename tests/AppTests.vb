''' <summary>
''' Runs the application, closes its window, and expects settings to be saved.
''' </summary>
Public Class AppTests
    <Xunit.Fact>
    Public Sub ClosingTheMainWindowSavesTheSettings()
        Dim saved = False
        AddHandler My.Settings.SettingsSaving, Sub(s, e) saved = True
        ' Closes the form once idle, so Run returns.
        AddHandler Application.Idle, Sub(s, e) If Application.OpenForms.Count > 0 Then Application.OpenForms(0).Close()
        My.Application.Run(New String() {})
        Xunit.Assert.True(saved)
    End Sub
End Class
