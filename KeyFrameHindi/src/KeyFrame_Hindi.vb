' A Windows Forms user control that groups a set of KeyButton.KeyButton child controls and exposes
' RollOver and KeyPressed events to its host. It also keeps a character string and a roll-over
' flag in private fields. The constructor builds the designer layout first and then calls
' SetKeyValue, so key setup runs after the child buttons are declared and created.
Partial Public Class KeyFrame_Hindi
    Inherits System.Windows.Forms.UserControl

    Public Event RollOver As RollOverEventHandler
    Public Event KeyPressed As KeyPressedEventHandler

    Private mCharakter As String = ""
    ''' <summary>
    ''' Declared As Object but starts as the Boolean False, so using it as a flag needs a conversion
    ''' such as CBool.
    ''' </summary>
    Private mRollOverSensitive As Object = False

#Region " Windows Form Designer generated code "

  ''' <summary>
  ''' InitializeComponent must run before SetKeyValue, so the key buttons are created before
  ''' anything is assigned to them.
  ''' </summary>
  Public Sub New()
    MyBase.New()

    'This call is required by the Windows Form Designer.
    InitializeComponent()

    'Add any initialization after the InitializeComponent() call
    'SetKey
    SetKeyValue()
  End Sub

  'UserControl overrides dispose to clean up the component list.
  Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
    ' disposing is True only on an explicit Dispose call, so the component container is released
    ' only then and not during finalization.
    If disposing Then
      If Not (components Is Nothing) Then
        components.Dispose()
      End If
    End If
    ' The base call always runs, whatever disposing is, so the control's own handle and child
    ' controls are still released.
    MyBase.Dispose(disposing)
  End Sub

  'Required by the Windows Form Designer
  Private components As System.ComponentModel.IContainer

  ''' <summary>
  ''' WithEvents lets Handles clauses in this class attach to each button's events; the numbering of
  ''' these fields has gaps and an underscore series.
  ''' </summary>
  Friend WithEvents ToolTipButton1 As KeyButton.KeyButton
  Friend WithEvents KeyButton1 As KeyButton.KeyButton
  Friend WithEvents KeyButton4 As KeyButton.KeyButton
  Friend WithEvents KeyButton7 As KeyButton.KeyButton
  Friend WithEvents KeyButton11 As KeyButton.KeyButton
  Friend WithEvents KeyButton2 As KeyButton.KeyButton
  Friend WithEvents KeyButton3 As KeyButton.KeyButton
  Friend WithEvents KeyButton5 As KeyButton.KeyButton
  Friend WithEvents KeyButton6 As KeyButton.KeyButton
  Friend WithEvents KeyButton8 As KeyButton.KeyButton
  Friend WithEvents KeyButton9 As KeyButton.KeyButton
  Friend WithEvents KeyButton12 As KeyButton.KeyButton
  Friend WithEvents KeyButton13 As KeyButton.KeyButton
  Friend WithEvents KeyButton14 As KeyButton.KeyButton
  Friend WithEvents KeyButton15 As KeyButton.KeyButton
  Friend WithEvents KeyButton16 As KeyButton.KeyButton
  Friend WithEvents KeyButton17 As KeyButton.KeyButton
  Friend WithEvents KeyButton18 As KeyButton.KeyButton
  Friend WithEvents KeyButton19 As KeyButton.KeyButton
  Friend WithEvents KeyButton20 As KeyButton.KeyButton
  Friend WithEvents KeyButton_3 As KeyButton.KeyButton
  Friend WithEvents KeyButton_4 As KeyButton.KeyButton
  Friend WithEvents KeyButton_5 As KeyButton.KeyButton
  Friend WithEvents KeyButton_6 As KeyButton.KeyButton
  Friend WithEvents KeyButton_7 As KeyButton.KeyButton
  Friend WithEvents KeyButton_8 As KeyButton.KeyButton
  Friend WithEvents KeyButton_9 As KeyButton.KeyButton
  Friend WithEvents KeyButton61 As KeyButton.KeyButton
  Friend WithEvents KeyButton60 As KeyButton.KeyButton
  Friend WithEvents KeyButton59 As KeyButton.KeyButton
  Friend WithEvents KeyButton58 As KeyButton.KeyButton
  Friend WithEvents KeyButton57 As KeyButton.KeyButton
  Friend WithEvents KeyButton56 As KeyButton.KeyButton
  Friend WithEvents KeyButton55 As KeyButton.KeyButton
  Friend WithEvents KeyButton54 As KeyButton.KeyButton
  Friend WithEvents KeyButton53 As KeyButton.KeyButton
  Friend WithEvents KeyButton52 As KeyButton.KeyButton
  Friend WithEvents KeyButton51 As KeyButton.KeyButton
  Friend WithEvents KeyButton62 As KeyButton.KeyButton
  Friend WithEvents KeyButton63 As KeyButton.KeyButton
  Friend WithEvents KeyButton64 As KeyButton.KeyButton
  Friend WithEvents KeyButton66 As KeyButton.KeyButton
  Friend WithEvents KeyButton65 As KeyButton.KeyButton
#End Region

End Class
