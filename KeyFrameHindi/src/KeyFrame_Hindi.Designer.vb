Partial Public Class KeyFrame_Hindi
    Inherits System.Windows.Forms.UserControl

    Friend WithEvents KeyButton21 As KeyButton.KeyButton
    Friend WithEvents KeyButton10 As KeyButton.KeyButton
    Friend WithEvents KeyButton22 As KeyButton.KeyButton
    Friend WithEvents KeyButton23 As KeyButton.KeyButton
    Friend WithEvents KeyButton24 As KeyButton.KeyButton
    Friend WithEvents KeyButton25 As KeyButton.KeyButton
    Friend WithEvents KeyButton26 As KeyButton.KeyButton
    Friend WithEvents KeyButton27 As KeyButton.KeyButton
    Friend WithEvents KeyButton28 As KeyButton.KeyButton
    Friend WithEvents KeyButton29 As KeyButton.KeyButton
    Friend WithEvents KeyButton30 As KeyButton.KeyButton
    Friend WithEvents KeyButton31 As KeyButton.KeyButton
    Friend WithEvents KeyButton32 As KeyButton.KeyButton
    Friend WithEvents KeyButton33 As KeyButton.KeyButton
    Friend WithEvents KeyButton34 As KeyButton.KeyButton
    Friend WithEvents KeyButton35 As KeyButton.KeyButton
    Friend WithEvents KeyButton36 As KeyButton.KeyButton
    Friend WithEvents KeyButton37 As KeyButton.KeyButton
    Friend WithEvents KeyButton38 As KeyButton.KeyButton
    Friend WithEvents KeyButton39 As KeyButton.KeyButton
    Friend WithEvents KeyButton40 As KeyButton.KeyButton
    Friend WithEvents KeyButton41 As KeyButton.KeyButton
    Friend WithEvents KeyButton42 As KeyButton.KeyButton
    Friend WithEvents KeyButton43 As KeyButton.KeyButton
    Friend WithEvents KeyButton44 As KeyButton.KeyButton
    Friend WithEvents KeyButton45 As KeyButton.KeyButton
    Friend WithEvents KeyButton46 As KeyButton.KeyButton
    Friend WithEvents KeyButton47 As KeyButton.KeyButton
    Friend WithEvents KeyButton48 As KeyButton.KeyButton
    Friend WithEvents KeyButton49 As KeyButton.KeyButton
    Friend WithEvents KeyButton50 As KeyButton.KeyButton
    Friend WithEvents KeyButton_0 As KeyButton.KeyButton
    Friend WithEvents KeyButton_1 As KeyButton.KeyButton
    Friend WithEvents KeyButton_2 As KeyButton.KeyButton

End Class
