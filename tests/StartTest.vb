''' <summary>
''' Runs the generated application entry point, closes the first open form once the message loop
''' goes idle, then checks that form's type and that settings were saved exactly once.
''' </summary>
Public Class StartTest
    <Fact>
    Public Sub StartShowsForm1AndSavesSettingsOnExit()
        Dim saves = 0, shown As Form = Nothing
        AddHandler Global.My.Settings.SettingsSaving, Sub() saves += 1
        AddHandler Application.Idle, Sub()
                                         ' Idle fires repeatedly, so the null check makes the form
                                         ' get captured and closed only once.
                                         If shown Is Nothing Then shown = Application.OpenForms(0) : shown.Close()
                                     End Sub
        Global.My.MyApplication.Main({})
        Assert.IsType(Of Global.Form1)(shown)
        Assert.Equal(1, saves)
    End Sub
End Class
