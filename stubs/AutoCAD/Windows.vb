' Tient lieu de l'API .NET d'AutoCAD (Autodesk.AutoCAD.Windows) : une palette est une fenêtre au
' nom du jeu, avec un onglet pour chaque contrôle ajouté.
Namespace Autodesk.AutoCAD.Windows

    Public Class PaletteSet
        Private ReadOnly Fenetre As New Form
        Private ReadOnly Onglets As New TabControl With {.Dock = DockStyle.Fill}

        Public Sub New(ByVal name As String)
            Fenetre.Text = name
            Fenetre.Controls.Add(Onglets)
        End Sub

        Public Sub Add(ByVal name As String, ByVal control As Control)
            Dim onglet As New TabPage(name)
            onglet.Controls.Add(control)
            Onglets.TabPages.Add(onglet)
            ' La fenêtre s'agrandit à la mesure du contrôle.
            Fenetre.ClientSize += control.Size - Onglets.DisplayRectangle.Size
        End Sub

        Public Property Visible As Boolean
            Get
                Return Fenetre.Visible
            End Get
            Set(ByVal value As Boolean)
                Fenetre.Visible = value
            End Set
        End Property
    End Class

End Namespace
