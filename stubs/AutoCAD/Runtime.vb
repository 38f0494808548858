' Tient lieu de l'API .NET d'AutoCAD (Autodesk.AutoCAD.Runtime) : l'attribut qui nomme une commande.
Namespace Autodesk.AutoCAD.Runtime

    <AttributeUsage(AttributeTargets.Method)> _
    Public NotInheritable Class CommandMethodAttribute
        Inherits Attribute
        Public ReadOnly Property GlobalName As String

        Public Sub New(ByVal globalName As String)
            Me.GlobalName = globalName
        End Sub
    End Class

End Namespace
