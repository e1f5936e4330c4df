''' <summary>
''' Sets the bounds to 40 and 60, creates a grid and checks it against the hidden solution read by
''' reflection. The target must be a multiple of 3 and within range, and every row, column and
''' diagonal must sum to it. Exactly three boxes show their number read-only and disabled, while the
''' other six stay empty and editable.
''' </summary>
Public Class GrilleTests

    '##############################################################################################
    <Fact>
    Public Sub CreerUneGrilleTireUnCarreMagiqueDontTroisCasesSontMontrees()

        Using jeu = OuvrirJeu()
            Saisir(jeu.ExtendedTextboxMax, "60", jeu.ExtendedTextboxMin)
            Saisir(jeu.ExtendedTextboxMin, "40", jeu.ButtonGenerer)
            jeu.ButtonGenerer.PerformClick()

            Dim cible = CInt(jeu.LabelCible.Text)
            ' In any 3×3 magic square the line sum is three times the centre, so the target must
            ' divide by 3.
            Assert.Equal(0, cible Mod 3)
            Assert.InRange(cible, 38, 60)
            Dim nb = Solution(jeu)
            ' Les trois lignes, les trois colonnes et les deux diagonales.
            For Each ligne In {({0, 1, 2}), ({3, 4, 5}), ({6, 7, 8}), ({0, 3, 6}), ({1, 4, 7}), ({2, 5, 8}), ({0, 4, 8}), ({2, 4, 6})}
                Assert.Equal(cible, ligne.Sum(Function(i) nb(i)))
            Next

            Dim montrees = Cases(jeu).Where(Function(boite) boite.ReadOnly).ToList()
            Assert.Equal(3, montrees.Count)
            For Each boite In Cases(jeu)
                Dim montree = montrees.Contains(boite)
                ' Tag holds a 1-based grid position, so Tag minus 1 indexes the solution array.
                Assert.Equal(If(montree, nb(CInt(boite.Tag) - 1).ToString, ""), boite.Text)
                Assert.Equal(Not montree, boite.Enabled)
            Next
            Assert.Equal("6 réponses à trouver.", jeu.LabelReponseRestant.Text)
            Assert.False(jeu.ButtonGenerer.Enabled)
        End Using

    End Sub

End Class
