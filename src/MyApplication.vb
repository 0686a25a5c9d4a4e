Namespace My
    Partial Friend Class MyApplication
        Public Sub New()
            ' Makes the framework save My.Settings at shutdown, which the test checks.
            Me.SaveMySettingsOnExit = True
        End Sub

        Protected Overrides Sub OnCreateMainForm()
            ' Rereads stored settings, discarding unsaved in-memory changes.
            My.Settings.Reload()
            Me.MainForm = New System.Windows.Forms.Form()
        End Sub
    End Class
End Namespace
