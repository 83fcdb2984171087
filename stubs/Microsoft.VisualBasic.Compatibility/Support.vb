' Stand-in for the VB6 compatibility library (Microsoft.VisualBasic.Compatibility), which is not
' to be had here: only Support.SendKeys, handing the keys on to Windows Forms' SendKeys.
Namespace Global.Microsoft.VisualBasic.Compatibility.VB6

    Public Module Support

        Public Sub SendKeys(ByVal Keys As String, Optional ByVal Wait As Boolean = False)
            If Wait Then
                System.Windows.Forms.SendKeys.SendWait(Keys)
            Else
                System.Windows.Forms.SendKeys.Send(Keys)
            End If
        End Sub

    End Module

End Namespace
