Imports System.Reflection
Imports CarreLive

Public Class ExtendedTextboxTests

    '##############################################################################################
    ''' <summary>Tape chaque caractère comme le clavier, KeyDown puis KeyPress ; rend ceux qui passent.</summary>
    Private Shared Function Taper(ByVal boite As ExtendedTextbox, ByVal touches As String) As String

        Dim passes As String = ""
        For Each caractere As Char In touches
            Dim touche As New KeyPressEventArgs(caractere)
            ' Each character goes through OnKeyDown and then OnKeyPress. A space sends Keys.Space
            ' and every other character sends Keys.None. Only the Handled flag from KeyPress
            ' decides whether the character counts as passed.
            Appeler(boite, "OnKeyDown", New KeyEventArgs(If(caractere = " "c, Keys.Space, Keys.None)))
            Appeler(boite, "OnKeyPress", touche)
            If Not touche.Handled Then passes &= caractere
        Next
        Return passes

    End Function
    '##############################################################################################
    Private Shared Sub Appeler(ByVal boite As ExtendedTextbox, ByVal nom As String, ByVal e As EventArgs)

        ' The protected On… methods are invoked by reflection, so the control's overrides run as
        ' they would for a real keystroke, without focus or a shown window.
        GetType(ExtendedTextbox).GetMethod(nom, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(boite, {e})

    End Sub
    '##############################################################################################
    <Fact>
    Public Sub LesCasesDuJeuNeLaissentPasserQueLesChiffres()

        Using jeu As New Frm_Main()
            Dim appuis As Integer, frappes As String = ""
            ' These handlers are added from outside the control, the way other code would
            ' subscribe.
            AddHandler jeu.Box5.KeyDown, Sub() appuis += 1
            AddHandler jeu.Box5.KeyPress, Sub(s, e) frappes &= e.KeyChar
            ' Ni signe moins, ni virgule, ni séparateur de milliers ; le retour arrière et Ctrl+A, C,
            ' V, X passent.
            Dim raccourcis As String = ChrW(8) & ChrW(1) & ChrW(3) & ChrW(22) & ChrW(24)
            ' From "0-1.2,a 9" the minus, point, comma, letter and space are refused, which leaves
            ' "0129". The five control characters follow unchanged.
            Dim tapees As String = "0-1.2,a 9" & raccourcis
            Assert.Equal("0129" & raccourcis, Taper(jeu.Box5, tapees))
            ' Les abonnés de la case reçoivent chaque touche.
            Assert.Equal(tapees.Length, appuis)
            ' The refused characters still reach subscribers. Refusal therefore only sets Handled;
            ' it does not swallow the event.
            Assert.Equal(tapees, frappes)
        End Using

    End Sub
    '##############################################################################################
    <Theory>
    <InlineData(ExtendedTextbox.KeystrokeOption.LettersOnly, "aZ q", "1-é(")>
    <InlineData(ExtendedTextbox.KeystrokeOption.NoSpecialChar, "aZ 1", "-é(+")>
    <InlineData(ExtendedTextbox.KeystrokeOption.PhoneChar, "01-( )", "a+x#")>
    <InlineData(ExtendedTextbox.KeystrokeOption.DecompositionChar, "2x3X(1)+-", "ay#é")>
    <InlineData(ExtendedTextbox.KeystrokeOption.All, "a1-é#", "")>
    Public Sub ChaqueOptionNeLaissePasserQueSesCaracteres(ByVal choix As ExtendedTextbox.KeystrokeOption, ByVal acceptes As String, ByVal refuses As String)

        Using boite As New ExtendedTextbox With {.KeyStrokes = choix}
            ' Typing the accepted characters followed by the refused ones must give back exactly
            ' the accepted ones, in order. For example, PhoneChar keeps "01-( )" and drops "a+x#".
            ' The All row has nothing to refuse.
            Assert.Equal(acceptes, Taper(boite, acceptes & refuses))
        End Using

    End Sub
    '##############################################################################################
    <Fact>
    Public Sub LeTexteEstSurligneOuLeCurseurMisAuBoutQuandLaCasePrendLeFocus()

        Using fenetre As New Form
            Dim surlignee As New ExtendedTextbox With {.Text = "123", .HighlightText = True}
            Dim simple As New ExtendedTextbox With {.Text = "4567", .HighlightText = False, .Top = 30}
            fenetre.Controls.AddRange({surlignee, simple})
            ' The form must be shown before Focus can actually give focus and raise GotFocus.
            fenetre.Show()
            Dim recus As Integer
            AddHandler simple.GotFocus, Sub() recus += 1

            simple.Focus()
            ' GotFocus fires once. Without highlighting, the caret goes to the end of "4567", at
            ' position 4, with nothing selected.
            Assert.Equal(1, recus)
            Assert.Equal({4, 0}, {simple.SelectionStart, simple.SelectionLength})
            surlignee.Focus()
            ' With HighlightText, all of "123" is selected: start 0, length 3.
            Assert.Equal({0, 3}, {surlignee.SelectionStart, surlignee.SelectionLength})
        End Using

    End Sub
    '##############################################################################################
    <Fact>
    Public Sub LesEspacesAutourSontRetiresEnQuittantLaCaseSiTrimSpaces()

        Using fenetre As New Form
            Dim taillee As New ExtendedTextbox With {.TrimSpaces = True}
            Dim brute As New ExtendedTextbox With {.TrimSpaces = False, .Top = 30}
            fenetre.Controls.AddRange({taillee, brute})
            fenetre.Show()
            Dim quittee As String = Nothing
            ' Text is read inside a Leave handler, which checks that the spaces are already gone
            ' when Leave subscribers run.
            AddHandler taillee.Leave, Sub() quittee = taillee.Text

            ' Saisir focuses the box, sets its text, then moves focus to the other box, which
            ' raises Leave on the first.
            Saisir(taillee, " 12 ", brute)
            Assert.Equal("12", quittee)
            Saisir(brute, " 34 ", taillee)
            ' Leaving brute keeps " 34 " as it was and does not touch the text already trimmed in
            ' taillee.
            Assert.Equal("12", taillee.Text)
            Assert.Equal(" 34 ", brute.Text)
        End Using

    End Sub

End Class
