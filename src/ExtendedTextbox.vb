''' <summary>
''' A TextBox that filters typed characters by a chosen keystroke set, and can also select all text
''' on focus and trim spaces on leave. OnKeyDown records whether the keypad decimal key, the keypad
''' multiply key or the space bar was pressed. OnKeyPress then sends each character to the Allow
''' routine for the current option, except backspace, Enter and the clipboard shortcuts. That
''' routine rejects a character through DumpKeystroke. The numeric and decomposition filters can
''' swap a key for a culture character: they suppress the original silently, send the replacement
''' with SendKeys, and set a flag so the replacement's own key press skips the checks.
''' </summary>
Public Class ExtendedTextbox
    Inherits TextBox

    ''' <summary>
    ''' Starts as All, the enum's first member, so until KeyStrokes is set every character passes as
    ''' in a plain TextBox.
    ''' </summary>
    Private _meKeystrokeOption As KeystrokeOption
    Private _mbDecimalPoint As Boolean = True
    Private _mbHighlightText As Boolean = True
    Private _mbMinusSign As Boolean = True
    Private _mbThousandsSeparator As Boolean = True
    Private _mbTrimSpaces As Boolean = False
    ''' <summary>
    ''' These three are set once in the constructor from the current culture, so a culture change
    ''' after the control is created is not picked up.
    ''' </summary>
    Private ReadOnly mtDecimal As String
    Private ReadOnly mtMinus As String
    Private ReadOnly mtSeparator As String
    ''' <summary>
    ''' The keypad multiply key is turned into this in the DecompositionChar filter, and a typed key
    ''' equal to it is accepted there unchanged.
    ''' </summary>
    Private ReadOnly mtFois As String = "x"
    Private Const mtLOWER_A As String = "a"
    Private Const mtUPPER_A As String = "A"
    Private Const mtLOWER_Z As String = "z"
    Private Const mtUPPER_Z As String = "Z"
    Private Const mtZERO As String = "0"
    Private Const mtNINE As String = "9"
    Private Const mtDASH As String = "-"
    Private Const mtLEFT_PAREN As String = "("
    Private Const mtRIGHT_PAREN As String = ")"
    Private Const mtSPACE As String = " "
    Private Const mtLOWER_Fois As String = "x"
    Private Const mtUPPER_Fois As String = "X"
    Private Const mtPLUS As String = "+"
    Private Const miKEY_BACKSPACE As Integer = 8
    Private Const miKEY_ENTER As Integer = 13
    Private Const miKEY_CTRL_A As Integer = 1
    Private Const miKEY_CTRL_C As Integer = 3
    Private Const miKEY_CTRL_V As Integer = 22
    Private Const miKEY_CTRL_X As Integer = 24

    ''' <summary>
    ''' The numeric and decomposition filters set this just before SendKeys sends a replacement
    ''' character. The next filtered key press, expected to be that replacement, is accepted
    ''' unchecked and clears the flag.
    ''' </summary>
    Private mbIgnoreKeystroke As Boolean = False
    ''' <summary>
    ''' OnKeyDown writes this and the filters read it in the KeyPress that follows. KeyDown fires
    ''' first, and only it shows which physical key produced the character.
    ''' </summary>
    Private meLastKeystroke As KeyPressed
    Private Enum KeyPressed
        NumberPadDecimal
        SpaceBar
        NothingSpecial
        NumberPadFois
    End Enum
    
    ''' <summary>
    ''' Chooses the filter in OnKeyPress, and All has no filter. DecompositionChar takes digits plus
    ''' -, (, ), x, X, +, space, and the decimal and group separators.
    ''' </summary>
    Public Enum KeystrokeOption
        All
        LettersOnly
        NumbersOnly
        NoSpecialChar
        PhoneChar
        DecompositionChar
    End Enum
    
    Public Sub New()
        Dim locNumFormat As Globalization.NumberFormatInfo
        
        ' The culture is rebuilt from the thread culture's name, and only its number format is
        ' kept.
        locNumFormat = New Globalization.CultureInfo(System.Threading.Thread.CurrentThread.CurrentCulture.ToString()).NumberFormat
        mtDecimal = locNumFormat.NumberDecimalSeparator
        mtSeparator = locNumFormat.NumberGroupSeparator
        mtMinus = locNumFormat.NegativeSign
    End Sub
    
    <System.ComponentModel.Description("Extension Property: Sets whether or not one decimal point is accepted when the _Keystrokes property is set to NumbersOnly")> _
    Public Property DecimalPoint() As Boolean
        Get
            Return _mbDecimalPoint
        End Get
        Set(ByVal value As Boolean)
            _mbDecimalPoint = value
        End Set
    End Property
        
    <System.ComponentModel.Description("Extension Property: Sets whether or not text in the textbox is highlighted when the textbox receives the focus")> _
    Public Property HighlightText() As Boolean
        Get
            Return _mbHighlightText
        End Get
        Set(ByVal value As Boolean)
            _mbHighlightText = value
        End Set
    End Property
   
    <System.ComponentModel.Description("Extension Property: Sets which subset of keystrokes is accepted by the textbox" & vbCrLf & vbCrLf & _
        "All - all keystrokes like standard textbox" & vbCrLf & _
                        "LettersOnly - a-z, A-Z, space" & vbCrLf & _
                        "NumbersOnly - 0-9 plus minus sign, decimal point, thousands separator when allowed" & vbCrLf & _
                        "NoSpecialChar - a-z, A-Z, 0-9, space" & vbCrLf & _
                        "NumbersParenthesisAndX - 0-9,  signs :( ) * x +, decimal point, thousands separator when allowed" & vbCrLf & _
                        "PhoneChar - 0-9, (), -, space")> _
    Public Property KeyStrokes() As KeystrokeOption
        Get
            Return _meKeystrokeOption
        End Get
        Set(ByVal value As KeystrokeOption)
            _meKeystrokeOption = value
        End Set
    End Property
        
    <System.ComponentModel.Description("Extension Property: Sets whether or not one minus sign is accepted in the first character position when the _Keystrokes property is set to NumbersOnly")> _
    Public Property MinusSign() As Boolean
        Get
            Return _mbMinusSign
        End Get
        Set(ByVal value As Boolean)
            _mbMinusSign = value
        End Set
    End Property
        
    <System.ComponentModel.Description("Extension Property: Sets whether or not thousands separators are accepted when the _Keystrokes property is set to NumbersOnly")> _
    Public Property ThousandsSeparator() As Boolean
        Get
            Return _mbThousandsSeparator
        End Get
        Set(ByVal value As Boolean)
            _mbThousandsSeparator = value
        End Set
    End Property
    
    <System.ComponentModel.Description("Extension Property: Sets whether or not leading and trailing spaces are removed from the text when the textbox loses the focus")> _
    Public Property TrimSpaces() As Boolean
        Get
            Return _mbTrimSpaces
        End Get
        Set(ByVal value As Boolean)
            _mbTrimSpaces = value
        End Set
    End Property
        
    Protected Overrides Sub OnGotFocus(ByVal e As EventArgs)

        ' With highlighting on, the whole text is selected. Otherwise the caret goes after the
        ' last character with nothing selected. Both happen before the base raises GotFocus, so
        ' its handlers see the new selection.
        If _mbHighlightText Then
            SelectionStart = 0
            SelectionLength = Text.Length
        Else
            SelectionLength = 0
            SelectionStart = Text.Length
        End If
        MyBase.OnGotFocus(e)
    End Sub

    Protected Overrides Sub OnKeyDown(ByVal e As System.Windows.Forms.KeyEventArgs)

        ' The key name is compared in lower case. Decimal and Multiply are the numeric keypad
        ' keys, so a period or asterisk typed on the main keyboard counts as NothingSpecial.
        Select Case e.KeyCode.ToString.ToLower
            Case "decimal"
                meLastKeystroke = KeyPressed.NumberPadDecimal
            Case "space"
                meLastKeystroke = KeyPressed.SpaceBar
            Case "multiply"
                meLastKeystroke = KeyPressed.NumberPadFois
            Case Else
                meLastKeystroke = KeyPressed.NothingSpecial
        End Select
        MyBase.OnKeyDown(e)
    End Sub
    
    Protected Overrides Sub OnKeyPress(ByVal e As System.Windows.Forms.KeyPressEventArgs)

        'NO SPECIAL CHARACTERS
        'Range: LATIN_A-Z ; 0-9 ; SPACE
        '(???) Possible to consider LATIN_A-Z range for ASCII > 128 characters but sometimes safer not to.
        Select Case Asc(e.KeyChar)
            ' Backspace, Enter and the select-all, copy, paste and cut shortcuts are always let
            ' through, whatever the option, so editing, form keys and the clipboard keep working.
            Case miKEY_BACKSPACE, miKEY_ENTER, miKEY_CTRL_A, miKEY_CTRL_C, miKEY_CTRL_V, miKEY_CTRL_X
            ' Option All matches no case here, so its characters are never filtered.
            Case Else
                Select Case _meKeystrokeOption
                    Case KeystrokeOption.LettersOnly
                        AllowLettersOnly(e)
                    Case KeystrokeOption.NumbersOnly
                        AllowNumbersOnly(e)
                    Case KeystrokeOption.NoSpecialChar
                        AllowNoSpecialChar(e)
                    Case KeystrokeOption.PhoneChar
                        AllowPhoneChar(e)
                    Case KeystrokeOption.DecompositionChar
                        AllowDecompositionChar(e)
                End Select
        End Select
        ' The base call comes after filtering, so KeyPress handlers see Handled already set for a
        ' rejected key.
        MyBase.OnKeyPress(e)
    End Sub

    Protected Overrides Sub OnLeave(ByVal e As System.EventArgs)
        ' Trimming runs before the base raises Leave, so Leave handlers get the trimmed text.
        ' Assigning Text also raises TextChanged.
        If _mbTrimSpaces = True Then
            Me.Text = Me.Text.Trim
        End If
        MyBase.OnLeave(e)
    End Sub
    
    Private Sub AllowLettersOnly(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        With e
            ' Characters in the ranges a to z and A to Z pass, as does the space. Any other
            ' character is rejected with a beep.
            If Not ((.KeyChar >= mtLOWER_A And .KeyChar <= mtLOWER_Z) Or _
                    (.KeyChar >= mtUPPER_A And .KeyChar <= mtUPPER_Z) Or _
                    (.KeyChar = mtSPACE)) Then
                DumpKeystroke(e)
            End If
        End With
    End Sub
    
    Private Sub AllowNumbersOnly(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim tKeystroke As String
        Dim mbConvertPeriod As Boolean
        Dim mbDumpKeystroke As Boolean
        ' A replacement sent by SendKeys comes back through here as a new key press. The flag lets
        ' it in without checks, so the rules below do not reject a sent decimal or separator.
        If mbIgnoreKeystroke Then
            mbIgnoreKeystroke = False
            
        Else
            
            tKeystroke = e.KeyChar

            mbConvertPeriod = False
            ' The keypad decimal key is always treated as the culture's decimal separator. For
            ' example, with a decimal separator of ",", the keypad key that yields "." has its "."
            ' suppressed and "," sent. The space bar becomes the group separator only when that
            ' separator has character code 160.
            Select Case meLastKeystroke
                Case KeyPressed.NumberPadDecimal
                    tKeystroke = mtDecimal
                    mbConvertPeriod = True
                Case KeyPressed.SpaceBar
                    If Asc(mtSeparator) = 160 Then
                        tKeystroke = mtSeparator
                        mbConvertPeriod = True
                    End If
            End Select

            mbDumpKeystroke = False
            ' Cases are tested in order against the possibly substituted keystroke. Anything that
            ' is not the minus, decimal or group sign must be a digit.
            Select Case tKeystroke
               
                Case mtMinus
                    'Minus allowed only at beginning
                    If _mbMinusSign Then
                        ' The minus sign is accepted only when the selection starts at position 0,
                        ' and not in front of a minus sign that the selection leaves in place.
                        If SelectionStart > 0 Or (SelectionLength = 0 And Text.StartsWith(mtMinus)) Then
                            mbDumpKeystroke = True
                        End If
                    Else
                        mbDumpKeystroke = True
                    End If
                              
                Case mtDecimal
                    ' The check runs on the text with the selection removed, since typing replaces
                    ' it. For example, text "1.5" with ".5" selected leaves "1", so a new decimal
                    ' point is accepted. With only "5" selected, "1." still holds one, so the key
                    ' is rejected.
                    If _mbDecimalPoint Then
                        'Only one decimal point allowed, the selected text being replaced
                        If Text.Remove(SelectionStart, SelectionLength).IndexOf(CChar(mtDecimal)) > -1 Then
                            mbDumpKeystroke = True
                        Else
                            ' A key already typed as the decimal character passes as is. A
                            ' converted keypad key is suppressed silently and the culture's
                            ' character is sent instead.
                            If mbConvertPeriod Then
                                DumpKeystroke(e, False)
                                mbIgnoreKeystroke = True
                                SendKeys.Send(mtDecimal)
                            End If
                        End If
                    Else
                        mbDumpKeystroke = True
                    End If

                Case mtSeparator
                    ' Group separators are not counted or positioned, so any number of them may be
                    ' typed anywhere.
                    If _mbThousandsSeparator Then
                        If mbConvertPeriod Then
                            DumpKeystroke(e, False)
                            mbIgnoreKeystroke = True
                            SendKeys.Send(mtSeparator)
                        End If
                    Else
                        mbDumpKeystroke = True
                    End If

                Case Else
                    ' Any character outside 0 to 9 is rejected. This includes a period typed on
                    ' the main keyboard when the culture's decimal separator differs.
                    If e.KeyChar < mtZERO Or e.KeyChar > mtNINE Then
                        mbDumpKeystroke = True
                    End If
                    
            End Select
            
            If mbDumpKeystroke Then
                DumpKeystroke(e)
            End If
        End If
    End Sub

    Private Sub AllowNoSpecialChar(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        With e
            ' Same test as AllowLettersOnly, with the digit range added.
            If Not ((.KeyChar >= mtLOWER_A And .KeyChar <= mtLOWER_Z) Or _
                    (.KeyChar >= mtUPPER_A And .KeyChar <= mtUPPER_Z) Or _
                    (.KeyChar >= mtZERO And .KeyChar <= mtNINE) Or _
                    (.KeyChar = mtSPACE)) Then
                DumpKeystroke(e)
            End If
        End With

    End Sub

    Private Sub AllowPhoneChar(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        With e
            ' Digits, the dash, both parentheses and the space pass. Letters, plus and every other
            ' sign are rejected with a beep.
            If Not ((.KeyChar >= mtZERO And .KeyChar <= mtNINE) Or _
                    (.KeyChar = mtDASH) Or _
                    (.KeyChar = mtLEFT_PAREN) Or _
                    (.KeyChar = mtRIGHT_PAREN) Or _
                    (.KeyChar = mtSPACE)) Then
                DumpKeystroke(e)
            End If
        End With
    End Sub
    
    ''' <summary>
    ''' Accepts digits and the listed signs with no limit on count or position and no minus-sign
    ''' rule. It uses the same keypad substitutions as AllowNumbersOnly, plus the keypad multiply
    ''' key sent as a lowercase x.
    ''' </summary>
    Private Sub AllowDecompositionChar(ByVal e As System.Windows.Forms.KeyPressEventArgs)
        Dim tKeystroke As String
        Dim mbConvertPeriod As Boolean
        Dim mbDumpKeystroke As Boolean
        If mbIgnoreKeystroke Then
            mbIgnoreKeystroke = False
            
        Else
            
            tKeystroke = e.KeyChar

            mbConvertPeriod = False
            Select Case meLastKeystroke
                Case KeyPressed.NumberPadDecimal
                    tKeystroke = mtDecimal
                    mbConvertPeriod = True
                Case KeyPressed.SpaceBar
                    If Asc(mtSeparator) = 160 Then
                        tKeystroke = mtSeparator
                        mbConvertPeriod = True
                    End If
                Case KeyPressed.NumberPadFois
                    tKeystroke = mtFois
                    mbConvertPeriod = True
            End Select

            mbDumpKeystroke = False
            Select Case tKeystroke
             
                ' Unlike the numbers filter, several decimal separators may be typed here.
                Case mtDecimal
                    If _mbDecimalPoint Then
                        If mbConvertPeriod Then
                            DumpKeystroke(e, False)
                            mbIgnoreKeystroke = True
                            SendKeys.Send(mtDecimal)
                        End If
                    Else
                        mbDumpKeystroke = True
                    End If

                Case mtSeparator
                    ' When the group separator has code 160 and separators are turned off, a space
                    ' bar press mapped to the separator lands here and is rejected. A space that
                    ' reaches the Case Else is accepted.
                    If _mbThousandsSeparator Then
                        If mbConvertPeriod Then
                            DumpKeystroke(e, False)
                            mbIgnoreKeystroke = True
                            SendKeys.Send(mtSeparator)
                        End If
                    Else
                        mbDumpKeystroke = True
                    End If

                Case mtFois
                    ' An x typed directly is accepted unchanged. Only the keypad multiply key,
                    ' whose own character is suppressed, is replaced by a sent x.
                    If mbConvertPeriod Then
                        DumpKeystroke(e, False)
                        mbIgnoreKeystroke = True
                        SendKeys.Send(mtLOWER_Fois)
                    End If
                
                Case Else
                    ' The first test rejects non-digits and the second lets the listed signs back
                    ' in, so a key passes if it is a digit or in that list. For example, "X" fails
                    ' the digit test, then matches the uppercase entry and is kept. A "*" typed on
                    ' the main keyboard matches neither and is rejected.
                    If e.KeyChar < mtZERO Or e.KeyChar > mtNINE Then
                        mbDumpKeystroke = True
                    End If
                    If e.KeyChar = mtDASH Or _
                            e.KeyChar = mtLEFT_PAREN Or _
                            e.KeyChar = mtRIGHT_PAREN Or _
                            e.KeyChar = mtLOWER_Fois Or _
                            e.KeyChar = mtUPPER_Fois Or _
                            e.KeyChar = mtPLUS Or _
                            e.KeyChar = mtDecimal Or _
                            e.KeyChar = mtSeparator Or _
                            e.KeyChar = mtFois Or _
                            e.KeyChar = mtSPACE Then
                        
                        mbDumpKeystroke = False
                    End If
            End Select
            
            If mbDumpKeystroke Then
                DumpKeystroke(e)
            End If
        End If
    End Sub
        
    ''' <summary>
    ''' Setting Handled keeps the character out of the text. The beep is skipped when a key is being
    ''' silently replaced by a sent one.
    ''' </summary>
    Private Sub DumpKeystroke(ByVal e As System.Windows.Forms.KeyPressEventArgs, Optional ByVal soundBeep As Boolean = True)
        
        e.Handled = True
        If soundBeep Then
            Beep()
        End If
    End Sub
End Class
