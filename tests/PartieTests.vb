Imports System.Reflection

Public Class PartieTests

    ''' <summary>
    ''' This is the message box text shown when a bound change leaves the maximum below the minimum.
    ''' FermerModales returns it so the tests can compare message lists.
    ''' </summary>
    Private Const BornesInversees As String = "La valeur maximale doit être >= à la valeur minimale."

    '##############################################################################################
    <Fact>
    Public Sub UneBorneSousDouzeOuVideRevientADouze()

        Using jeu = OuvrirJeu()
            For Each borne In {jeu.ExtendedTextboxMin, jeu.ExtendedTextboxMax}
                For Each texte In {"5", ""}
                    ' Typing 5 or clearing either bound shows no message, and the bound reads 12
                    ' after leaving. This makes 12 both the floor and the value used for an empty
                    ' box.
                    Assert.Empty(Saisir(borne, texte, jeu.ButtonGenerer))
                    Assert.Equal("12", borne.Text)
                Next
            Next
            jeu.ButtonGenerer.PerformClick()
            ' With both bounds at 12, the only possible target is 12.
            Assert.Equal("12", jeu.LabelCible.Text)
        End Using

    End Sub
    '##############################################################################################
    <Fact>
    Public Sub DesBornesInverseesPrennentLaBorneQuiVientDEtreChangee()

        Using jeu = OuvrirJeu()
            ' Raising the minimum to 50, above the maximum of 12, shows the message once and pulls
            ' the maximum up to 50.
            Assert.Equal({BornesInversees}, Saisir(jeu.ExtendedTextboxMin, "50", jeu.ButtonGenerer))
            Assert.Equal("50", jeu.ExtendedTextboxMax.Text)

            ' Lowering the maximum to 20, below the minimum of 50, now pulls the minimum down to
            ' 20.
            Assert.Equal({BornesInversees}, Saisir(jeu.ExtendedTextboxMax, "20", jeu.ButtonGenerer))
            Assert.Equal("20", jeu.ExtendedTextboxMin.Text)

            jeu.ButtonGenerer.PerformClick()
            ' La cible vient des bornes choisies : 20 est ramené au multiple de 3 inférieur.
            Assert.Equal("18", jeu.LabelCible.Text)
        End Using

    End Sub
    '##############################################################################################
    <Fact>
    Public Sub UneReponseJusteSeVerrouilleEtUneFausseDevientRouge()

        Using jeu = OuvrirJeu()
            jeu.ButtonGenerer.PerformClick()
            ' The first enabled box is one of the six hidden ones. Tag minus 1 gives the index of
            ' its answer.
            Dim boite = Cases(jeu).First(Function(b) b.Enabled)
            Dim juste = Solution(jeu)(CInt(boite.Tag) - 1)

            ' Leaving the box with the answer plus one turns it red, but it stays editable and the
            ' count stays at 6.
            Saisir(boite, CStr(juste + 1), jeu.ExtendedTextboxMin)
            Assert.Equal(Color.Red, boite.ForeColor)
            Assert.True(boite.Enabled)
            Assert.Equal("6 réponses à trouver.", jeu.LabelReponseRestant.Text)

            ' Clearing the text resets the colour to black even without leaving the box.
            boite.Text = ""
            Assert.Equal(Color.Black, boite.ForeColor)

            ' The right answer locks the box and drops the count to 5.
            Saisir(boite, CStr(juste), jeu.ExtendedTextboxMin)
            Assert.False(boite.Enabled)
            Assert.Equal("5 réponses à trouver.", jeu.LabelReponseRestant.Text)
        End Using

    End Sub
    '##############################################################################################
    <Fact>
    Public Sub LaSixiemeReponseJusteGagneLaPartie()

        Using jeu = OuvrirJeu()
            jeu.ButtonGenerer.PerformClick()
            Dim nb = Solution(jeu)
            Dim libres = Cases(jeu).Where(Function(b) b.Enabled).ToList()
            ' Five of the six hidden boxes are filled correctly in turn, and the count message
            ' switches to its wording for the last one.
            For Each boite In libres.Take(5)
                Saisir(boite, CStr(nb(CInt(boite.Tag) - 1)), jeu.ExtendedTextboxMin)
            Next
            Assert.Equal("Dernière réponse à trouver. Vérifie avec la tabulation.", jeu.LabelReponseRestant.Text)
            Assert.False(jeu.PanelBravo.Visible)

            ' The sixth right answer wins. The bravo panel and picture appear, the link counts the
            ' next game as number 2, and the create button is enabled again.
            Saisir(libres.Last, CStr(nb(CInt(libres.Last.Tag) - 1)), jeu.ExtendedTextboxMin)
            Assert.Equal("Tu as tout trouvé.", jeu.LabelReponseRestant.Text)
            Assert.True(jeu.PanelBravo.Visible)
            Assert.True(jeu.PictureBoxWin.Visible)
            Assert.Equal("Partie n°2", jeu.LinkLabelStop.Text)
            Assert.True(jeu.ButtonGenerer.Enabled)

            ' La partie suivante repart d'une grille neuve.
            jeu.ButtonGenerer.PerformClick()
            Assert.False(jeu.PanelBravo.Visible)
            Assert.Equal("6 réponses à trouver.", jeu.LabelReponseRestant.Text)
        End Using

    End Sub
    '##############################################################################################
    <Fact>
    Public Sub LeLienDuSiteEstMarqueVisiteEtPrevientSansNavigateur()

        Using jeu = OuvrirJeu()
            ' OnLinkClicked is protected, so it is invoked by reflection to click the first link.
            ' FermerModales collects the error message box this opens.
            Dim clic As MethodInfo = GetType(LinkLabel).GetMethod("OnLinkClicked", BindingFlags.NonPublic Or BindingFlags.Instance)
            ' Cette machine n'a aucun navigateur : le jeu le dit au joueur.
            Dim messages = FermerModales(Sub() clic.Invoke(jeu.LinkLabel1, {New LinkLabelLinkClickedEventArgs(jeu.LinkLabel1.Links(0))}))

            ' The link is marked visited even though opening it failed.
            Assert.True(jeu.LinkLabel1.LinkVisited)
            Assert.Equal({"Impossible d'ouvrir le lien dans votre navigateur."}, messages)
        End Using

    End Sub

End Class
