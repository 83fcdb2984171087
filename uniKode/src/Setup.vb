' The settings dialog: how keys are delivered (Method) and whether they fire on click or on hover
' (Input). It shows the values stored under the program's registry key and writes the chosen ones
' on OK; Cancel writes nothing.
Partial Public Class Setup

    Public Sub New()
        MyBase.New()
        InitializeComponent()
    End Sub

    Private Sub Setup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If Registre.RegValue_Read(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Method") = "Send-It" Then
            uiRadSendIt.Checked = True
        Else
            uiRadCopyPaste.Checked = True
        End If
        If Registre.RegValue_Read(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Input") = "Click" Then
            uiRadClick.Checked = True
        Else
            uiRadRollOver.Checked = True
        End If
    End Sub

    Private Sub uiBtnOK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles uiBtnOK.Click
        If uiRadSendIt.Checked Then
            Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Method", "Send-It")
        Else
            Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Method", "Copy-Paste")
        End If
        If uiRadClick.Checked Then
            Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Input", "Click")
        Else
            Registre.RegValue_Set(RegRoot.HKLM, "SOFTWARE\solmeza\uniKode for hindi\", "Input", "RollOver")
        End If
    End Sub

End Class
