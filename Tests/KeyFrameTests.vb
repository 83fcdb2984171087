' The Hindi key panel as MainForm holds it: clicks and hovers on its keys.
Public Class KeyFrameTests

    <Fact>
    Public Sub ClickOnAKeyReportsItsCharacterAndSpecialSymbolWins()
        ' Send-It delivery and Click input, so the panel starts in click mode.
        ResetSettings("Send-It", "Click")
        Using Form As MainForm = StartedForm()
            Dim Pressed As Integer = 0
            AddHandler Form.aKeyFrame.KeyPressed, Sub() Pressed += 1
            Fire(Form.aKeyFrame.KeyButton1, "OnClick")
            Assert.Equal("क", Form.aKeyFrame.Symbol)
            Assert.Equal(1, Pressed)
            ' With a special symbol set, the frame's Symbol comes from it rather than from the
            ' key's Symbol, so this key reports "y".
            Form.aKeyFrame.KeyButton2.SymbolSpecial = "xy"
            Fire(Form.aKeyFrame.KeyButton2, "OnClick")
            Assert.Equal("y", Form.aKeyFrame.Symbol)
        End Using
    End Sub

    <Fact>
    Public Sub HoverSelectsOnlyInHoverMode()
        ResetSettings("Send-It", "Click")
        Using Form As MainForm = StartedForm()
            Dim RolledOver As Integer = 0
            AddHandler Form.aKeyFrame.RollOver, Sub() RolledOver += 1
            ' A hover before RollOverSensitive is set must leave Symbol empty and raise nothing.
            Fire(Form.aKeyFrame.KeyButton_5, "OnMouseHover")
            Assert.Equal("", Form.aKeyFrame.Symbol)
            Assert.Equal(0, RolledOver)
            ' Set on the frame, the flag has to reach the key, since KeyButton raises RollOver
            ' only from its own field.
            Form.aKeyFrame.RollOverSensitive = True
            Fire(Form.aKeyFrame.KeyButton_5, "OnMouseHover")
            Assert.Equal("५", Form.aKeyFrame.Symbol)
            Assert.Equal(1, RolledOver)
        End Using
    End Sub

    <Fact>
    Public Sub PanelShowsSeventySixDevanagariKeysWithToolTips()
        Using Frame As New KeyFrame_Hindi.KeyFrame_Hindi
            Assert.Equal(76, Frame.Controls.Count)
            ' The typed loop variable requires every child to be a KeyButton, and AscW requires
            ' each Symbol to be non-empty, with its first character in the Devanagari block.
            For Each Key As KeyButton.KeyButton In Frame.Controls
                Assert.InRange(AscW(Key.Symbol), &H900, &H97F)
                Assert.NotEqual("", Key.KeyToolTip)
            Next
        End Using
    End Sub

End Class
