Imports System.Reflection

''' <summary>
''' Starts the whole program the way it really starts, then checks that the main game form opens
''' behind the welcome dialog with its resources and default values.
''' </summary>
Public Class DemarrageTests

    '##############################################################################################
    <Fact>
    Public Sub LeProgrammeOuvreFrmMainDerriereLaBienvenue()

        Dim jeu As CarreLive.Frm_Main = Nothing
        Dim derriere, dessine As Boolean
        ' Main blocks until the last form closes, so FermerModales watches on a timer, hands the
        ' welcome dialog to the lambda while Main is still running, then clicks its OK.
        Dim vues = FermerModales(Sub() Global.CarreLive.My.MyApplication.Main(New String() {}),
                                 Sub(bienvenue)
                                     jeu = Application.OpenForms.OfType(Of CarreLive.Frm_Main)().Single()
                                     ' Sa fenêtre est déjà affichée à l'écran (Hwnd, la fenêtre X de Mono).
                                     Dim fenetreX = GetType(Form).Assembly.GetType("System.Windows.Forms.Hwnd")
                                     ' ObjectFromHandle turns the form's handle into Mono's
                                     ' internal window object, which is reached by reflection so
                                     ' that its Mapped property can be read.
                                     Dim hwnd = fenetreX.GetMethod("ObjectFromHandle").Invoke(Nothing, {jeu.Handle})
                                     derriere = CBool(fenetreX.GetProperty("Mapped").GetValue(hwnd))
                                     ' Les images et l'icône viennent des ressources de Frm_Main.
                                     dessine = jeu.Icon IsNot Nothing AndAlso jeu.PictureBoxWin.Image IsNot Nothing _
                                               AndAlso jeu.PanelCarre.BackgroundImage IsNot Nothing
                                     ' Une fois la bienvenue fermée, le joueur ferme le jeu et le programme s'arrête.
                                     Dim fermeture As New Timer With {.Interval = 50, .Enabled = True}
                                     ' The lambda runs while the welcome dialog is still shown, so
                                     ' the timer polls every 50 ms and only disposes itself and
                                     ' closes the game once the dialog is hidden, which lets Main
                                     ' return.
                                     AddHandler fermeture.Tick, Sub()
                                                                    If bienvenue.Visible Then Return
                                                                    fermeture.Dispose()
                                                                    jeu.Close()
                                                                End Sub
                                 End Sub)

        ' Exactly one modal window appears at startup, titled Bienvenue.
        Assert.Equal({"Bienvenue"}, vues)
        Assert.True(derriere)
        Assert.Equal("Carré magique Live !", jeu.Text)
        Assert.True(dessine)
        ' Both bounds and the target start at 12, so joining the three texts with " < " gives this
        ' string.
        Assert.Equal("12 < CIBLE < 12", jeu.ExtendedTextboxMin.Text & " < " & jeu.LabelCible.Text & " < " & jeu.ExtendedTextboxMax.Text)
        ' No grid exists yet, so all nine boxes are empty.
        Assert.All(Cases(jeu), Sub(boite) Assert.Equal("", boite.Text))
        Assert.Equal("Créer une grille", jeu.ButtonGenerer.Text)

    End Sub

End Class
