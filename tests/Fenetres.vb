Imports System.Reflection

' Les fenêtres se partagent l'écran : les tests passent l'un après l'autre.
<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

''' <summary>
''' Aides des tests : ouvrir le jeu comme le programme le fait, fermer les fenêtres modales
''' qu'il ouvre, taper et quitter une case.
''' </summary>
Friend Module Fenetres

    '##############################################################################################
    ''' <summary>
    ''' Lance action ; chaque fenêtre modale qui paraît pendant ce temps (bienvenue, message) est
    ''' passée à pendant, puis fermée par OK. Rend le titre de chaque bienvenue et le texte de
    ''' chaque message, dans l'ordre.
    ''' </summary>
    Function FermerModales(ByVal action As Action, Optional ByVal pendant As Action(Of Form) = Nothing) As List(Of String)

        Dim vues As New List(Of String)
        Dim minuteur As New Timer With {.Interval = 20}
        AddHandler minuteur.Tick,
            Sub()
                For Each modale As Form In Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal AndAlso f.Visible).ToList()
                    ' Le message de MessageBox est dans un champ de la fenêtre que Mono lui ouvre.
                    Dim message As FieldInfo = modale.GetType().GetField("msgbox_text", BindingFlags.NonPublic Or BindingFlags.Instance)
                    vues.Add(If(message Is Nothing, modale.Text, CStr(message.GetValue(modale))))
                    If pendant IsNot Nothing Then pendant(modale)
                    If TypeOf modale Is CarreLive.Dialog1 Then
                        CType(modale, CarreLive.Dialog1).OK_Button.PerformClick()
                    Else
                        modale.DialogResult = DialogResult.OK
                    End If
                Next
            End Sub
        minuteur.Start()
        Try
            action()
        Finally
            minuteur.Dispose()
        End Try
        Return vues

    End Function
    '##############################################################################################
    ''' <summary>Ouvre le jeu et ferme sa bienvenue.</summary>
    Function OuvrirJeu() As CarreLive.Frm_Main

        Dim jeu As New CarreLive.Frm_Main()
        Assert.Equal({"Bienvenue"}, FermerModales(AddressOf jeu.Show))
        Return jeu

    End Function
    '##############################################################################################
    ''' <summary>Écrit texte dans la case puis la quitte ; rend les messages qui ont paru.</summary>
    Function Saisir(ByVal boite As TextBox, ByVal texte As String, ByVal suivante As Control) As List(Of String)

        boite.Focus()
        boite.Text = texte
        Return FermerModales(Sub() suivante.Focus())

    End Function
    '##############################################################################################
    ''' <summary>Les neuf nombres de la grille tirée, ligne par ligne (Nb, privé à Frm_Main).</summary>
    Function Solution(ByVal jeu As CarreLive.Frm_Main) As Integer()

        Return CType(GetType(CarreLive.Frm_Main).GetField("Nb", BindingFlags.NonPublic Or BindingFlags.Instance).GetValue(jeu), Integer())

    End Function
    '##############################################################################################
    ''' <summary>Les neuf cases de la grille, ligne par ligne.</summary>
    Function Cases(ByVal jeu As CarreLive.Frm_Main) As CarreLive.ExtendedTextbox()

        Return {jeu.Box1, jeu.Box2, jeu.Box3, jeu.Box4, jeu.Box5, jeu.Box6, jeu.Box7, jeu.Box8, jeu.Box9}

    End Function

End Module
