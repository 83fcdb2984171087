' Test helpers: raise a control's protected event method as Windows Forms does, and reset the
' program's registry key (MONO_REGISTRY_PATH points the machine registry at a scratch folder).
Friend Module Gui

    Public Const SettingsKey As String = "SOFTWARE\solmeza\uniKode for hindi"

    Public Sub Fire(ByVal Target As Control, ByVal EventMethod As String, Optional ByVal Args As Object = Nothing)
        Target.GetType().GetMethod(EventMethod, BindingFlags.NonPublic Or BindingFlags.Instance). _
            Invoke(Target, New Object() {If(Args, EventArgs.Empty)})
    End Sub

    ''' <summary>
    ''' Runs Work with a scratch iexplore.exe first on PATH and returns the addresses it was given.
    ''' </summary>
    Public Function OpenedAddresses(ByVal Work As Action) As String()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim Opened As String = Path.Combine(Folder, "opened.txt")
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "iexplore.exe"), "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & Opened & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(Folder, "iexplore.exe")).WaitForExit()
        Dim OldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & OldPath)
        Try
            Work()
            Threading.Thread.Sleep(2000)
            Return File.ReadAllLines(Opened)
        Finally
            Environment.SetEnvironmentVariable("PATH", OldPath)
        End Try
    End Function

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
