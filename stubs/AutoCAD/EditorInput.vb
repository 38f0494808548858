' Tient lieu de l'API .NET d'AutoCAD (Autodesk.AutoCAD.EditorInput) : la ligne de commande est
' ici la console.
Namespace Autodesk.AutoCAD.EditorInput

    Public Class Editor
        Public Sub WriteMessage(ByVal message As String)
            Console.Write(message)
        End Sub

        ' Rien n'est dessiné ici : la régénération n'a rien à faire.
        Public Sub Regen()
        End Sub
    End Class

End Namespace
