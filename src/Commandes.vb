Imports Autodesk.AutoCAD.Runtime
Imports Autodesk.AutoCAD.Windows

Public Class Commandes
    Private Shared Palette As PaletteSet
    Private Shared Controle As Fen_UserControl

    'Commande d'ouverture de la palette des présentations
    ' --------------------------------------------------------
    <CommandMethod("PalettePresentation")> _
    Public Sub AffichagePalette()
        ' The shared fields keep one palette and one control for the whole session, so repeat
        ' calls reuse them instead of adding another tab.
        If Palette Is Nothing Then
            Palette = New PaletteSet("Présentations")
            Controle = New Fen_UserControl
            Palette.Add("Présentations", Controle)
        End If
        ' The control is refilled on every call, not only when the palette is first built.
        Controle.RemplissageListe()
        Palette.Visible = True
    End Sub
End Class
