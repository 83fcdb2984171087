' Turns a grid of KeyButton controls into an on-screen Devanagari keyboard. SetKeyValue gives each
' button its character and a Latin tooltip, and two shared handlers take click and hover reports
' from every one of those buttons. Each report stores a single value in mCharakter, which the
' read-only Symbol property returns, and then raises the parameterless KeyPressed or RollOver
' event, so listeners read Symbol once the event fires. Hover reports only count while
' RollOverSensitive is on, and setting that property also pushes the flag down to the child
' buttons.
Partial Public Class KeyFrame_Hindi
    Inherits System.Windows.Forms.UserControl

    Public Property RollOverSensitive() As Boolean
        ' bestimmt, ob die Maus bei RollOver selektiert wird.
        Get
            ' Reads the frame's own flag, not the buttons' copies; the two agree only as far as
            ' both are written through the setter below.
            RollOverSensitive = CBool(mRollOverSensitive)
        End Get
        Set(ByVal Value As Boolean)
            ' For Each casts every element of MyBase.Controls to this type, so each direct child
            ' of the frame must be a KeyButton or the setter throws InvalidCastException; buttons
            ' nested inside another container on the frame are not reached.
            Dim oControl As KeyButton.KeyButton
            ' Stored before the loop, so KeyButton_RollOver filters by the new value whatever the
            ' buttons themselves do with theirs.
            mRollOverSensitive = Value
            For Each oControl In MyBase.Controls
                ' Each direct child button gets the same flag, keeping its hover behaviour in step
                ' with the frame's filter.
                oControl.RollOverSensitive = CBool(mRollOverSensitive)
            Next
        End Set
    End Property

    ''' <summary>
    ''' Holds the character of the last key reported by a click or, with hover selection on, by a
    ''' hover. It is empty until the first report.
    ''' </summary>
    Public ReadOnly Property Symbol() As Object
        Get
            ' Returns whatever the click or hover handler stored last; the shown handlers only
            ' ever store String values here.
            Symbol = mCharakter
        End Get
    End Property

    ''' <summary>
    ''' Labels the keys: Symbol is the character on the key and KeyToolTip its Latin reading.
    ''' Buttons 1 to 41 hold consonants, including the dotted forms from 35 on, 42 to 51 independent
    ''' vowels, 52 to 61 the virama and vowel signs, 62 to 66 further signs, and KeyButton_0 to
    ''' KeyButton_9 the digits. A key added here must also be named in both Handles lists below, or
    ''' its clicks and hovers never reach the frame.
    ''' </summary>
    Private Sub SetKeyValue()
        KeyButton1.Symbol = "क"
        KeyButton1.KeyToolTip = "ka"
        KeyButton2.Symbol = "ख"
        KeyButton2.KeyToolTip = "kha"
        KeyButton3.Symbol = "ग"
        KeyButton3.KeyToolTip = "ga"
        KeyButton4.Symbol = "घ"
        KeyButton4.KeyToolTip = "gha"
        KeyButton5.Symbol = "ङ"
        KeyButton5.KeyToolTip = "nga"
        KeyButton6.Symbol = "च"
        KeyButton6.KeyToolTip = "ca"
        KeyButton7.Symbol = "छ"
        KeyButton7.KeyToolTip = "cha"
        KeyButton8.Symbol = "ज"
        KeyButton8.KeyToolTip = "ja"
        KeyButton9.Symbol = "झ"
        KeyButton9.KeyToolTip = "jha"
        KeyButton10.Symbol = "ञ"
        KeyButton10.KeyToolTip = "nya"
        KeyButton11.Symbol = "ट"
        KeyButton11.KeyToolTip = "tta"
        KeyButton12.Symbol = "ठ"
        KeyButton12.KeyToolTip = "ttha"
        KeyButton13.Symbol = "ड"
        KeyButton13.KeyToolTip = "dda"
        KeyButton14.Symbol = "ढ"
        KeyButton14.KeyToolTip = "ddha"
        KeyButton15.Symbol = "ण"
        KeyButton15.KeyToolTip = "nna"
        KeyButton16.Symbol = "त"
        KeyButton16.KeyToolTip = "ta"
        KeyButton17.Symbol = "थ"
        KeyButton17.KeyToolTip = "tha"
        KeyButton18.Symbol = "द"
        KeyButton18.KeyToolTip = "da"
        KeyButton19.Symbol = "ध"
        KeyButton19.KeyToolTip = "dha"
        KeyButton20.Symbol = "न"
        KeyButton20.KeyToolTip = "na"
        KeyButton21.Symbol = "प"
        KeyButton21.KeyToolTip = "pa"
        KeyButton22.Symbol = "फ"
        KeyButton22.KeyToolTip = "pha"
        KeyButton23.Symbol = "ब"
        KeyButton23.KeyToolTip = "ba"
        KeyButton24.Symbol = "भ"
        KeyButton24.KeyToolTip = "bha"
        KeyButton25.Symbol = "म"
        KeyButton25.KeyToolTip = "ma"
        KeyButton26.Symbol = "य"
        KeyButton26.KeyToolTip = "ya"
        KeyButton27.Symbol = "र"
        KeyButton27.KeyToolTip = "ra"
        KeyButton28.Symbol = "ल"
        KeyButton28.KeyToolTip = "la"
        KeyButton29.Symbol = "ळ"
        KeyButton29.KeyToolTip = "lla"
        KeyButton30.Symbol = "व"
        KeyButton30.KeyToolTip = "va"
        KeyButton31.Symbol = "श"
        KeyButton31.KeyToolTip = "sha"
        KeyButton32.Symbol = "ष"
        KeyButton32.KeyToolTip = "ssa"
        KeyButton33.Symbol = "स"
        KeyButton33.KeyToolTip = "sa"
        KeyButton34.Symbol = "ह"
        KeyButton34.KeyToolTip = "ha"
        KeyButton35.Symbol = "क़"
        KeyButton35.KeyToolTip = "qa"
        KeyButton36.Symbol = "ख़"
        KeyButton36.KeyToolTip = "khha"
        KeyButton37.Symbol = "ग़"
        KeyButton37.KeyToolTip = "ghha"
        KeyButton38.Symbol = "ज़"
        KeyButton38.KeyToolTip = "za"
        KeyButton39.Symbol = "ड़"
        KeyButton39.KeyToolTip = "dddha"
        KeyButton40.Symbol = "ढ़"
        KeyButton40.KeyToolTip = "rha"
        KeyButton41.Symbol = "फ़"
        KeyButton41.KeyToolTip = "fa"
        KeyButton42.Symbol = "अ"
        KeyButton42.KeyToolTip = "a"
        KeyButton43.Symbol = "आ"
        KeyButton43.KeyToolTip = "aa"
        KeyButton44.Symbol = "इ"
        KeyButton44.KeyToolTip = "i"
        KeyButton45.Symbol = "ई"
        KeyButton45.KeyToolTip = "ii"
        KeyButton46.Symbol = "उ"
        KeyButton46.KeyToolTip = "u"
        KeyButton47.Symbol = "ऊ"
        KeyButton47.KeyToolTip = "uu"
        KeyButton48.Symbol = "ए"
        KeyButton48.KeyToolTip = "e"
        KeyButton49.Symbol = "ऐ"
        KeyButton49.KeyToolTip = "ai"
        KeyButton50.Symbol = "ओ"
        KeyButton50.KeyToolTip = "o"
        KeyButton51.Symbol = "औ"
        KeyButton51.KeyToolTip = "au"
        KeyButton52.Symbol = "्"
        KeyButton52.KeyToolTip = "Virama - Used for half letters"
        ' Only the virama key gets its own back color, which sets it apart from the letter keys as
        ' the key for half letters, as its tooltip says.
        KeyButton52.KeybuttonBackColor = Color.Linen
        ' The vowel signs 53 to 61 reuse the tooltips of the independent vowels 43 to 51, for
        ' example "aa" for both आ and ा, so a tooltip alone does not identify a key.
        KeyButton53.Symbol = "ा"
        KeyButton53.KeyToolTip = "aa"
        KeyButton54.Symbol = "ि"
        KeyButton54.KeyToolTip = "i"
        KeyButton55.Symbol = "ी"
        KeyButton55.KeyToolTip = "ii"
        KeyButton56.Symbol = "ु"
        KeyButton56.KeyToolTip = "u"
        KeyButton57.Symbol = "ू"
        KeyButton57.KeyToolTip = "uu"
        KeyButton58.Symbol = "े"
        KeyButton58.KeyToolTip = "e"
        KeyButton59.Symbol = "ै"
        KeyButton59.KeyToolTip = "ai"
        KeyButton60.Symbol = "ो"
        KeyButton60.KeyToolTip = "o"
        KeyButton61.Symbol = "ौ"
        KeyButton61.KeyToolTip = "au"
        KeyButton62.Symbol = "ँ"
        KeyButton62.KeyToolTip = "Chandra Bindu"
        KeyButton63.Symbol = "ं"
        KeyButton63.KeyToolTip = "Bindu"
        KeyButton64.Symbol = "ः"
        KeyButton64.KeyToolTip = "Visarga"
        KeyButton65.Symbol = "ॐ"
        KeyButton65.KeyToolTip = "Om"
        KeyButton66.Symbol = "ॠ"
        KeyButton66.KeyToolTip = "RR"
        ' Digit keys carry the Devanagari numeral as Symbol and the ASCII digit as tooltip, for
        ' example KeyButton_5 shows ५ with tooltip 5.
        KeyButton_0.Symbol = "०"
        KeyButton_0.KeyToolTip = "0"
        KeyButton_1.Symbol = "१"
        KeyButton_1.KeyToolTip = "1"
        KeyButton_2.Symbol = "२"
        KeyButton_2.KeyToolTip = "2"
        KeyButton_3.Symbol = "३"
        KeyButton_3.KeyToolTip = "3"
        KeyButton_4.Symbol = "४"
        KeyButton_4.KeyToolTip = "4"
        KeyButton_5.Symbol = "५"
        KeyButton_5.KeyToolTip = "5"
        KeyButton_6.Symbol = "६"
        KeyButton_6.KeyToolTip = "6"
        KeyButton_7.Symbol = "७"
        KeyButton_7.KeyToolTip = "7"
        KeyButton_8.Symbol = "८"
        KeyButton_8.KeyToolTip = "8"
        KeyButton_9.Symbol = "९"
        KeyButton_9.KeyToolTip = "9"
    End Sub

    ''' <summary>
    ''' One handler for the click of every key labelled in SetKeyValue. It reduces the button's
    ''' report to the value stored in mCharakter and then notifies listeners, who get no arguments
    ''' and must read Symbol.
    ''' </summary>
    Private Sub KeyButton_ButtonButtonClick(ByVal Symbol As String, ByVal SpecialSymbol As String) Handles _
        KeyButton1.ButtonClick, _
        KeyButton2.ButtonClick, _
        KeyButton3.ButtonClick, _
        KeyButton4.ButtonClick, _
        KeyButton5.ButtonClick, _
        KeyButton6.ButtonClick, _
        KeyButton7.ButtonClick, _
        KeyButton8.ButtonClick, _
        KeyButton9.ButtonClick, _
        KeyButton10.ButtonClick, _
        KeyButton11.ButtonClick, _
        KeyButton12.ButtonClick, _
        KeyButton13.ButtonClick, _
        KeyButton14.ButtonClick, _
        KeyButton15.ButtonClick, _
        KeyButton16.ButtonClick, _
        KeyButton17.ButtonClick, _
        KeyButton18.ButtonClick, _
        KeyButton19.ButtonClick, _
        KeyButton20.ButtonClick, _
        KeyButton21.ButtonClick, _
        KeyButton22.ButtonClick, _
        KeyButton23.ButtonClick, _
        KeyButton24.ButtonClick, _
        KeyButton25.ButtonClick, _
        KeyButton26.ButtonClick, _
        KeyButton27.ButtonClick, _
        KeyButton28.ButtonClick, _
        KeyButton29.ButtonClick, _
        KeyButton30.ButtonClick, _
        KeyButton31.ButtonClick, _
        KeyButton32.ButtonClick, _
        KeyButton33.ButtonClick, _
        KeyButton34.ButtonClick, _
        KeyButton35.ButtonClick, _
        KeyButton36.ButtonClick, _
        KeyButton37.ButtonClick, _
        KeyButton38.ButtonClick, _
        KeyButton39.ButtonClick, _
        KeyButton40.ButtonClick, _
        KeyButton41.ButtonClick, _
        KeyButton42.ButtonClick, _
        KeyButton43.ButtonClick, _
        KeyButton44.ButtonClick, _
        KeyButton45.ButtonClick, _
        KeyButton46.ButtonClick, _
        KeyButton47.ButtonClick, _
        KeyButton48.ButtonClick, _
        KeyButton49.ButtonClick, _
        KeyButton50.ButtonClick, _
        KeyButton_0.ButtonClick, _
        KeyButton_1.ButtonClick, _
        KeyButton_2.ButtonClick, _
        KeyButton_3.ButtonClick, _
        KeyButton_4.ButtonClick, _
        KeyButton_5.ButtonClick, _
        KeyButton_6.ButtonClick, _
        KeyButton_7.ButtonClick, _
        KeyButton_8.ButtonClick, _
        KeyButton_9.ButtonClick, _
        KeyButton51.ButtonClick, _
        KeyButton52.ButtonClick, _
        KeyButton53.ButtonClick, _
        KeyButton54.ButtonClick, _
        KeyButton55.ButtonClick, _
        KeyButton56.ButtonClick, _
        KeyButton57.ButtonClick, _
        KeyButton58.ButtonClick, _
        KeyButton59.ButtonClick, _
        KeyButton60.ButtonClick, _
        KeyButton61.ButtonClick, _
        KeyButton62.ButtonClick, _
        KeyButton63.ButtonClick, _
        KeyButton64.ButtonClick, _
        KeyButton65.ButtonClick, _
        KeyButton66.ButtonClick       ' KeyButton_ButtonButtonClick

        ' A non-empty SpecialSymbol takes priority over Symbol; a SpecialSymbol of Nothing
        ' compares equal to "" in VB and so also falls through to Symbol.
        If SpecialSymbol <> "" Then
            ' Keeps only the last UTF-16 character: a SpecialSymbol of "xyz" stores "z", and a
            ' one-character value is stored unchanged.
            mCharakter = Strings.Right(SpecialSymbol, 1)
        Else
            ' Symbol is stored whole and not trimmed, so a key whose Symbol is longer than one
            ' character reports all of it.
            mCharakter = Symbol
        End If
        ' mCharakter is set before the event is raised, so a listener that reads Symbol inside its
        ' KeyPressed handler sees this key rather than the one before.
        RaiseEvent KeyPressed()
    End Sub


    ''' <summary>
    ''' Mirrors the click handler for hover reports from the same set of buttons, but acts only
    ''' while RollOverSensitive is on.
    ''' </summary>
    Private Sub KeyButton_RollOver(ByVal Symbol As String, ByVal SpecialSymbol As String) Handles _
        KeyButton1.RollOver, _
        KeyButton2.RollOver, _
        KeyButton3.RollOver, _
        KeyButton4.RollOver, _
        KeyButton5.RollOver, _
        KeyButton6.RollOver, _
        KeyButton7.RollOver, _
        KeyButton8.RollOver, _
        KeyButton9.RollOver, _
        KeyButton10.RollOver, _
        KeyButton11.RollOver, _
        KeyButton12.RollOver, _
        KeyButton13.RollOver, _
        KeyButton14.RollOver, _
        KeyButton15.RollOver, _
        KeyButton16.RollOver, _
        KeyButton17.RollOver, _
        KeyButton18.RollOver, _
        KeyButton19.RollOver, _
        KeyButton20.RollOver, _
        KeyButton21.RollOver, _
        KeyButton22.RollOver, _
        KeyButton23.RollOver, _
        KeyButton24.RollOver, _
        KeyButton25.RollOver, _
        KeyButton26.RollOver, _
        KeyButton27.RollOver, _
        KeyButton28.RollOver, _
        KeyButton29.RollOver, _
        KeyButton30.RollOver, _
        KeyButton31.RollOver, _
        KeyButton32.RollOver, _
        KeyButton33.RollOver, _
        KeyButton34.RollOver, _
        KeyButton35.RollOver, _
        KeyButton36.RollOver, _
        KeyButton37.RollOver, _
        KeyButton38.RollOver, _
        KeyButton39.RollOver, _
        KeyButton40.RollOver, _
        KeyButton41.RollOver, _
        KeyButton42.RollOver, _
        KeyButton43.RollOver, _
        KeyButton44.RollOver, _
        KeyButton45.RollOver, _
        KeyButton46.RollOver, _
        KeyButton47.RollOver, _
        KeyButton48.RollOver, _
        KeyButton49.RollOver, _
        KeyButton50.RollOver, _
        KeyButton_0.RollOver, _
        KeyButton_1.RollOver, _
        KeyButton_2.RollOver, _
        KeyButton_3.RollOver, _
        KeyButton_4.RollOver, _
        KeyButton_5.RollOver, _
        KeyButton_6.RollOver, _
        KeyButton_7.RollOver, _
        KeyButton_8.RollOver, _
        KeyButton_9.RollOver, _
        KeyButton51.RollOver, _
        KeyButton52.RollOver, _
        KeyButton53.RollOver, _
        KeyButton54.RollOver, _
        KeyButton55.RollOver, _
        KeyButton56.RollOver, _
        KeyButton57.RollOver, _
        KeyButton58.RollOver, _
        KeyButton59.RollOver, _
        KeyButton60.RollOver, _
        KeyButton61.RollOver, _
        KeyButton62.RollOver, _
        KeyButton63.RollOver, _
        KeyButton64.RollOver, _
        KeyButton65.RollOver, _
        KeyButton66.RollOver
        ' KeyButton_RollOver

        If mRollOverSensitive = True Then
            ' Same choice as on click: the last character of a non-empty SpecialSymbol, otherwise
            ' Symbol unchanged.
            If SpecialSymbol <> "" Then
                mCharakter = Strings.Right(SpecialSymbol, 1)
            Else
                mCharakter = Symbol
            End If
            ' Raised only with the flag on; with it off, mCharakter keeps its old value and Symbol
            ' still returns the last click or earlier hover.
            RaiseEvent RollOver()
        End If
    End Sub

    Private Sub KeyFrame_Hindi_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

    End Sub

    ''' <summary>
    ''' Takes no parameters, like the RaiseEvent KeyPressed() call above, which passes no data; the
    ''' character reaches listeners through Symbol.
    ''' </summary>
    Public Delegate Sub KeyPressedEventHandler()
    ''' <summary>
    ''' Also takes no parameters, like the RaiseEvent RollOver() call in the hover handler; the
    ''' hovered character is read from Symbol.
    ''' </summary>
    Public Delegate Sub RollOverEventHandler()

End Class
