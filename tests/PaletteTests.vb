Imports Autodesk.AutoCAD.ApplicationServices
Imports Autodesk.AutoCAD.DatabaseServices
Imports Xunit

Public Class PaletteTests

    'Nouveau dessin avec deux présentations créées par leur nom
    ' --------------------------------------------------------
    Private Shared Sub NouveauDessin()
        ' Add makes the new drawing both the active document and the working database, so each
        ' test starts from Model plus the two layouts created here, three in all.
        Application.DocumentManager.Add()
        LayoutManager.Current.CreateLayout("Présentation1")
        LayoutManager.Current.CreateLayout("Présentation2")
    End Sub

    'Double-clic sur la liste, tel que l'utilisateur le donne
    ' --------------------------------------------------------
    Private Shared Sub DoubleClic(ByVal liste As ListBox)
        ' OnDoubleClick is protected, so it is called through reflection to raise the list's
        ' DoubleClick event as a real double-click would, with no mouse and no shown window.
        GetType(Control).GetMethod("OnDoubleClick", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(liste, {EventArgs.Empty})
    End Sub

    <Fact>
    Public Sub LaCommandeAfficheLaPaletteDesPresentations()
        NouveauDessin()
        Dim commande As New Commandes
        commande.AffichagePalette()
        ' The second call must reuse the palette: the Single calls below fail if a second window
        ' or a second control was made.
        commande.AffichagePalette()
        Dim fenetre As Form = Windows.Forms.Application.OpenForms.Cast(Of Form).Single(Function(f) f.Text = "Présentations")
        Assert.True(fenetre.Visible)
        Dim controle As Control = fenetre.Controls.Find("Fen_UserControl", True).Single()
        Assert.Equal({"Model", "Présentation1", "Présentation2"}, CType(controle.Controls("ListBox_ListeDesPresentation"), ListBox).Items.Cast(Of String))
        Assert.Equal("Model", controle.Controls("Label_NomPresentation").Text)
        ' Three counts Model plus the two layouts created by NouveauDessin.
        Assert.Equal("3", controle.Controls("Label_NombreDePresentation").Text)
    End Sub

    <Fact>
    Public Sub LeDoubleClicRendCouranteLaPresentationChoisie()
        NouveauDessin()
        Dim controle As New Fen_UserControl
        controle.RemplissageListe()
        Dim liste As ListBox = controle.Controls("ListBox_ListeDesPresentation")
        ' With nothing selected, the double-click must leave Model current.
        DoubleClic(liste)
        Assert.Equal("Model", LayoutManager.Current.CurrentLayout)
        ' Setting SelectedItem selects the matching item by value, as a click on it would.
        liste.SelectedItem = "Présentation2"
        DoubleClic(liste)
        Assert.Equal("Présentation2", LayoutManager.Current.CurrentLayout)
        Assert.Equal("Présentation2", controle.Controls("Label_NomPresentation").Text)
        ' Le dessin du document reste utilisable : la liste se remplit encore.
        controle.RemplissageListe()
        Assert.Equal(3, liste.Items.Count)
    End Sub

    <Fact>
    Public Sub UserControl1ListeEtRendCouranteLesPresentations()
        NouveauDessin()
        ' The same checks run on UserControl1, found through the same child control names.
        Dim controle As New UserControl1
        controle.RemplissageListe()
        ' Filling twice must not append duplicates: the list must still hold exactly the three
        ' names.
        controle.RemplissageListe()
        Dim liste As ListBox = controle.Controls("ListBox_ListeDesPresentation")
        Assert.Equal({"Model", "Présentation1", "Présentation2"}, liste.Items.Cast(Of String))
        liste.SelectedItem = "Présentation1"
        DoubleClic(liste)
        Assert.Equal("Présentation1", LayoutManager.Current.CurrentLayout)
        Assert.Equal("Présentation1", controle.Controls("Label_NomPresentation").Text)
        ' Le dessin du document reste utilisable : la liste se remplit encore.
        controle.RemplissageListe()
        Assert.Equal(3, liste.Items.Count)
    End Sub

End Class
