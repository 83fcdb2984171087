' MainForm as the program starts it: first-start defaults, the settings it reads, the Setup
' dialog, how keys are delivered, the link labels, the foreground hand-back and dragging.
Public Class MainFormTests

    <Fact>
    Public Sub FirstStartWritesDefaultsAndOpensThankYouPageOnce()
        ' Both starts run with the one scratch browser on PATH, so the single expected address
        ' shows that the second start, finding the flag, does not open the page again.
        Assert.Equal(New String() {"http://solmeza.example/hindi/thankyou_unikode_hindi.html"}, OpenedAddresses(
            Sub()
                ' Without a Method only the key is deleted, so the form starts as on a fresh
                ' install.
                ResetSettings()
                ' Shows the form and pumps its pending messages before disposing it, so its
                ' start-up work has run.
                StartedForm().Dispose()
                Assert.Equal("True", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Installation-2.1c"))
                Assert.Equal("Send-It", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Method"))
                Assert.Equal("Click", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Input"))
                StartedForm().Dispose()
            End Sub))
    End Sub

    <Fact>
    Public Sub LinkLabelsOpenTheirPages()
        ResetSettings("Send-It", "Click")
        Using Form As MainForm = StartedForm()
            Assert.Equal(New String() {"http://solmeza.example/india/index.html",
                                       "http://solmeza.example/india/india_tv.html",
                                       "http://solmeza.example/india/india_radio.html"}, OpenedAddresses(
                Sub()
                    ' The labels are clicked in the order of the expected list. The half-second
                    ' pause gives each launch time to append its line before the next one, which
                    ' keeps that order.
                    For Each Link As LinkLabel In {Form.uiLblVersion, Form.uiLinkLabel_TV, Form.uiLinkLabel_Radio}
                        Fire(Link, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(Link.Links(0)))
                        Threading.Thread.Sleep(500)
                    Next
                End Sub))
        End Using
    End Sub

    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Int32) As Int32
    Private Declare Function GetForegroundWindow Lib "user32" () As Int32

    <Fact>
    Public Sub ActivationHandsForegroundBackToTheLastOtherWindow()
        ResetSettings("Send-It", "Click")
        Using Form As MainForm = StartedForm()
            Dim Move As New MouseEventArgs(MouseButtons.None, 0, 1, 1, 0)
            ' While another window holds the foreground, the first move lets the form note that
            ' window. The second move, with the form itself in front, must not replace it, and
            ' activation must then give the foreground back.
            SetForegroundWindow(4242)
            Fire(Form, "OnMouseMove", Move)
            SetForegroundWindow(Form.Handle.ToInt32)
            Fire(Form, "OnMouseMove", Move)
            Fire(Form, "OnActivated")
            Assert.Equal(4242, GetForegroundWindow())
        End Using
    End Sub

    <Fact>
    Public Sub DraggingMovesTheFormToTheProposedCorner()
        ResetSettings("Send-It", "Click")
        Using Form As MainForm = StartedForm()
            Dim Proposed As IntPtr = Marshal.AllocHGlobal(16)
            Try
                Marshal.Copy(New Integer() {123, 45, 623, 345}, 0, Proposed, 4)
                ' WndProc is protected, so it is invoked by reflection with a message whose LParam
                ' points at the 16-byte block of four integers. The form must take its new
                ' location from the first two.
                Fire(Form, "WndProc", Message.Create(Form.Handle, &H216, IntPtr.Zero, Proposed))
                Assert.Equal(New Drawing.Point(123, 45), Form.Location)
            Finally
                ' The block is freed in Finally so it is released even when the assertion fails.
                Marshal.FreeHGlobal(Proposed)
            End Try
        End Using
    End Sub

    <Fact>
    Public Sub ClipboardModePastesLettersButSendsNamedKeysAsKeystrokes()
        ResetSettings("Copy-Paste", "Click")
        Using Form As MainForm = StartedForm()
            Fire(Form.aKeyFrame.KeyButton1, "OnClick")
            ' In Copy-Paste mode a letter key travels through the clipboard.
            Assert.Equal("क", Clipboard.GetText())
            ' A marker value shows whether the next action touches the clipboard. The Enter label
            ' must leave it, and in Send-It mode a letter key must leave it too.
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
        ' Input is read at start: Click leaves hover mode off, and RollOver turns it on.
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
        ' A Windows Forms timer ticks on the UI thread, so it keeps firing inside the modal
        ' dialog's nested message loop. Fire at the end returns only after the dialog closes.
        Using Ticker As New Timer
            Ticker.Interval = 100
            AddHandler Ticker.Tick, Sub()
                                        For Each Open As Form In Application.OpenForms
                                            ' Only a shown Setup is answered, and the timer stops
                                            ' first so Answer runs once.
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
            ' The dialog must come up showing the stored Send-It and Click.
            Assert.True(ShownSendIt And ShownClick)
            ' OK applies the new Input to the open form at once and writes Method.
            Assert.True(Form.aKeyFrame.RollOverSensitive)
            Assert.Equal("Copy-Paste", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Method"))
            ' Cancel must change neither the form's hover mode nor the stored Input, even though
            ' Click was chosen.
            AnswerSetup(Form, Sub(Dialog)
                                  Dialog.uiRadClick.Checked = True
                                  Dialog.uiBtnCancel.PerformClick()
                              End Sub)
            Assert.True(Form.aKeyFrame.RollOverSensitive)
            Assert.Equal("RollOver", Registre.RegValue_Read(RegRoot.HKLM, SettingsKey, "Input"))
        End Using
    End Sub

End Class
