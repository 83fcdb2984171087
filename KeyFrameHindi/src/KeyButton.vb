' One key of the Hindi key panel: a face in KeybuttonBackColor that shows Symbol in SymbolFont,
' with KeyToolTip as its tool tip. A click reports the key through ButtonClick; with
' RollOverSensitive on, resting the pointer on it reports the key through RollOver.
Namespace Global.KeyButton

    ''' <summary>
    ''' Draws its own face and reports itself through two events that both carry Symbol and
    ''' SymbolSpecial, leaving the choice between them to the subscriber.
    ''' </summary>
    Public Class KeyButton
        Inherits System.Windows.Forms.UserControl

        Public Event ButtonClick(ByVal Symbol As String, ByVal SpecialSymbol As String)
        Public Event RollOver(ByVal Symbol As String, ByVal SpecialSymbol As String)

        Private mSymbol As String = ""
        Private mSymbolSpecial As String = ""
        ''' <summary>
        ''' Takes the control's font at construction. A later change to Font does not reach it; only
        ''' the SymbolFont setter does.
        ''' </summary>
        Private mSymbolFont As Font = MyBase.Font
        Private mKeyToolTip As String = ""
        Private mKeybuttonBackColor As Color = Color.LemonChiffon
        Private mRollOverSensitive As Boolean = False
        ''' <summary>
        ''' Each key owns its ToolTip, and the KeyToolTip setter registers the text on it for this
        ''' control.
        ''' </summary>
        Private ToolTipKey As New ToolTip

        Public Sub New()
            MyBase.New()
            ' UserPaint with AllPaintingInWmPaint and double buffering lets OnPaint draw the whole
            ' face off-screen in one pass. ResizeRedraw repaints on resize because the face is
            ' sized from Width and Height.
            SetStyle(ControlStyles.AllPaintingInWmPaint Or ControlStyles.OptimizedDoubleBuffer Or _
                ControlStyles.ResizeRedraw Or ControlStyles.UserPaint, True)
        End Sub

        Public Property Symbol() As String
            Get
                Symbol = mSymbol
            End Get
            Set(ByVal Value As String)
                mSymbol = Value
                Invalidate()
            End Set
        End Property

        Public Property SymbolSpecial() As String
            Get
                SymbolSpecial = mSymbolSpecial
            End Get
            Set(ByVal Value As String)
                ' There is no Invalidate here because SymbolSpecial is never painted, only handed
                ' to the events.
                mSymbolSpecial = Value
            End Set
        End Property

        Public Property SymbolFont() As Font
            Get
                SymbolFont = mSymbolFont
            End Get
            Set(ByVal Value As Font)
                mSymbolFont = Value
                Invalidate()
            End Set
        End Property

        Public Property KeyToolTip() As String
            Get
                KeyToolTip = mKeyToolTip
            End Get
            Set(ByVal Value As String)
                mKeyToolTip = Value
                ToolTipKey.SetToolTip(Me, Value)
            End Set
        End Property

        Public Property KeybuttonBackColor() As Color
            Get
                KeybuttonBackColor = mKeybuttonBackColor
            End Get
            Set(ByVal Value As Color)
                mKeybuttonBackColor = Value
                Invalidate()
            End Set
        End Property

        Public Property RollOverSensitive() As Boolean
            Get
                RollOverSensitive = mRollOverSensitive
            End Get
            Set(ByVal Value As Boolean)
                ' The flag is read at each hover, so a change takes effect on the next one without
                ' repainting.
                mRollOverSensitive = Value
            End Set
        End Property

        Protected Overrides Sub OnPaint(ByVal e As PaintEventArgs)
            MyBase.OnPaint(e)
            ' The face is inset by one pixel, and DrawRectangle outlines one pixel past the width.
            ' On a 30-pixel-wide key the fill covers x 1 to 27, the outline's right side falls at
            ' x 28, and column 29 stays blank.
            Dim Face As New Rectangle(1, 1, Width - 3, Height - 3)
            Using FaceBrush As New SolidBrush(mKeybuttonBackColor), TextBrush As New SolidBrush(ForeColor), _
                  Centered As New StringFormat
                Centered.Alignment = StringAlignment.Center
                Centered.LineAlignment = StringAlignment.Center
                e.Graphics.FillRectangle(FaceBrush, Face)
                e.Graphics.DrawRectangle(SystemPens.ControlDark, Face)
                ' The symbol is centred both ways inside the face and drawn in the control's
                ' ForeColor.
                e.Graphics.DrawString(mSymbol, mSymbolFont, TextBrush, New RectangleF(Face.X, Face.Y, Face.Width, Face.Height), Centered)
            End Using
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            ' This runs after the base Click handlers, and every click reports, whether or not
            ' RollOverSensitive is set.
            RaiseEvent ButtonClick(mSymbol, mSymbolSpecial)
        End Sub

        Protected Overrides Sub OnMouseHover(ByVal e As EventArgs)
            MyBase.OnMouseHover(e)
            ' Without the flag, a hover still raises MouseHover for other listeners but reports
            ' nothing.
            If mRollOverSensitive Then
                RaiseEvent RollOver(mSymbol, mSymbolSpecial)
            End If
        End Sub

    End Class

End Namespace
