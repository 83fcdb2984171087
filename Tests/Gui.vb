' Test helpers: raise a control's protected event method as Windows Forms does, and reset the
' program's registry key (MONO_REGISTRY_PATH points the machine registry at a scratch folder).
Friend Module Gui

    Public Const SettingsKey As String = "SOFTWARE\solmeza\uniKode for hindi"

    Public Sub Fire(ByVal Target As Control, ByVal EventMethod As String)
        GetType(Control).GetMethod(EventMethod, BindingFlags.NonPublic Or BindingFlags.Instance). _
            Invoke(Target, New Object() {EventArgs.Empty})
    End Sub

    Public Sub ResetSettings(Optional ByVal Method As String = Nothing, Optional ByVal Input As String = Nothing)
        Registry.LocalMachine.DeleteSubKeyTree(SettingsKey, False)
        If Method Is Nothing Then Return
        Registre.RegValue_Set(RegRoot.HKLM, SettingsKey, "Installation-2.1c", "True")
        Registre.RegValue_Set(RegRoot.HKLM, SettingsKey, "Method", Method)
        Registre.RegValue_Set(RegRoot.HKLM, SettingsKey, "Input", Input)
    End Sub

    Public Function StartedForm() As MainForm
        StartedForm = New MainForm
        StartedForm.Show()
        Application.DoEvents()
    End Function

End Module
