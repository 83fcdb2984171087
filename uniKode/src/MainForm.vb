' Makes an always-on-top keyboard form act as an input source for another application. The window
' never takes activation, so a mouse move over it records the current foreground window as the
' target. Keys from the Hindi key frame or the punctuation labels then go to that target, either
' as SendKeys strings or as a Ctrl+V paste from the clipboard. Two registry values, read at load
' and again after the setup dialog, choose the delivery method and whether keys fire on click or
' on hover. Link labels open web pages in Internet Explorer.
Imports VB = Microsoft.VisualBasic
Imports Microsoft.VisualBasic.Compatibility.VB6
Imports System.Runtime.InteropServices

Partial Public Class MainForm

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

#Region " Keep the focus in the registry "
    ''' <summary>
    ''' Adding this extended style lets clicks reach the labels and key frame without taking the
    ''' foreground from the window the user is typing into, so synthesized keys land there.
    ''' </summary>
    Private Const WS_EX_NOACTIVATE As Integer = &H8000000

    Protected Overrides ReadOnly Property CreateParams() As System.Windows.Forms.CreateParams
        Get
            Dim ParamsValue As System.Windows.Forms.CreateParams = MyBase.CreateParams
            ParamsValue.ExStyle = ParamsValue.ExStyle Or WS_EX_NOACTIVATE
            Return ParamsValue
        End Get
    End Property
    ''' <summary>
    ''' Win32 calls for foreground handling and raw key events; keybd_event is used only by the
    ''' clipboard path.
    ''' </summary>
    Private Declare Function BringWindowToTop Lib "user32" (ByVal hWnd As Int32) As Int32
    Private Declare Function GetForegroundWindow Lib "user32" () As Int32
    Private Declare Function SetForegroundWindow Lib "user32" (ByVal hWnd As Int32) As Int32
    Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, _
     ByVal dwFlags As Int32, ByVal dwExtraInfo As IntPtr)
    Private Const WM_MOVING As Integer = &H216
    Private Const KEYEVENTF_KEYUP As Integer = &H2
    Private Const VK_CONTROL As Integer = 17
    Private Const VK_V As Integer = 86

    Private Structure RECT
        Public Left As Integer
        Public Top As Integer
        Public Right As Integer
        Public Bottom As Integer
    End Structure

    ''' <summary>
    ''' While the user drags, WM_MOVING carries a pointer to the proposed window rectangle; its
    ''' top-left corner is copied into Location before the default handling runs.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        If m.Msg = WM_MOVING Then
            Dim The_New_Form_Position As RECT
            The_New_Form_Position = CType(Marshal.PtrToStructure(m.LParam, GetType(RECT)), RECT)
            Me.Location = New Point(The_New_Form_Position.Left, The_New_Form_Position.Top)
        End If
        MyBase.WndProc(m)
    End Sub
#End Region

#Region " End URL "
    Private Sub uiLblInternet_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles uiLblVersion.LinkClicked
        Process.Start("iexplore.exe", "http://solmeza.example/india/index.html")
    End Sub
#End Region

#Region " Open config dialog box, if registry does not exist "
    Private Sub MainForm_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RegistryStuff()
    End Sub

    ''' <summary>
    ''' On the first run, when the install marker is not "True", the defaults Send-It delivery and
    ''' click input are written and a thank-you page opens; every load then reads the settings
    ''' through RegVariables.
    ''' </summary>
    Private Sub RegistryStuff()
        If Registre.RegValue_Read(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Installation-2.1c") <> "True" Then
            Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Installation-2.1c", "True")
            Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Method", "Send-It")
            Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Input", "Click")
            Process.Start("iexplore.exe", "http://solmeza.example/hindi/thankyou_unikode_hindi.html")
        End If
        RegVariables()
    End Sub

    ''' <summary>
    ''' Any Method value other than "Send-It" selects clipboard paste, and any Input value other
    ''' than "Click" puts the key frame in hover mode; for example Input = "Click" gives
    ''' RollOverSensitive = False.
    ''' </summary>
    Private Sub RegVariables()
        If Registre.RegValue_Read(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Method") <> "Send-It" Then
            MethodSendIt = False
        Else
            MethodSendIt = True
        End If
        If Registre.RegValue_Read(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Input") <> "Click" Then
            aKeyFrame.RollOverSensitive = True
        Else
            aKeyFrame.RollOverSensitive = False
        End If
    End Sub

#End Region

#Region " Receive Focus and release"

    ''' <summary>
    ''' The form never takes activation, so the foreground window during a mouse move is normally
    ''' the user's target; zero and this form's own handle are ignored, so PriorHwnd keeps the last
    ''' real target.
    ''' </summary>
    Private Sub GetPriorHwnd(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Me.MouseMove, aKeyFrame.MouseMove, uiLblVersion.MouseMove
        Dim hWnd As Int32
        hWnd = GetForegroundWindow
        If hWnd <> 0 And hWnd <> Me.Handle.ToInt32 Then PriorHwnd = hWnd
    End Sub

#End Region

#Region " Setup button Click-In, MouseHover -> Color Change "

    ''' <summary>
    ''' The punctuation and Enter/Space/Back labels fire here only in click mode. The late-bound
    ''' Text goes straight to MySendKey, so these keys are sent as keystrokes whatever the Method
    ''' setting.
    ''' </summary>
    Private Sub uiLbl_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
    uiLblButEnter.Click, uiLblButBack.Click, uiLblButSpace.Click, _
    uiLblKomaDot.Click, uiLblQuestion.Click, uiLbl2Dot.Click, uiLblDot.Click, uiDotExclam.Click, uiLblKoma.Click
        If aKeyFrame.RollOverSensitive = False Then
            MySendKey(sender.text)
        End If
    End Sub

    ''' <summary>
    ''' Down, Up and Leave only swap the label between Azure (pressed) and LemonChiffon (idle).
    ''' </summary>
    Private Sub NewButt_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uiLblButEnter.MouseDown, _
    uiLblButBack.MouseDown, uiLblButSpace.MouseDown, uiLblQuestion.MouseDown, uiLbl2Dot.MouseDown, _
    uiLblDot.MouseDown, uiDotExclam.MouseDown, uiLblKoma.MouseDown, uiLblKomaDot.MouseDown
        sender.BackColor = Color.Azure
    End Sub

    Private Sub NewButt_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles uiLblButEnter.MouseUp, _
    uiLblButBack.MouseUp, uiLblButSpace.MouseUp, uiLblQuestion.MouseUp, uiLbl2Dot.MouseUp, _
    uiLblDot.MouseUp, uiDotExclam.MouseUp, uiLblKoma.MouseUp, uiLblKomaDot.MouseUp
        sender.BackColor = Color.LemonChiffon
    End Sub

    Private Sub NewButt_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiLblButEnter.MouseLeave, _
    uiLblButBack.MouseLeave, uiLblButSpace.MouseLeave, uiLblQuestion.MouseLeave, uiLbl2Dot.MouseLeave, _
    uiLblDot.MouseLeave, uiDotExclam.MouseLeave, uiLblKoma.MouseLeave, uiLblKomaDot.MouseLeave
        sender.BackColor = Color.LemonChiffon
    End Sub

    ''' <summary>
    ''' In hover mode, resting the pointer on a label highlights it and sends its text; MouseLeave
    ''' restores the idle colour.
    ''' </summary>
    Private Sub NewButt_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiLblButEnter.MouseHover, _
    uiLblButBack.MouseHover, uiLblButSpace.MouseHover, uiLblQuestion.MouseHover, uiLbl2Dot.MouseHover, _
    uiLblDot.MouseHover, uiDotExclam.MouseHover, uiLblKoma.MouseHover, uiLblKomaDot.MouseHover
        If aKeyFrame.RollOverSensitive = True Then
            sender.BackColor = Color.Azure
            MySendKey(sender.text)
        End If
    End Sub


#End Region

#Region " Send-String or send-It, letinfront "
    ''' <summary>
    ''' True means SendKeys delivery; RegVariables overwrites this default at load.
    ''' </summary>
    Dim MethodSendIt As Boolean = True

    ''' <summary>
    ''' The captions "Enter", "Space" and "Back" become a SendKeys code or a plain blank; any other
    ''' text, such as "?", passes through unchanged.
    ''' </summary>
    Private Sub MySendKey(ByVal Text As String)
        Select Case Text
            Case "Enter"
                Text = "{Enter}"
            Case "Space"
                Text = " "
            Case "Back"
                Text = "{BackSpace}"
        End Select
        Support.SendKeys(Text)
    End Sub

    ''' <summary>
    ''' Last foreground window seen other than this form; GetPriorHwnd sets it and letinfront uses
    ''' it.
    ''' </summary>
    Dim PriorHwnd As Integer

    Private Sub letinfront()
        SetForegroundWindow(PriorHwnd)
        BringWindowToTop(PriorHwnd)
    End Sub

    ''' <summary>
    ''' In clipboard mode the three named keys still go as keystrokes, because they have no text to
    ''' paste; everything else is pasted.
    ''' </summary>
    Private Sub SendText(ByVal Text As String)
        If MethodSendIt = True Then
            MySendKey(Text)
        Else
            Select Case Text
                Case "Enter", "Space", "Back"
                    MySendKey(Text)
                Case Else
                    SendByCopyPaste(Text)
            End Select
        End If
    End Sub

    ''' <summary>
    ''' Replaces whatever the clipboard held before. Ctrl is pressed before V and both are released
    ''' afterwards, so the target sees a single Ctrl+V.
    ''' </summary>
    Private Sub SendByCopyPaste(ByVal Text As String)
        Clipboard.SetDataObject(Text)
        keybd_event(VK_CONTROL, 0, 0, 0)
        keybd_event(VK_V, 0, 0, 0)
        keybd_event(VK_CONTROL, 0, KEYEVENTF_KEYUP, 0)
        keybd_event(VK_V, 0, KEYEVENTF_KEYUP, 0)
    End Sub

    ''' <summary>
    ''' Key-frame presses and hovers both route the frame's current Symbol through SendText, so
    ''' letters follow the Method setting.
    ''' </summary>
    Private Sub KeyFrame_KeyPressed() Handles aKeyFrame.KeyPressed
        SendText(aKeyFrame.Symbol)
    End Sub

#End Region

#Region " Setup: Show dialog box "

    ''' <summary>
    ''' Settings are re-read once the modal dialog closes, so a change applies without a restart.
    ''' </summary>
    Private Sub uiLblSetup_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles uiLblSetup.Click
        With New Setup
            .ShowDialog()
            .Dispose()
        End With
        RegVariables()
    End Sub

#End Region

#Region " letinfront "

    ''' <summary>
    ''' If the form does get activated, the foreground goes back to the remembered window so typing
    ''' continues there.
    ''' </summary>
    Private Sub MainForm_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Activated
        'because form is topmost.
        letinfront()
    End Sub

#End Region

#Region " OK, the keyboard in the Form is clicked -> Which char ? "

    Private Sub KeyFrame_RollOver() Handles aKeyFrame.RollOver
        SendText(aKeyFrame.Symbol)
    End Sub

#End Region

    ''' <summary>
    ''' Both link labels open fixed pages in Internet Explorer, like the version label.
    ''' </summary>
    Private Sub uiLinkLabel_TV_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles uiLinkLabel_TV.LinkClicked
        Process.Start("iexplore.exe", "http://solmeza.example/india/india_tv.html")
    End Sub

    Private Sub uiLinkLabel_Radio_LinkClicked(ByVal sender As Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles uiLinkLabel_Radio.LinkClicked
        Process.Start("iexplore.exe", "http://solmeza.example/india/india_radio.html")
    End Sub

End Class
