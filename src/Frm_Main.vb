' Runs a magic-square puzzle: the player picks a range for the target sum, the form builds a 3×3
' grid whose rows, columns and both diagonals all add up to that sum, shows three cells and asks
' for the other six. The two range boxes feed NumberMin and NumberMax through TextChanged on each
' numeric edit and through Validating, which clamps and orders the bounds. ButtonGenerer calls
' CreerCarre, which draws S, fills Nb and sets up the nine boxes. Each box's Validating checks its
' entry against Nb and counts ReponseRestant down; at zero, PartieGagne runs and re-enables the
' button for the next grid.
Imports System.ComponentModel

Public Class Frm_Main

    ''' <summary>
    ''' Upper limit for either range box. VerifierValiditerDeMinEtMax resets the Max box to this
    ''' value when it is exceeded.
    ''' </summary>
    Private ReadOnly iBorneSup As Integer = 999
    ''' <summary>
    ''' Lower limit for both range boxes. It is also the fallback value when a box holds empty or
    ''' non-numeric text.
    ''' </summary>
    Private ReadOnly iBorneInf As Integer = 12
    Private S As Integer  ' somme des 3 ou plusieurs carrés
    ''' <summary>
    ''' Grid values in reading order. A box whose Tag is k holds Nb(k - 1), and Box_Validating
    ''' relies on that mapping.
    ''' </summary>
    Private ReadOnly Nb(8) As Integer   'tableau pour les 9 numeros
    Private NumberMin As Integer = 12  'le bas de l'intervalle choisi
    Private NumberMax As Integer = 12  'le haut de l'intervalle choisi
    Private ReponseRestant As Integer    'affiche le nb de réponse restant 6 --> 0
    Private pts As Integer = 1  'compte le nombre de parties gagnées
    ''' <summary>
    ''' One shared generator serves every draw: the target, n1, n3 and the choice of revealed cells.
    ''' </summary>
    Private Shared ReadOnly rand As New Random()
    '##############################################################################################
    Private Sub Frm_Main_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown


        'désactive le comportement d'un lien cliquable. Pour Tab
        LinkLabelStop.TabStop = False
        ' Set before the first grid; Box_Validating turns the stop link's tab stop back on once
        ' one answer or fewer remains.
        LinkLabel1.TabStop = False
        ' Handled on Shown, not Load: Mono maps the window only after Load, and the form must
        ' stand behind the modal welcome dialog.
        Initialiser()
        ' Bienvenue
        Dialog1.ShowDialog()

    End Sub
    '##############################################################################################
    Private Sub ButtonGenerer_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ButtonGenerer.Click

        ' CreerCarre is called before the button is disabled. Its call to Initialiser focuses this
        ' button, and PartieGagne re-enables it only after a win.
        CreerCarre()
        ButtonGenerer.Enabled = False

    End Sub
    '##############################################################################################
    Private Function IsMinSmallerThanMax() As Boolean

        ' Besides the order of the bounds, the upper bound must also be at least iBorneInf.
        Return NumberMin <= NumberMax And NumberMax >= iBorneInf

    End Function
    '##############################################################################################
    Private Sub VerifierValiditerDeMinEtMax(ByVal sender As Object, ByVal e As EventArgs)

        ' Accepts the pair when Min is at least iBorneInf and Max is at most iBorneSup. Otherwise
        ' the box that raised the event is reset and the check runs again. For example, Min "5"
        ' with Max "50" sets Min to 12, and the second pass accepts 12 and 50.
        If CInt(ExtendedTextboxMin.Text) >= iBorneInf And CInt(ExtendedTextboxMax.Text) <= iBorneSup Then
            If CInt(ExtendedTextboxMax.Text) < iBorneInf Then
                ExtendedTextboxMax.Text = CStr(iBorneInf)
            End If
            If CInt(ExtendedTextboxMin.Text) < iBorneInf Then
                ExtendedTextboxMin.Text = CStr(iBorneInf)
            End If
        Else
            If sender Is ExtendedTextboxMax Then
                ' Writing Text also raises the box's TextChanged, so NumberMax is updated there
                ' before the recursive call.
                ExtendedTextboxMax.Text = iBorneSup
            ElseIf sender Is ExtendedTextboxMin Then
                ExtendedTextboxMin.Text = iBorneInf
            End If
            VerifierValiditerDeMinEtMax(sender, e)
        End If

        ' Both fields are always reloaded from the boxes, so they match the text even when only
        ' one box was edited.
        NumberMax = CInt(ExtendedTextboxMax.Text)
        NumberMin = CInt(ExtendedTextboxMin.Text)

    End Sub
    '##############################################################################################
    Private Sub ExtendedTextboxMin_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ExtendedTextboxMin.TextChanged

        ' Updates the field on each keystroke that leaves a number. Other text is left alone until
        ' Validating replaces it.
        If Not String.IsNullOrEmpty(ExtendedTextboxMin.Text) AndAlso IsNumeric(ExtendedTextboxMin.Text) Then

            Try
                NumberMin = CInt(ExtendedTextboxMin.Text)

            Catch ex As ApplicationException
                MsgBox("Problème avec la conversion de la borne inférieure." & vbCrLf & ex.Message)

            End Try

        End If

    End Sub
    '##############################################################################################
    Private Sub ExtendedTextboxMin_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ExtendedTextboxMin.Validating

        If Not String.IsNullOrEmpty(ExtendedTextboxMin.Text) AndAlso IsNumeric(ExtendedTextboxMin.Text) Then

            Try
                ' The bounds are clamped first, so the order test below compares values that are
                ' already inside 12..999.
                VerifierValiditerDeMinEtMax(sender, e)

                If Not IsMinSmallerThanMax() Then
                    MessageBox.Show("La valeur maximale doit être >= à la valeur minimale.", _
                        "Valeur invalide ", MessageBoxButtons.OK)

                    'on recale les bornes pour étre cohérent
                    NumberMax = NumberMin
                    ' When Min is edited past Max, Max is raised to Min. For example, Min 40 with
                    ' Max 20 gives 40 and 40.
                    ExtendedTextboxMax.Text = CStr(NumberMax)
                    ExtendedTextboxMin.Text = CStr(NumberMin)
                End If

            Catch ex As ApplicationException
                MsgBox("Problème avec la conversion." & vbCrLf & ex.Message)
            End Try

        Else
            ' Empty or non-numeric text falls back to iBorneInf. The resulting TextChanged
            ' updates NumberMin.
            ExtendedTextboxMin.Text = CStr(iBorneInf)
        End If

    End Sub
    '##############################################################################################
    Private Sub ExtendedTextboxMax_TextChanged(ByVal sender As Object, ByVal e As EventArgs) Handles ExtendedTextboxMax.TextChanged

        If Not String.IsNullOrEmpty(ExtendedTextboxMax.Text) AndAlso IsNumeric(ExtendedTextboxMax.Text) Then

            Try
                NumberMax = CInt(ExtendedTextboxMax.Text)

            Catch ex As ApplicationException
                MsgBox("Problème avec la conversion de la borne supérieure." & vbCrLf & ex.Message)

            End Try

        End If

    End Sub
    '##############################################################################################
    Private Sub ExtendedTextboxMax_Validating(ByVal sender As Object, ByVal e As CancelEventArgs) Handles ExtendedTextboxMax.Validating

        If Not String.IsNullOrEmpty(ExtendedTextboxMax.Text) AndAlso IsNumeric(ExtendedTextboxMax.Text) Then

            Try

                VerifierValiditerDeMinEtMax(sender, e)

                If Not IsMinSmallerThanMax() Then
                    MessageBox.Show("La valeur maximale doit être >= à la valeur minimale.", _
                        "Valeur invalide ", MessageBoxButtons.OK)

                    'on recale les bornes pour étre cohérent
                    NumberMin = NumberMax
                    ' Here the edited box is Max, so Min is lowered to it instead. For example,
                    ' Max 20 with Min 40 gives 20 and 20.
                    ExtendedTextboxMax.Text = CStr(NumberMax)
                    ExtendedTextboxMin.Text = CStr(NumberMin)
                End If

            Catch ex As ApplicationException
                MsgBox("Problème avec la conversion." & vbCrLf & ex.Message)

            End Try

        Else
            ' Empty or non-numeric text falls back to iBorneInf. The resulting TextChanged
            ' updates NumberMax.
            ExtendedTextboxMax.Text = CStr(iBorneInf)
        End If

    End Sub
    '##############################################################################################
    Private Sub CreerCarre()
        ' Resets every box to a blank read-only cell before the new grid is built. Six answers are
        ' expected because three of the nine cells are shown.
        Initialiser()
        ReponseRestant = 6

        LabelReponseRestant.Text = ReponseRestant.ToString & " réponses à trouver."

        ' The upper bound is NumberMax + 1 because Random.Next excludes it. NumberMin must not
        ' exceed NumberMax, or this throws.
        ' Rounding down to a multiple of 3 makes S / 3 a whole number for the centre cell. The
        ' result can be up to 2 below the drawn value, e.g. 31 gives 30.
        S = (rand.Next(NumberMin, NumberMax + 1) \ 3) * 3

        ' affiche le total à atteindre
        LabelCible.Text = S

        Dim n3 As Integer
        ' With n1 + n2 = 2S/3, every line through the centre sums to S and the centre is S/3. For
        ' S = 30, n1 falls in 2..18; taking n1 = 7 gives n2 = 13.
        Dim n1 As Integer = rand.Next(2, ((2 * S) \ 3 - 1))
        Dim n2 As Integer = ((2 * S) \ 3) - n1

        ' n3 is drawn from a range that depends on which of n1 and n2 is larger. For n1 = 7 and n2
        ' = 13, it comes from 6..19.
        If n2 > n1 Then
            n3 = rand.Next(n2 - n1, n2 + n1)
        ElseIf n2 <= n1 Then

            n3 = rand.Next(1, (2 * n2 - 1))
        End If

        ' With S = 30, n1 = 7, n2 = 13 and n3 = 8, the grid is 7 18 5 / 8 10 12 / 15 2 13. Each
        ' row, column and diagonal sums to 30.
        Nb(0) = n1
        Nb(1) = 2 * n2 - n3
        Nb(2) = S - n1 + n3 - 2 * n2
        Nb(3) = n3
        Nb(4) = S - n1 - n2
        Nb(5) = n1 - n3 + n2
        Nb(6) = S - n1 - n3
        Nb(7) = n1 + n3 - n2
        Nb(8) = n2

        ' l'indice de cette ligne sert à rendre 3 box invisibles
        ' Chaque élément du tableau est un entier à 3 chiffres(1-9)
        ' qui définit 3 box à rendre invisibles.
        ' Ex: 678, ( sschéma 2) box invisibles: 6,7,8 .
        Dim SIndex As Integer
        ' 64 three-digit entries, each with increasing digits from 1 to 9. The digits are compared
        ' with the box Tags to choose the three cells that are shown.
        Dim IndexBox() As Integer = {124, 125, 126, 127, 128, 129, _
                                     134, 135, 136, 137, 138, 139, _
                                     145, 146, _
                                     148, 149, _
                                     156, 157, 158, _
                                     167, _
                                     169, _
                                     178, 179, _
                                     189, 234, 235, 236, 237, 238, 239, _
                                     247, _
                                     257, _
                                     259, _
                                     269, _
                                     278, 279, _
                                     289, 345, _
                                     346, 347, _
                                     349, 356, _
                                     358, 359, 367, 368, _
                                     378, 379, 389, 457, _
                                     459, _
                                     467, _
                                     469, _
                                     478, 479, _
                                     489, 567, _
                                     569, _
                                     578, 579, _
                                     589, _
                                     678, 679, _
                                     689}

        ' Random.Next excludes its upper bound, so the index runs from 0 to 63.
        SIndex = IndexBox(rand.Next(0, 64))
        Dim u, d, t As Integer ' les trois boxes cachés

        ' Splits the entry into its digits. For example, 247 gives u = 2, d = (247 - 200) \ 10 = 4
        ' and t = 247 - 200 - 40 = 7.
        u = SIndex \ 100
        d = (SIndex - 100 * u) \ 10
        t = SIndex - 100 * u - 10 * d


        ' The typed loop casts every control in PanelCarre to ExtendedTextbox, so any other
        ' control placed in the panel would throw InvalidCastException.
        For Each ctrl As ExtendedTextbox In Me.PanelCarre.Controls
            ctrl.Visible = False

        Next

        ' affecter au textbox chaque numero
        Box1.Text = Nb(0)
        Box2.Text = Nb(1)
        Box3.Text = Nb(2)

        Box4.Text = Nb(3)
        Box5.Text = Nb(4)
        Box6.Text = Nb(5)

        Box7.Text = Nb(6)
        Box8.Text = Nb(7)
        Box9.Text = Nb(8)

        For Each ctrl As ExtendedTextbox In Me.PanelCarre.Controls

            ' Boxes whose Tag matches a digit keep their value as a fixed, disabled clue. Every
            ' other box is cleared and made editable for the player.
            If CInt(ctrl.Tag) = u Or CInt(ctrl.Tag) = d Or CInt(ctrl.Tag) = t Then
                ctrl.Enabled = False
                ctrl.ReadOnly = True
                ctrl.Visible = True
                ctrl.BackColor = Color.Goldenrod
                ctrl.BorderStyle = BorderStyle.None
            Else
                ctrl.ReadOnly = False
                ctrl.Enabled = True
                ctrl.Text = ""
                ctrl.Visible = True
                ctrl.BackColor = Color.DarkKhaki
                ctrl.BorderStyle = BorderStyle.FixedSingle
            End If

        Next

    End Sub
    '##############################################################################################
    Private Sub Box_Validating(ByVal sender As Object, ByVal e As EventArgs) Handles Box1.Validating, Box2.Validating, Box3.Validating, _
    Box4.Validating, Box5.Validating, Box6.Validating, Box7.Validating, _
    Box8.Validating, Box9.Validating

        ' Only editable boxes reach this handler with input; clues and already-solved boxes are
        ' disabled.
        Dim Zone As ExtendedTextbox = CType(sender, ExtendedTextbox)

        If Not String.IsNullOrEmpty(Zone.Text) _
        AndAlso IsNumeric(Zone.Text) Then
            ' The comparison is between strings, so an entry counts only if it matches Nb's
            ' ToString exactly; "07" for 7 is marked wrong.
            If Zone.Text = Nb(CInt(Zone.Tag) - 1).ToString Then
                ' Disabling the box stops a correct answer from being counted twice.
                Zone.Enabled = False
                ReponseRestant -= 1
                If ReponseRestant > 1 Then
                    LabelReponseRestant.Text = ReponseRestant.ToString & " réponses à trouver."
                ElseIf ReponseRestant = 1 Then

                    LabelReponseRestant.Text = "Dernière réponse à trouver. Vérifie avec la tabulation."
                Else
                    LabelReponseRestant.Text = "Tu as tout trouvé."

                End If

                If ReponseRestant = 0 Then PartieGagne()
            Else
                ' The red text stays until the box is emptied, when EffaceFormatCouleur sets it
                ' back to black.
                Zone.ForeColor = Color.Red
                PlaySoundPerdu()
            End If

        End If
        ' Runs on every validation, including empty boxes, so the stop link can be reached by Tab
        ' once one answer or fewer is left.
        If ReponseRestant <= 1 Then
            'permet de tabuler jusqu'au bouton recommencer
            LinkLabelStop.TabStop = True
        Else
            LinkLabelStop.TabStop = False
        End If
    End Sub
    '##############################################################################################
    Private Sub EffaceFormatCouleur(ByVal sender As Object, ByVal e As EventArgs) Handles Box1.TextChanged, Box2.TextChanged, Box3.TextChanged, _
    Box4.TextChanged, Box5.TextChanged, Box6.TextChanged, Box7.TextChanged, _
    Box8.TextChanged, Box9.TextChanged

        Dim Zone As ExtendedTextbox = CType(sender, ExtendedTextbox)
        If String.IsNullOrEmpty(Zone.Text) Then
            Zone.ForeColor = Color.Black
        End If

    End Sub
    '##############################################################################################
    Private Sub PlaySoundGagne()
        'sound blop
        My.Computer.Audio.Play(My.Resources.BLOOP, AudioPlayMode.Background)
    End Sub
    '##############################################################################################
    Private Sub PlaySoundPerdu()
        'sound BOING
        My.Computer.Audio.Play(My.Resources.BOING, AudioPlayMode.Background)
    End Sub
    '##############################################################################################
    Private Sub Initialiser()

        ' Like the loop in CreerCarre, this assumes every control in PanelCarre is an
        ' ExtendedTextbox.
        For Each eBox As ExtendedTextbox In Me.PanelCarre.Controls
            eBox.ReadOnly = True
            eBox.Visible = True
            eBox.Text = ""
            eBox.BackColor = Color.Goldenrod
            eBox.BorderStyle = BorderStyle.None
        Next

        ButtonGenerer.Focus()
        LabelReponseRestant.Text = ""
        PictureBoxWin.Hide()
        PanelBravo.Hide()


    End Sub
    '##############################################################################################
    Private Sub PartieGagne()

        ' pts starts at 1, so the first win shows "Partie n°2".
        pts += 1
        LinkLabelStop.Text = "Partie n°" & pts.ToString
        ButtonGenerer.Enabled = True

        PlaySoundGagne()

        'affiche l'image 
        PictureBoxWin.Show()

        'affiche bravo
        PanelBravo.Show()

    End Sub
    '##############################################################################################
    Private Sub VisitLink()

        ' The link is marked as visited before the browser starts, so it stays marked even if
        ' Process.Start throws.
        LinkLabel1.LinkVisited = True
        ' Lance le navigateur web.
        System.Diagnostics.Process.Start("http://www.garralio.info")

    End Sub
    '##############################################################################################
    Private Sub LinkLabel1_LinkClicked(ByVal sender As Object, ByVal e As _
        System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel1.LinkClicked

        ' Any exception raised while starting the browser is caught here and reported with a
        ' message box.
        Try
            VisitLink()
        Catch ex As Exception
            ' Aucun navigateur n'est peut-être disponible
            MessageBox.Show("Impossible d'ouvrir le lien dans votre navigateur.")

        End Try

    End Sub


End Class
