' MainForm as the program starts it: first-start defaults, the settings it reads, the Setup
' dialog and how keys are delivered.
Public Class MainFormTests

    <Fact>
    Public Sub FirstStartWritesDefaultsAndOpensThankYouPageOnce()
        Dim Folder As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
        Dim Opened As String = Path.Combine(Folder, "opened.txt")
        Directory.CreateDirectory(Folder)
        File.WriteAllText(Path.Combine(Folder, "iexplore.exe"), "#!/bin/sh" & vbLf & "echo ""$*"" >> '" & Opened & "'" & vbLf)
        Diagnostics.Process.Start("chmod", "+x " & Path.Combine(Folder, "iexplore.exe")).WaitForExit()
        Dim OldPath As String = Environment.GetEnvironmentVariable("PATH")
        Environment.SetEnvironmentVariable("PATH", Folder & ":" & OldPath)
        Try
            ResetSettings()
            StartedForm().Dispose()
            Assert.Equal("True", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Installation-2.1c"))
            Assert.Equal("Send-It", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Method"))
            Assert.Equal("Click", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Input"))
            StartedForm().Dispose()
            Threading.Thread.Sleep(2000)
            Assert.Equal(New String() {"http://solmeza.example/hindi/thankyou_unikode_hindi.html"}, File.ReadAllLines(Opened))
        Finally
            Environment.SetEnvironmentVariable("PATH", OldPath)
        End Try
    End Sub

    <Fact>
    Public Sub ClipboardModePastesLettersButSendsNamedKeysAsKeystrokes()
        ResetSettings("Copy-Paste", "Click")
        Using Form As MainForm = StartedForm()
            Fire(Form.aKeyFrame.KeyButton1, "OnClick")
            Assert.Equal("क", Clipboard.GetText())
            Clipboard.SetDataObject("x")
            Fire(Form.uiLblButEnter, "OnClick")
            Assert.Equal("x", Clipboard.GetText())
        End Using
        ResetSettings("Send-It", "Click")
        Using Form As MainForm = StartedForm()
            Fire(Form.aKeyFrame.KeyButton1, "OnClick")
            Assert.Equal("x", Clipboard.GetText())
        End Using
    End Sub

    <Fact>
    Public Sub InputSettingChoosesClickOrHoverMode()
        ResetSettings("Send-It", "Click")
        Using Form As MainForm = StartedForm()
            Assert.False(Form.aKeyFrame.RollOverSensitive)
        End Using
        ResetSettings("Send-It", "RollOver")
        Using Form As MainForm = StartedForm()
            Assert.True(Form.aKeyFrame.RollOverSensitive)
        End Using
    End Sub

    ''' <summary>
    ''' Answers the modal Setup dialog from a timer that ticks inside its message loop.
    ''' </summary>
    Private Sub AnswerSetup(ByVal Form As MainForm, ByVal Answer As Action(Of Setup))
        Using Ticker As New Timer
            Ticker.Interval = 100
            AddHandler Ticker.Tick, Sub()
                                        For Each Open As Form In Application.OpenForms
                                            If TypeOf Open Is Setup AndAlso Open.Visible Then
                                                Ticker.Stop()
                                                Answer(DirectCast(Open, Setup))
                                                Exit For
                                            End If
                                        Next
                                    End Sub
            Ticker.Start()
            Fire(Form.uiLblSetup, "OnClick")
        End Using
    End Sub

    <Fact>
    Public Sub SetupShowsCurrentChoiceAndAppliesOnlyWhatIsConfirmed()
        ResetSettings("Send-It", "Click")
        Using Form As MainForm = StartedForm()
            Dim ShownSendIt, ShownClick As Boolean
            AnswerSetup(Form, Sub(Dialog)
                                  ShownSendIt = Dialog.uiRadSendIt.Checked
                                  ShownClick = Dialog.uiRadClick.Checked
                                  Dialog.uiRadCopyPaste.Checked = True
                                  Dialog.uiRadRollOver.Checked = True
                                  Dialog.uiBtnOK.PerformClick()
                              End Sub)
            Assert.True(ShownSendIt And ShownClick)
            Assert.True(Form.aKeyFrame.RollOverSensitive)
            Assert.Equal("Copy-Paste", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Method"))
            AnswerSetup(Form, Sub(Dialog)
                                  Dialog.uiRadClick.Checked = True
                                  Dialog.uiBtnCancel.PerformClick()
                              End Sub)
            Assert.True(Form.aKeyFrame.RollOverSensitive)
            Assert.Equal("RollOver", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Input"))
        End Using
    End Sub

End Class
